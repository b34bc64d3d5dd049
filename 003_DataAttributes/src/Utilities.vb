''' <summary>
''' Helpers meant to be called from CheckData methods. They append to the MessageList those
''' methods receive, so the list's current Prefix applies to what they add.
''' </summary>
Public Class Utilities

    ''' <summary>
    ''' Adds a message to an already existing MessageList if the value
    '''  is outside a given range.
    ''' </summary>
    ''' <param name="val"></param>
    ''' <param name="minVal">Minimum valid value (inclusive)</param>
    ''' <param name="maxVal">Maximum valid value (inclusive)</param>
    ''' <param name="propName"></param>
    ''' <param name="msgs"></param>
    ''' <remarks></remarks>
    Public Shared Sub CheckBetween(ByVal val As Double?, _
                                   ByVal minVal As Double, _
                                   ByVal maxVal As Double, _
                                   ByVal propName As String, _
                                   ByVal msgs As MessageList, _
                                   Optional ByVal NullAllowed As Boolean = True)
        ' A missing value is reported only when NullAllowed is False. Otherwise it passes
        ' silently and no range check takes place.
        If Not val.HasValue Then            'case it's a nothing value
            If Not NullAllowed Then
                msgs.AddMessage(propName, "The value cannot be blank (Null).")
            End If
        Else
            ' Both bounds are inclusive. For example, CheckBetween(10.5, 0, 10, "Qty", msgs)
            ' adds "The value, 10.5, generally should be between 0 and 10.", while a value of
            ' exactly 10 passes.
            If val < minVal Or val > maxVal Then
                msgs.AddMessage(propName, String.Format( _
                                "The value, {0}, generally should be between {1} and {2}.", _
                                val, minVal, maxVal))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks an object to see if it's nothing and adds
    '''  a message to MessageList if it is
    ''' </summary>
    ''' <param name="val"></param>
    ''' <param name="propName"></param>
    ''' <param name="msgs"></param>
    ''' <remarks></remarks>
    Public Shared Sub CheckNull(ByVal val As Object, _
                                ByVal propName As String, _
                                ByVal msgs As MessageList)
        ' Only Nothing fails, so an empty or blank string passes this check.
        If val Is Nothing Then
            msgs.AddMessage(propName, "The value cannot be blank (Null).")
        End If
    End Sub

End Class
