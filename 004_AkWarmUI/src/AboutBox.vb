''' <summary>
''' Help > About (MDImain, through My.Forms.AboutBox.ShowDialog). Load shows the program name and
''' version from My.Application.Info, and its description where the assembly sets one; otherwise
''' the designer text stays. OK closes the box through its DialogResult.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Application.Info.ProductName <> "" Then Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.Text = "About " & Me.LabelProductName.Text
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        If My.Application.Info.Description <> "" Then Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

End Class
