''' <summary>
''' Shown by the application framework (My.MyApplication.OnCreateSplashScreen) while MDImain is
''' created. Load writes the program name and version from My.Application.Info into the labels;
''' the designer text stays where the assembly sets no title.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Application.Info.Title <> "" Then Me.ApplicationTitle.Text = My.Application.Info.Title
        Me.Version.Text = String.Format(Me.Version.Text, My.Application.Info.Version.ToString)
    End Sub

End Class
