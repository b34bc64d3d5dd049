' Runs the main window that hosts home projects as maximized child windows, keeps a recent-files
' menu of up to ten paths, loads the energy library and checks a web server for program and
' library updates. When the window is first shown, MDImain_Shown runs the update check, then loads
' the newest library, then opens any file given on the command line. NewHome and OpenHomeFile both
' end in ShowHomeForm, which routes each child's close and activate events to
' MDImain_MdiChildActivate so the startup panel and ActiveChildHomeForm stay in step. Status text
' raised by the active home reaches the status label through the WithEvents field.
Imports System.Net
Imports System.IO
Imports AkWarmCalc

Public Class MDImain

#Region "Declarations"
    ''' <summary>
    ''' Only ever increases and is used to title untitled homes; closing a child does not lower it,
    ''' so after Home 1 and Home 2, closing one and creating another gives Home 3.
    ''' </summary>
    Private m_ChildFormNumber As Integer
#End Region    'Declarations

#Region "Form Properties"
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new form moves the UpdateStatusText handler
    ''' from the old form to the new one, so only the form held here updates the status label.
    ''' </summary>
    Private WithEvents ActiveChildHomeForm As Home
#End Region    'Form Properties

#Region "Private Procedures"

    Private Sub NewHome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' Creates an new house file and launches a child form
        Application.UseWaitCursor = True : Application.DoEvents()
        ' The newest library is reloaded only when it is not already in use, so each new project
        ' starts on the newest library without reloading it every time.
        If EnergyUtil.UsingNewestLibrary() = False Then LoadEnergyLibrary(LibraryUtil.NewestEnergyLibrary().FileName)
        ShowHomeForm(New AkWarmCalc.Project)
        Application.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' Used for both new and opened projects; the caller has already built the Project, so this
    ''' only creates, titles, wires and shows the window.
    ''' </summary>
    Private Sub ShowHomeForm(ByVal AkWarmProject As Project)
        Application.UseWaitCursor = True : Application.DoEvents()
        Dim HomeForm As Home = New Home(AkWarmProject)
        HomeForm.MdiParent = Me
        ' Opened files also advance the counter, so opening a file and then creating a new home
        ' titles the new one Home 2.
        m_ChildFormNumber = m_ChildFormNumber + 1
        If AkWarmProject.FileName <> "" Then
            HomeForm.Text = AkWarmProject.FileName
        Else
            HomeForm.Text = "Home " & m_ChildFormNumber
        End If
        ' Hidden as soon as a child exists; MDImain_MdiChildActivate shows it again once no child
        ' is active.
        PanelStartupOptions.Visible = False
        ' Mono raises no MdiChildActivate when a child closes or the user switches to one; its FormClosed
        ' and Activated update the start panel and the active home (whose status hints the strip shows)
        AddHandler HomeForm.FormClosed, Sub() MDImain_MdiChildActivate(Me, EventArgs.Empty)
        AddHandler HomeForm.Activated, Sub() MDImain_MdiChildActivate(Me, EventArgs.Empty)
        HomeForm.Show()
        HomeForm.WindowState = FormWindowState.Maximized
        ' Set directly so status hints come from the new form even before any activate event
        ' reaches MDImain_MdiChildActivate.
        ActiveChildHomeForm = HomeForm
        Application.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' OpenFromFile runs first, so the remembered folder, the recent-files list and the child
    ''' window change only when the file parses; any exception skips them all, shows the message and
    ''' writes the stack trace to the application log.
    ''' </summary>
    Private Sub OpenHomeFile(ByVal FileName As String)
        Try
            Me.UseWaitCursor = True
            Me.UseWaitCursor = True : Application.DoEvents()
            Dim AkWarmProject As Project = Project.OpenFromFile(FileName)
            ' The next Open dialog starts in this folder.
            My.Settings.AkWarmHomeFileDirectory = Path.GetDirectoryName(FileName)
            AddItemToRecentFilesList(FileName)
            ShowHomeForm(AkWarmProject)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ' VB24 - 824 Provide potential info on why the file may not be opening.
            MsgBox("Can't open file: " & FileName & _
                   ControlChars.CrLf & "Either the file was saved with a newer version of Akwarm or the file is invalid. Please verify that your version of AkWarm is current." & _
                   ControlChars.CrLf & ex.Message)
            My.Application.Log.WriteException(ex, TraceEventType.Error, ";  Failed to open AkWarm File: " & FileName & ";  Exception: " & ex.StackTrace)
        End Try
        ' Runs after both the success and the failure paths.
        Me.UseWaitCursor = False

    End Sub

    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim OpenFileDialog As New OpenFileDialog
        ' The constructor has already replaced a missing or empty folder setting, so the dialog
        ' starts in an existing folder or Documents.
        OpenFileDialog.InitialDirectory = My.Settings.AkWarmHomeFileDirectory
        OpenFileDialog.Filter = "AkWarm Files (*.hom,*.hm2)|*.hom;*.hm2|All Files (*.*)|*.*"
        ' Cancelling the dialog does nothing.
        If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then
            OpenHomeFile(OpenFileDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Mono's close validates every control of every home and is cancelled by any untouched one that
    ''' fails (an empty utility list); .NET validates only the active control, as this does.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return Validate(True)
    End Function

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' Each Close fires the FormClosed handler added in ShowHomeForm, so the startup panel
            ' reappears after the last child closes; a child that cancels its own closing stays
            ' open.
            ChildForm.Close()
        Next
    End Sub

    Private Sub MDImain_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        ' Centres the panel with small fixed offsets: a 1024-wide window and a 400-wide panel give
        ' 512 - 200 - 10 = 302.
        PanelStartupOptions.Left = CInt((Me.Size.Width) / 2 - (PanelStartupOptions.Size.Width / 2) - 10)
        ' Same rule vertically: a 725-high window and a 300-high panel give 362.5 - 150 - 20 =
        ' 192.5, which CInt rounds to the even 192.
        PanelStartupOptions.Top = CInt((Me.Size.Height) / 2 - (PanelStartupOptions.Size.Height / 2) - 20)
    End Sub

    Private Sub MDImain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' if the primary screen is small, maximize window and turn off status bar to save space on form
        If Screen.PrimaryScreen.WorkingArea.Height < 725 Then
            Me.WindowState = FormWindowState.Maximized
            ' Unchecking raises CheckedChanged, which hides the status strip.
            StatusBarToolStripMenuItem.Checked = False
        Else
            Me.Size = New System.Drawing.Size(1024, 725)
        End If
        ' Mono gives an empty status label no height, so the strip, and with it a maximized home's window,
        ' changed height with every field's hint and the home's anchored controls grew; .NET keeps the text height.
        StatusStrip.MinimumSize = New Size(0, StatusStrip.Height)
    End Sub

    Private Sub ChildHomeForm_UpdateStatusText(ByVal StatusText As String) Handles ActiveChildHomeForm.UpdateStatusText
        ToolStripStatusLabel.Text = StatusText
    End Sub

    Private Sub MDImain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        ' sender is read late-bound; both the Handles clause and the lambdas in ShowHomeForm pass
        ' this form, so this tests the main window's own active child.
        If sender.ActiveMDIChild IsNot Nothing Then
            PanelStartupOptions.Visible = False
            ' Implicitly converted to Home; children created by ShowHomeForm are Home instances.
            ActiveChildHomeForm = sender.ActiveMDIChild
        Else
            PanelStartupOptions.Visible = True
        End If
    End Sub


    Public Sub New()
        InitializeComponent()
        Application.UseWaitCursor = True : Application.DoEvents()
        ' set the current directory in the settings.
        Dim MyAkWarmDocumentsDirectory As String
        With My.Settings
            ' Falls back in order: the saved folder if it still exists, then a program subfolder
            ' of Documents if present, then Documents itself.
            If .AkWarmHomeFileDirectory = "" Or Directory.Exists(.AkWarmHomeFileDirectory) = False Then
                ' default to the My Documents folder for the AkWarmHomeFileDirectory
                MyAkWarmDocumentsDirectory = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "AkWarm")
                If Directory.Exists(MyAkWarmDocumentsDirectory) Then
                    'use a subdirectory named AkWarm if it exists in MyDocuments
                    .AkWarmHomeFileDirectory = MyAkWarmDocumentsDirectory
                Else
                    'use the MyDocuments directory.
                    .AkWarmHomeFileDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
            End If
        End With
        'this tells the printdialogmain which file to underline in bold, and causes the printdialog box to open to this printer
        PrintDialogMain.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        ' Besides building the menu this creates an empty RecentFiles collection when settings
        ' hold none, which AddItemToRecentFilesList needs before it can insert.
        UpdateRecentFilesMenu()
        ToolStripStatusLabel.Text = "Ready"
        Application.UseWaitCursor = False
        Me.Activate()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Forms.AboutBox.ShowDialog()
    End Sub
    Private Sub ButtonNewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewProject.Click
        ' The start panel buttons reuse the menu handlers, so both routes share one code path.
        NewToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenProject.Click
        OpenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub StatusBarToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.CheckedChanged
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub


    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click

        ' The help file is expected in the executable's folder.
        Dim HelpFile As String = Path.Combine(My.Application.Info.DirectoryPath, "AkWarm.chm")

        If Not File.Exists(HelpFile) Then
            MsgBox("Unable to find help file: " & HelpFile)
        End If

        Try
            Help.ShowHelp(Me, HelpFile)
        Catch exception As Exception
            MsgBox("Error opening help file." & ControlChars.CrLf & exception.ToString)
        End Try
    End Sub
    Private Sub IndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        Dim HelpFile As String = Path.Combine(My.Application.Info.DirectoryPath, "AkWarm.chm")

        If Not File.Exists(HelpFile) Then
            MsgBox("Unable to find help file: " & HelpFile)
        End If

        Try
            Help.ShowHelpIndex(Me, HelpFile)
        Catch exception As Exception
            MsgBox("Error opening help file." & ControlChars.CrLf & exception.ToString)
        End Try
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Try
            ' HelpNavigator.Find opens the help search page instead of the contents or index.
            Help.ShowHelp(Me, Path.Combine(My.Application.Info.DirectoryPath, "AkWarm.chm"), HelpNavigator.Find)
        Catch exception As Exception
            MsgBox("Error opening help file." & ControlChars.CrLf & exception.ToString)
        End Try
    End Sub

    Private Sub MenuStrip_ItemAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemEventArgs) Handles MenuStrip.ItemAdded
        'this code is supposed to stop the MDI "restore", "minimize" and "close" icons from appearing in the menu bar while a child window is maximized.
        If e.Item.GetType.Name = "SystemMenuItem" Then e.Item.Visible = False
    End Sub

#End Region    'Private Procedures

#Region "Utility Procedures"

    ''' <summary>
    ''' Returns True when the library loads; on failure it shows a critical message and returns
    ''' False, and the version label keeps its loading text.
    ''' </summary>
    Public Function LoadEnergyLibrary(ByVal EnergyLibraryFile As String) As Boolean
        ToolStripStatusLabel.Text = "Loading Energy Library..."
        LabelVersionInfo.Text = "Loading Energy Library..."
        Application.UseWaitCursor = True
        Application.DoEvents()
        Try
            EnergyUtil.SetEnergyLibrary(New AkWarmEnergyLibrary.EnergyLibrary(EnergyLibraryFile))
            ' The library version is formatted as month/day/year, and *Old* is appended when the
            ' loaded library is not the newest.
            LabelVersionInfo.Text = String.Format("Version {0}, Library version: {1:MM/dd/yyyy} {2}", My.Application.Info.Version.ToString, EnergyUtil.EnergyLibraryVersion, IIf(EnergyUtil.UsingNewestLibrary(), "", "*Old*"))
            ToolStripStatusLabel.Text = ""
            Application.UseWaitCursor = False
            Return True
        Catch ex As Exception
            Application.UseWaitCursor = False
            MsgBox("Couldn't load the AkWarm energy library." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub ToolStripMenuItemChangeLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("The option to change energy libraries is no longer supported. When opening files that were last used with an old energy library, you will be given the option to use either the old or the current version.")
    End Sub
#End Region 'Utility Procedures

#Region "Form events"

    ' create a drop down list item for each recent file
    Private Sub UpdateRecentFilesMenu()
        ' The menu is cleared and rebuilt from settings each time, so it always mirrors the saved
        ' order.
        RecentFilesToolStripMenuItem.DropDownItems.Clear()
        If My.Settings.RecentFiles Is Nothing Then
            My.Settings.RecentFiles = New System.Collections.Specialized.StringCollection()
        End If
        If My.Settings.RecentFiles.Count > 0 Then
            For Each MyRecentFiles As String In My.Settings.RecentFiles
                ' Each item's text is the full path, which RecentFileToolStripMenuItem_Click reads
                ' back to open the file.
                RecentFilesToolStripMenuItem.DropDownItems.Add(MyRecentFiles, Nothing, AddressOf RecentFileToolStripMenuItem_Click)
            Next
        Else
            ' The placeholder has no click handler, so choosing it does nothing.
            RecentFilesToolStripMenuItem.DropDownItems.Add("[None]")
        End If
    End Sub
    Private Sub RecentFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender is the clicked menu item, whose text holds the path.
        OpenHomeFile(CStr(sender.Text))
    End Sub
    Friend Sub AddItemToRecentFilesList(ByVal theFileName As String)
        With My.Settings.RecentFiles
            ' Moving an existing entry to the front avoids duplicates; matching is by exact string
            ' equality, so paths differing only in letter case stay separate.
            If .Contains(theFileName) Then .Remove(theFileName)
            .Insert(0, theFileName)
            ' Caps the list at ten: inserting an eleventh path drops the oldest, at the end.
            If .Count > 10 Then .RemoveAt(.Count - 1)
            UpdateRecentFilesMenu()
        End With
    End Sub

#End Region   'Form Events

#Region "Energy Library update checks"

    ''' <summary>
    ''' Two phases: a version check against a text file on the server, then a download of any energy
    ''' library files the library utility reports as needed. ShowInfo gates the up-to-date and error
    ''' messages, but the newer-version prompt appears either way.
    ''' </summary>
    Private Sub CheckForAkWarmUpdates(Optional ByVal ShowInfo As Boolean = False)
        ToolStripStatusLabel.Text = "Checking for updates..."
        Application.UseWaitCursor = True : Application.DoEvents()
        Dim st As Stream
        Using WebClient As WebClient = New WebClient
            WebClient.BaseAddress = "http://updates.example/AkWarm/update/"
            Try
                st = WebClient.OpenRead("Version_Info.txt")
                Application.UseWaitCursor = False
                Dim LineData As String
                Using myreader As System.IO.StreamReader = New StreamReader(st)
                    Dim Parse() As Char = {ControlChars.Tab, " "c}
                    While Not myreader.EndOfStream
                        LineData = myreader.ReadLine
                        ' Blank lines and lines starting with # are skipped; the first other line
                        ' decides, and Exit While stops reading after it.
                        If Trim(LineData) <> "" AndAlso LineData(0) <> "#" Then
                            If New Version(Trim(LineData).Split(Parse)(0)) > My.Application.Info.Version Then
                                Dim ans As MsgBoxResult
                                ans = MsgBox("A newer version of AkWarm is available. Would you like to see how to download it now?", _
                                                MsgBoxStyle.Information + MsgBoxStyle.YesNo)
                                If ans = MsgBoxResult.Yes Then
                                    OpenAddress("http://updates.example/AkWarm/AkWarm2download.html")
                                End If
                            Else
                                If ShowInfo Then MsgBox("Your AkWarm version is current.")
                            End If
                            Exit While
                        End If
                    End While
                End Using
                st.Close()
            Catch ex As System.Net.WebException
                Application.UseWaitCursor = False
                If ShowInfo Then
                    ' ProtocolError means the server answered with an error status, so the message
                    ' blames the server instead of the connection.
                    If ex.Status = System.Net.WebExceptionStatus.ProtocolError Then
                        MsgBox(ex.Message & vbCrLf & "There may be a problem on the host server.", _
                    MsgBoxStyle.Exclamation, "Error checking for updates")
                    Else
                        MsgBox(ex.Message & vbCrLf & "Please verify that your computer is connected to the internet.", _
                    MsgBoxStyle.Exclamation, "Error checking for updates")
                    End If
                End If
            Catch ex As Exception
                Application.UseWaitCursor = False
                If ShowInfo Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error checking for updates")
            End Try
        End Using

        ' This updates energy libraries
        Dim Files As List(Of String) = LibraryUtil.CheckForUpdates("http://updates.example/AkWarm/update/", True)
        ' The library phase runs even when the version check failed, and shows nothing when no
        ' files are listed.
        If Files.Count > 0 Then
            ' The status form is modeless and its OK button stays disabled until every listed file
            ' has been tried, each one marked Done or Failed.
            Dim form = New LibraryUpdateStatus
            With form
                .LabelStatus.Text = "Checking for updates..."
                .OK_Button.Enabled = False
                .Show(Me)
                For Each item As String In Files
                    .LabelStatus.Text &= vbCrLf & "Downloading " & item & "..."
                    ' Lets the form repaint so each Downloading line shows before its download
                    ' blocks.
                    Application.DoEvents()
                    If LibraryUtil.DownloadLibraryFile("http://updates.example/AkWarm/update/", item) Then
                        .LabelStatus.Text &= "    Done."
                    Else
                        .LabelStatus.Text &= "    Failed."
                    End If
                Next
                .LabelStatus.Text &= vbCrLf & vbCrLf & "Updates complete."
                .OK_Button.Enabled = True
                .ShowInTaskbar = True
                Application.DoEvents()
            End With
        End If
        Application.UseWaitCursor = False : Application.DoEvents()

        ToolStripStatusLabel.Text = ""
    End Sub
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        CheckForAkWarmUpdates(True)
        ' After the update check, a loaded library whose date is missing from the returned list
        ' triggers the warning to reopen homes.
        If LibraryUtil.EnergyLibraryList(False).FindIndex(Function(x) x.LibDate = EnergyUtil.EnergyLibraryVersion) = -1 Then
            MsgBox("The library that you are currently using has been disabled by AkWarm. Please save and close any open home files and re-open them to resume editing.")
        End If

    End Sub

    Private Sub MDImain_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Me.Cursor = Cursors.WaitCursor
        ' check for and automatically download energy library updates
        LabelVersionInfo.Text = "Checking for updates..."
        ' Updates run before the library load so any newly downloaded library can be the newest
        ' one loaded next.
        CheckForAkWarmUpdates(False)
        Application.UseWaitCursor = True
        ' load the newest energy library
        If Not LoadEnergyLibrary(LibraryUtil.NewestEnergyLibrary().FileName) Then
            MsgBox("Couldn't open the current energy library. Please close AkWarm and fix the problem.", MsgBoxStyle.Critical)
        End If
        ' A file passed on the command line opens only after the library is loaded; only the first
        ' argument is used.
        If My.Application.CommandLineArgs.Count <> 0 Then
            Me.UseWaitCursor = True
            OpenHomeFile(My.Application.CommandLineArgs.Item(0))
        End If
        Application.UseWaitCursor = False
        Me.Activate()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        Me.UseWaitCursor = False
        Application.UseWaitCursor = False
        Application.DoEvents()
    End Sub

#End Region   'Energy Library update checks

End Class
