Imports System.Reflection

''' <summary>
''' This class allows you to create an object for a member and then
'''  get attributes assigned to the member by passing the type of
'''  attribute you want
''' </summary>
''' <remarks></remarks>
Public Class MemberAttributes

    Private _memb As MemberInfo = Nothing

    Public Sub New(ByVal obj As Object, ByVal MemberName As String)
        ' The member is resolved once, here, using the dotted-path walk, so a bad name or a
        ' Nothing intermediate throws at construction. Later changes to the intermediate
        ' objects do not change which member this instance describes.
        _memb = Validator.GetMemberInfo(obj, MemberName)
    End Sub

    'get the first attribute of a given type
    Public Function GetAttr(Of T)() As T

        Dim attrs() As Object                                                               'holds for the member a list of all attributes of T
        ' Includes attributes of type T, or derived from it, that are inherited from base
        ' declarations.
        attrs = _memb.GetCustomAttributes(GetType(T), True)                                 'get the list of attributes
        ' When several attributes match, only the first returned is used. The Integer count is
        ' converted to Boolean, so any non-zero count counts as found.
        If attrs.Count Then Return CType(attrs(0), T)                                       'return the first one
        ' Gives the default value of T, which is Nothing for attribute classes, telling the
        ' caller that the member has no such attribute.
        Return Nothing                                                                      'return nothing, indicating that this attribute is not supported

    End Function

End Class
