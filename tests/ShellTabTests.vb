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
End Class
