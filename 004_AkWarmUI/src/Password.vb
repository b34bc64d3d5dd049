''' <summary>
''' Asks for the password of "Save as Official Rating" (CalculationResultsControl, through the
''' default instance). The buttons close the form through their DialogResult, and the caller reads
''' txtPassword after ShowDialog; the box is cleared each time the form is shown again.
''' </summary>
Public Class Password

    Private Sub Password_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.txtPassword.Clear()
            Me.ActiveControl = Me.txtPassword
        End If
    End Sub

End Class
