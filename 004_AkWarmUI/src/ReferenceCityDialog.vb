''' <summary>
''' Opened by Home's zip code check when a zip belongs to more than one library city. The caller
''' fills ListBoxReferenceCity and reads its SelectedValue after ShowDialog. OK and Cancel close the
''' form through their DialogResult; a double-click on a city is the same as OK.
''' </summary>
Public Class ReferenceCityDialog

    Private Sub ListBoxReferenceCity_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxReferenceCity.DoubleClick
        If Me.ListBoxReferenceCity.SelectedIndex >= 0 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
