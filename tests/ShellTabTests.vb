Imports System.Reflection
Imports System.Windows.Forms
Imports AkWarmCalc
Imports AkWarmUI
Imports Xunit

''' <summary>
''' The Shell tab of CalculateUITests' valid home (its floor named "Floor"), opened maximized in the
''' shown main window as File > Open opens a home.
''' </summary>
Public Class ShellTabTests
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared Sub Pump(Optional ByVal seconds As Double = 0.5)
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Now < until
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The visible dialog of type T, or Nothing.</summary>
    Private Shared Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Shows the main window and the home on its Shell tab; answer runs every 50 ms to answer dialogs
    ''' (message boxes are closed, such as the one on the test host's argument that the main window opens).
    ''' </summary>
    Private Shared Function OpenShellTab(ByVal main As MDImain, ByVal answer As Action) As AkWarmUI.Home
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Application.OpenForms.OfType(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList.ForEach(Sub(f) f.Close())
                                 answer()
                             End Sub
        AddHandler main.Disposed, Sub() tmr.Dispose()
        tmr.Start()
        main.Show() : Pump(1)
        main.GetType.GetMethod("ShowHomeForm", Flags).Invoke(main, {CalculateUITests.ValidHome()})
        Dim home = CType(main.MdiChildren.Single, AkWarmUI.Home)
        home.TabControlHomeInputs.SelectedTab = home.TabShell : Pump()
        Return home
    End Function

    <Fact>
    Public Sub Resume_Editing_on_an_invalid_wall_leaves_the_user_in_its_editor()
        Dim main As New MDImain, messages As Integer
        Try
            Dim home = OpenShellTab(main, Sub()
                                              If Shown(Of AddShellComponentDialog2)() IsNot Nothing Then Shown(Of AddShellComponentDialog2).btnAboveWall.PerformClick()
                                              If Shown(Of DialogMessageList)() Is Nothing Then Exit Sub
                                              messages += 1 : Shown(Of DialogMessageList).OK_Button.PerformClick()
                                          End Sub)
            home.ButtonAddNewShellComponent.PerformClick() : Pump()
            home.DataGridViewShellComponentsByCategory.Focus() : Pump()   ' leaves the wall without its type and area
            main.ActiveControl = home : Pump()   ' what Mono does when the main window is activated again
            Assert.Equal(1, messages)
            Assert.True(home.PanelShellInputs.ContainsFocus)
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Right_click_Add_Component_edits_the_new_ceiling_and_the_standard_ceiling_shows_its_R_value_in_the_grid()
        Dim main As New MDImain
        Try
            Dim home = OpenShellTab(main, Sub()
                                              If Shown(Of AddShellComponentDialog2)() IsNot Nothing Then Shown(Of AddShellComponentDialog2).btnCathedralCeiling.PerformClick()
                                              If Shown(Of CathedralCeilingWizard)() IsNot Nothing Then Shown(Of CathedralCeilingWizard).cmdOK.PerformClick()
                                          End Sub)
            ' Once the grid's context menu shows (its loop runs no ticks of the form timer): Add Component...
            Dim menu As New Threading.Timer(Sub() home.BeginInvoke(New MethodInvoker(
                Sub()
                    Dim tracker = GetType(Control).GetProperty("ActiveTracker", Flags).GetValue(home)
                    tracker.GetType.GetMethod("Deactivate", Flags).Invoke(tracker, Nothing)
                    home.BeginInvoke(New MethodInvoker(AddressOf CType(tracker.GetType.GetField("TopMenu").GetValue(tracker), ContextMenu).MenuItems(0).PerformClick))
                End Sub)), Nothing, 1000, Threading.Timeout.Infinite)
            Dim grid = home.DataGridViewShellComponentsByCategory
            Dim floor = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColumnComponentName").Value) = "Floor")
            Dim cell = grid.GetCellDisplayRectangle(2, floor.Index, False)
            ' A right-click on the floor's row, then the message loop idle as after any click.
            GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(grid, {New MouseEventArgs(MouseButtons.Right, 1, cell.X + 5, cell.Y + 5, 0)})
            Application.RaiseIdle(EventArgs.Empty) : Pump(1)
            menu.Dispose()
            Dim ceiling = home.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Last
            Assert.Same(ceiling, CType(home.PanelShellInputs.Controls(0), ShellComponentControl).DataSource)

            Dim gridR = Function() CSng(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CShort(r.Cells("ColumnID").Value) = ceiling.ID).Cells("ColumnRValue").Value)
            Dim emptyR = gridR()
            Dim standard = CType(home.PanelShellInputs.Controls(0), ShellCeilingCathedralControl).ButtonStandardCeilingWizard
            standard.Focus() : standard.PerformClick() : Pump()   ' clicked as a user does
            Assert.NotEqual(emptyR, gridR())
            Assert.Equal(ceiling.TotalR, gridR())
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub The_floor_s_insulating_sheathing_lists_the_sheathing_types_only()
        Dim main As New MDImain
        Try
            Dim home = OpenShellTab(main, Sub()
                                          End Sub)
            Dim grid = home.DataGridViewShellComponentsByCategory
            Dim floor = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColumnComponentName").Value) = "Floor")
            HomeTabsTests.ClickCell(floor.Cells(2)) : Pump()
            Dim sheathing = CType(home.PanelShellInputs.Controls(0), ShellAboveGradeFloorControl).InsulationInputControlSheathing.ComboBoxInsulationLayer
            Assert.All(sheathing.Items.Cast(Of UI_Helpers.AkWarmListboxValue).Skip(1), Sub(i) Assert.True(EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(CInt(i.Value)).IsSheathing))
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Moving_between_fields_with_and_without_a_hint_keeps_the_maximized_home_at_its_size()
        Dim main As New MDImain
        Try
            Dim home = OpenShellTab(main, Sub()
                                          End Sub)
            Dim grid = home.DataGridViewShellComponentsByCategory
            grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColumnComponentName").Value) = "Floor").Cells(2)
            Pump()
            Dim size = home.Size, tabs = home.TabControlHomeInputs.Bounds
            For i = 1 To 20
                home.PanelShellInputs.Controls.Find("TextBoxName", True)(0).Focus() : Pump(0.1)   ' its hint shows in the status strip
                grid.Focus() : Pump(0.1)   ' the grid has none
                Assert.Equal(size, home.Size)
                Assert.Equal(tabs, home.TabControlHomeInputs.Bounds)
            Next
        Finally
            main.Dispose()
        End Try
    End Sub
End Class
