Imports System.Windows.Forms
Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmUI
Imports Xunit

''' <summary>The Home window's input controls write what a user enters into the project.</summary>
Public Class HomeInputsTests
    ''' <summary>Runs act on the first open dialog of type T once it shows (a modal dialog blocks the caller).</summary>
    Private Shared Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                 If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
                                 tmr.Stop()
                                 act(dlg)
                             End Sub
        tmr.Start()
    End Sub

    <Fact>
    Public Sub Client_zip_shell_component_and_heater_entered_in_the_Home_window_reach_the_project()
        EnergyUtil.SetEnergyLibrary(New EnergyLibrary(LibraryUtil.NewestEnergyLibrary().FileName))
        Dim proj As New Project
        Dim hm As New AkWarmUI.Home(proj)   ' left open: closing a changed home asks to save it
        hm.Show()
        Application.DoEvents()
        hm.txtClientLast.Focus()
        hm.txtClientLast.Text = "Tester"
        hm.cboReferenceCity.Focus()   ' nothing chosen yet: leaving it must not hold the focus
        hm.txtHomeZip.Focus()
        Assert.True(hm.txtHomeZip.Focused)
        hm.txtHomeZip.Text = "99701"
        hm.txtHomeAddr.Focus()   ' leaving the zip looks it up
        Application.DoEvents()
        Assert.Equal("Tester", proj.Hm.HmInputs.ClientLast)
        Assert.Equal("99701", proj.Hm.HmInputs.HomeZip)
        Assert.Equal("Fairbanks", proj.Hm.HmInputs.HomeCity)

        hm.TabControlHomeInputs.SelectedTab = hm.TabHeater
        hm.cboHeaterFuel.SelectedIndex = hm.cboHeaterFuel.FindStringExact("Natural Gas")
        Application.DoEvents()
        Dim chosen As Short
        WhenShown(Of DialogSelectHeater)(Sub(d)
                                              Dim item = d.TreeViewHeaters.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) CStr(n.Tag) <> "")
                                              d.TreeViewHeaters.SelectedNode = item
                                              chosen = CShort(item.Tag)
                                              d.OK_Button.PerformClick()
                                          End Sub)
        CType(hm.HeaterSelectionControlSpaceHeater.Controls.Find("ButtonSelectHeaterType", True)(0), Button).PerformClick()
        Application.DoEvents()
        Assert.NotEqual(0S, chosen)
        Assert.Equal(chosen, proj.Hm.HmInputs.SpaceHeaters(0).Equip)
        ' Last: an unfinished shell component keeps the Shell tab open.
        hm.TabControlHomeInputs.SelectedTab = hm.TabShell
        WhenShown(Of AddShellComponentDialog2)(Sub(d) d.btnAboveWall.PerformClick())
        hm.ButtonAddNewShellComponent.PerformClick()
        Application.DoEvents()
        Assert.Equal(ShellComponent.ShellCompType.Above_grade_Wall, CType(proj.Hm.HmInputs.ShellComponents.Single().CompTypeID, ShellComponent.ShellCompType))

        hm.Hide()
    End Sub
End Class
