Public Class LibUtil
  ''' <summary>
  ''' A Nullable with no value boxes to Nothing, so it is replaced by chgVal as well.
  ''' </summary>
  Public Shared Function ChgNull(ByVal val As Object, ByVal chgVal As Object) As Object
    If val Is Nothing Then
      Return chgVal
    Else
      Return val
    End If
  End Function
  Public Shared Function ChgNullAndZero(ByVal val As System.Nullable(Of Single), ByVal chgVal As Single) As Single
    ' Zero is treated as missing too, e.g. 0 returns chgVal.
    If (Not val.HasValue) OrElse val = 0 Then
      Return chgVal
    Else
      Return val.Value
    End If
  End Function

  Public Shared Function PropFromName(ByVal obj As Object, _
                                      ByVal nm As String) As Object

    Dim typ As Type = obj.GetType()
    ' If no public property has this name, GetProperty gives Nothing and the GetValue call below
    ' throws.
    Dim pi As System.Reflection.PropertyInfo = typ.GetProperty(nm)
    Dim valu As Object = pi.GetValue(obj, Nothing)
    Return valu
  End Function

End Class
