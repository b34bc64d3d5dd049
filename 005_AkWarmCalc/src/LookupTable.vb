Public Class LookupTable
    Inherits Dictionary(Of String, Single)

    Public Sub New(ByVal TableString As String)
        Dim delim As Integer
        For Each strLine As String In TableString.Split(Chr(13))
            ' Each carriage-return line is split at its last space into a trimmed key and a Single
            ' value; a line with no space throws.
            delim = strLine.LastIndexOf(" "c)
            Me.Item(strLine.Substring(0, delim).Trim) = CSng(strLine.Substring(delim + 1))
        Next
    End Sub 'New

End Class 'LookupTable
