''' <summary>
''' Shown modeless by MDImain.CheckForAkWarmUpdates while energy library files download. The caller
''' appends each step to LabelStatus and enables OK_Button when all are done; OK closes the form.
''' </summary>
Public Class LibraryUpdateStatus

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
