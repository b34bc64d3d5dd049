Public Class EmailFile
    Public Property Message() As String
        Set(ByVal value As String)
            ' Stored only in the label, replacing its placeholder text.
            lblMessage.Text = value
        End Set
        Get
            Return lblMessage.Text
        End Get
    End Property

    Private Sub LinkLabelEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelEmail.LinkClicked
        ' Hands the mailto URI to the shell, which opens the default mail program; no file is
        ' attached, so the body asks the user to attach it.
        OpenAddress("mailto:errors@developers.example?subject=AkWarm Error&body=[Please save the AkWarm file and attach it to this message.]")
    End Sub
End Class
