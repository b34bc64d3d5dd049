Imports AkWarmCalc
Imports AkWarmCalc.LibraryUtil

''' <summary>
''' Lists the energy libraries by title and preselects the one whose title equals the short-date
''' form of EnergyUtil.EnergyLibraryVersion. Picking an item stores its FileName in
''' SelectedEnergyLibrary and enables OK, which closes the dialog with DialogResult.OK, and the
''' caller reads the field afterward.
''' </summary>
Public Class DialogChooseEnergyLibrary

    ''' <summary>
    ''' The Selected EnergyLibrary
    ''' </summary>
    ''' <remarks></remarks>
    Public SelectedEnergyLibrary As String

    Private Sub ListBoxEnergyLibraries_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxEnergyLibraries.SelectedIndexChanged
        Me.SelectedEnergyLibrary = ListBoxEnergyLibraries.SelectedValue
        ButtonOK.Enabled = True
    End Sub

    Private Sub DialogChooseEnergyLibrary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ListBoxEnergyLibraries.DataSource = EnergyLibraryList(False)
        Dim latest = FormatDateTime(EnergyUtil.EnergyLibraryVersion, DateFormat.ShortDate)
        For Each [lib] As EnergyLibraryInfo In EnergyLibraryList(False)
            If [lib].Title = latest Then
                ' Selecting by FileName rather than by item means this second EnergyLibraryList
                ' call need not return the bound objects. If the selection changes,
                ' SelectedIndexChanged fires, storing the choice and enabling OK.
                ListBoxEnergyLibraries.SelectedValue = [lib].FileName
            End If
        Next
    End Sub
End Class
