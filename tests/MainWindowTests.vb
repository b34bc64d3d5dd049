' Exercises the main MDI window with real Home child windows. It saves a new home and reopens it,
' routes Ctrl+S and status hints to the home picked in the Windows menu, and saves an edit still
' in its field on Exit. Non-public members are reached by reflection. ShownWithTwoHomes shows the
' window with its Shown handler detached and gives each home a temp file path, so saves open no
' dialog. Each test disposes the window and deletes its files in Finally.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports AkWarmUI
Imports Xunit

''' <summary>
''' The program's main window, created as the program creates it (not shown: its Shown handler
''' checks the update site and opens the test host's first command-line argument as a home file).
''' </summary>
Public Class MainWindowTests

    ''' <summary>A Friend or Private member of a form, found by reflection.</summary>
    Private Shared Function Member(ByVal form As Object, ByVal name As String) As Object
        ' Public is included too, so the lookup works whatever the member's accessibility.
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim prop As PropertyInfo = form.GetType.GetProperty(name, flags)
        ' A property is tried first. Otherwise the name must be a method taking one String, which
        ' is returned bound to the form as an Action(Of String).
        If prop IsNot Nothing Then Return prop.GetValue(form)
        Return form.GetType.GetMethod(name, flags).CreateDelegate(GetType(Action(Of String)), form)
    End Function

    <Fact>
    Public Sub New_home_is_saved_as_hm2_and_opened_again()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".hm2")
        Dim main As New MDImain
        Try
            CType(Member(main, "NewToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            ' Assert.Single checks that New added exactly one MDI child before its type is
            ' checked.
            Dim home As Home = Assert.IsType(Of Home)(Assert.Single(main.MdiChildren))
            ' Without a file name, Save would ask for one in the Save As dialog.
            home.ThisAkWarmProject.FileName = file
            home.ThisAkWarmProject.Hm.HmInputs.ClientLast = "Saved"
            CType(Member(home, "SaveToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            ' IsDirty being False shows the save completed without any prompt.
            Assert.False(home.ThisAkWarmProject.IsDirty)

            ' Calling the private OpenHomeFile through the delegate opens the file as a second
            ' child, which is found as the one that is not the saved home.
            CType(Member(main, "OpenHomeFile"), Action(Of String))(file)
            Dim opened As Home = CType(main.MdiChildren.Single(Function(f) f IsNot home), Home)
            Assert.Equal(file, opened.Text)
            Assert.Equal("Saved", opened.ThisAkWarmProject.Hm.HmInputs.ClientLast)
            ' The reopened file must head the recent-files list.
            Assert.Equal(file, CType(Member(main, "RecentFilesToolStripMenuItem"), ToolStripMenuItem).DropDownItems(0).Text)
        Finally
            main.Dispose()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>The main window shown, without its Shown handler (see the class summary), with two new homes.</summary>
    Private Shared Function ShownWithTwoHomes() As MDImain
        Dim main As New MDImain
        ' RemoveEventHandler matches by target and method, so a delegate built on the same form
        ' and method name detaches the handler.
        GetType(Form).GetEvent("Shown").RemoveEventHandler(main, [Delegate].CreateDelegate(GetType(EventHandler), main, "MDImain_Shown"))
        main.Show()
        main.NewToolStripMenuItem.PerformClick()
        main.NewToolStripMenuItem.PerformClick()
        For Each home As Home In main.MdiChildren
            ' Unique temp paths let Save write without asking for a name.
            home.ThisAkWarmProject.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".hm2")
        Next
        Return main
    End Function

    <Fact>
    Public Sub Ctrl_S_and_the_status_hints_go_to_the_Home_window_chosen_in_the_Windows_menu()
        Dim main As MDImain = ShownWithTwoHomes()
        ' ProcessCmdKey is protected, so it is fetched once by reflection and then invoked on each
        ' home's text box.
        Dim processCmdKey As MethodInfo = GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic)
        Try
            ' The last-opened home first, then the first-opened one.
            For Each home As Home In main.MdiChildren.Reverse()
                ' Entries in the window list carry text before the caption, so EndsWith is used to
                ' match them.
                main.MenuStrip.MdiWindowListItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text.EndsWith(home.Text)).PerformClick()
                ' The label is cleared first, so the assert proves that focusing the field wrote
                ' the hint.
                main.ToolStripStatusLabel.Text = ""
                home.txtClientFirst.Focus()
                Assert.Equal(home.ToolTipHints.GetToolTip(home.txtClientFirst), main.ToolStripStatusLabel.Text)
                home.txtClientFirst.Text = home.Text
                ' &H100 is WM_KEYDOWN. Together with Keys.Control Or Keys.S as the key data, this
                ' is a Ctrl+S press.
                Dim ctrlS As Message = Message.Create(home.txtClientFirst.Handle, &H100, CType(Keys.S, IntPtr), IntPtr.Zero)
                processCmdKey.Invoke(home.txtClientFirst, {ctrlS, Keys.Control Or Keys.S})
                ' Reading the file back shows the save went to this home and included the text
                ' just typed.
                Assert.Equal(home.Text, AkWarmCalc.Project.OpenFromFile(home.ThisAkWarmProject.FileName).Hm.HmInputs.ClientFirst)
            Next
        Finally
            For Each home As Home In main.MdiChildren
                IO.File.Delete(home.ThisAkWarmProject.FileName)
            Next
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Exit_asks_to_save_an_edit_still_in_its_field()
        Dim main As MDImain = ShownWithTwoHomes()
        Dim home As Home = CType(main.ActiveMdiChild, Home)
        ' Both projects are saved first, so the typed text is the only change left to save.
        Dim projects As List(Of AkWarmCalc.Project) = main.MdiChildren.Select(Function(h) CType(h, Home).ThisAkWarmProject).ToList
        projects.ForEach(Sub(p) p.SaveToFile())
        home.txtClientFirst.Focus()
        home.txtClientFirst.Text = "Typed"
        ' Answers Yes to "Do you want to save changes" (Mono's message box is a form).
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' The box is matched by type name because its class is not
                                 ' referenced here. Setting DialogResult on the modal box closes
                                 ' it with Yes.
                                 Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible)
                                 If box IsNot Nothing Then box.DialogResult = DialogResult.Yes
                             End Sub
        tmr.Start()
        Try
            ' Exit must commit the focused field's text before asking, or the file would not hold
            ' "Typed".
            main.ExitToolStripMenuItem.PerformClick()
            Assert.Equal("Typed", AkWarmCalc.Project.OpenFromFile(home.ThisAkWarmProject.FileName).Hm.HmInputs.ClientFirst)
        Finally
            tmr.Dispose()
            projects.ForEach(Sub(p) IO.File.Delete(p.FileName))
            main.Dispose()
        End Try
    End Sub

End Class
