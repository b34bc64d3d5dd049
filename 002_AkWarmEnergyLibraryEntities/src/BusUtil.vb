''' <summary>
''' Declares no members, so only the type name exists here.
''' </summary>
Public Class BusUtil
End Class
