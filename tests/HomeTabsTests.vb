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

    ''' <summary>Acts on the newest visible form that fits, every 100 ms until the timer is stopped (a modal dialog blocks the caller).</summary>
    Private Shared Function Answer(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As Timer
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible)
                                 If dlg IsNot Nothing AndAlso fits(dlg) Then act(dlg)
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>A left click in the middle of the cell, as the mouse gives it to the grid.</summary>
    Friend Shared Sub ClickCell(ByVal cell As DataGridViewCell)
        Dim grid = cell.DataGridView
        Dim r = grid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {args})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Heaters of different fuels keep their equipment and improvement choice through tab switches;
    ''' a fuel the user changes to another category still clears the shown heater's equipment.
    ''' </summary>
    <Fact>
    Public Sub Secondary_System_tab_shows_the_heater_inputs_and_Primary_gets_them_back()
        Dim proj As New Project
        Dim heaters = proj.Hm.HmInputs.SpaceHeaters
        With heaters(0)
            .Fuel = HomeInputs.FuelType.Natural_Gas
            .Equip = 8   ' gas boiler
            .ImproveType = Heater.HtrImproveType.New_System
        End With
        Dim hm As New AkWarmUI.Home(proj)   ' left open: closing a changed home asks to save it
        hm.Show()
        hm.TabControlHomeInputs.SelectedTab = hm.TabHeater
        hm.TabControlHeaters.SelectedIndex = 1
        Assert.Same(hm.TabControlHeaters.TabPages(1), hm.SplitContainerHeatingSystem.Parent)
        hm.cboHeaterFuel.SelectedIndex = hm.cboHeaterFuel.FindStringExact("Spruce Wood")
        Assert.Equal(HomeInputs.FuelType.Spruce, heaters(1).Fuel)
        hm.HeaterSelectionControlSpaceHeater.Value = 15   ' wood stove, as Choose... sets it
        For Each index In {0, 1, 0}
            hm.TabControlHeaters.SelectedIndex = index
        Next
        Assert.Same(hm.TabControlHeaters.TabPages(0), hm.SplitContainerHeatingSystem.Parent)
        Assert.Equal("Natural Gas", hm.cboHeaterFuel.Text)
        Assert.Equal({8S, 15S}, {heaters(0).Equip, heaters(1).Equip})
        Assert.Equal(Heater.HtrImproveType.New_System, heaters(0).ImproveType)
        hm.cboHeaterFuel.SelectedIndex = hm.cboHeaterFuel.FindStringExact("Spruce Wood")
        Assert.Equal(-99S, heaters(0).Equip)
        hm.Hide()
    End Sub

    ''' <summary>
    ''' An untick, a tick and Edit... each open Improvement Options once or not at all; a second
    ''' dialog in a row is answered No, which ends any loop.
    ''' </summary>
    <Fact>
    Public Sub Upgrade_grid_tick_and_Edit_each_open_Improvement_Options_once()
        Dim proj As New Project
        Dim devices = EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of HeaterUpgradeDevice)()
        Dim info = Function(i As Integer) proj.Hm.HmInputs.SpaceHeaters(0).UpgradeDeviceFromType(CType(devices(i).DeviceID, HtrUpgradeDevice.Upgrade)).ImprovementInfo
        With proj.Hm.HmInputs.SpaceHeaters(0)
            .Fuel = HomeInputs.FuelType.Natural_Gas   ' the shipped upgradable heater is a gas boiler with two devices
            .Equip = CShort(devices(0).HeaterID)
        End With
        info(1).ImproveID = -1   ' to be evaluated, as a saved home can hold
        Dim hm As New AkWarmUI.Home(proj)
        hm.Show()
        hm.TabControlHomeInputs.SelectedTab = hm.TabHeater
        hm.optImproveTypeUpgrade.Checked = True
        Dim rows = hm.DataGridViewHeaterUpgradeImprovements.Rows
        Dim shown As Integer
        Dim tmr = Answer(Function(f) TypeOf f Is ImprovementInputsDialog,
                         Sub(f)
                             shown += 1
                             Dim dlg = CType(f, ImprovementInputsDialog)
                             dlg.ImprovementInputsControl1.ComboBoxImprovement.Text = If(shown > 1, "No", "Yes")
                             dlg.OK_Button.PerformClick()
                         End Sub)
        ClickCell(rows(1).Cells("ColumnEvaluate"))
        Assert.Equal(0, shown)
        Assert.Equal(0S, info(1).ImproveID)
        ClickCell(rows(0).Cells("ColumnEvaluate"))
        Assert.Equal(1, shown)
        shown = 0
        ClickCell(rows(0).Cells("ColumnDetails"))
        tmr.Stop()
        Assert.Equal(1, shown)
        Assert.Equal(-1S, info(0).ImproveID)
        hm.Hide()
    End Sub

    <Fact>
    Public Sub Add_Garage_makes_the_door_that_its_message_names()
        Dim proj As New Project
        Dim hm As New AkWarmUI.Home(proj)
        hm.Show()
        hm.TabControlHomeInputs.SelectedTab = hm.TabShell
        Dim tmr = Answer(Function(f) TypeOf f Is GarageWizard OrElse f.Text = "Garage Wizard Finished",
                         Sub(f)
                             ' Mono's timer does not tick while its handler runs: OK, which shows the wizard's message, runs after it.
                             If TypeOf f Is GarageWizard Then f.BeginInvoke(New Action(AddressOf CType(f, GarageWizard).cmdOK.PerformClick)) Else f.Close()
                         End Sub)
        hm.ButtonAddGarage.PerformClick()
        tmr.Stop()
        Dim door = proj.Hm.HmInputs.ShellComponents.OfType(Of Sh_GarageDoor)().Single()
        ' The message says "4) Uninsulated Wood Panel Garage Door".
        Assert.Equal("Wood panel, uninsulated", EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of Door)(door.DoorID).Name)
        hm.Hide()
    End Sub
End Class
