Imports System.Reflection
Imports System.Windows.Forms
Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports AkWarmUI
Imports Xunit

''' <summary>The Home window's Heater and Shell tabs as a user drives them (runs under Xvfb).</summary>
Public Class HomeTabsTests
    Shared Sub New()
        EnergyUtil.SetEnergyLibrary(New EnergyLibrary(LibraryUtil.NewestEnergyLibrary().FileName))
    End Sub

    <Fact>
    Public Sub Secondary_System_tab_shows_the_heater_inputs_and_Primary_gets_them_back()
        Dim proj As New Project
        proj.Hm.HmInputs.SpaceHeaters(0).Fuel = HomeInputs.FuelType.Electric
        Dim hm As New AkWarmUI.Home(proj)   ' left open: closing a changed home asks to save it
        hm.Show()
        hm.TabControlHomeInputs.SelectedTab = hm.TabHeater
        hm.TabControlHeaters.SelectedIndex = 1
        Assert.Same(hm.TabControlHeaters.TabPages(1), hm.SplitContainerHeatingSystem.Parent)
        hm.cboHeaterFuel.SelectedIndex = hm.cboHeaterFuel.FindStringExact("Propane")
        Assert.Equal(HomeInputs.FuelType.Propane, proj.Hm.HmInputs.SpaceHeaters(1).Fuel)
        hm.TabControlHeaters.SelectedIndex = 0
        Assert.Same(hm.TabControlHeaters.TabPages(0), hm.SplitContainerHeatingSystem.Parent)
        Assert.Equal("Electric", hm.cboHeaterFuel.Text)
        hm.Hide()
    End Sub
End Class
