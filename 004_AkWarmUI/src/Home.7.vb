Imports System.Windows.Forms
Imports AkWarmUI.UI_Helpers
Imports System.Runtime.InteropServices
Imports AkWarmCalc
Imports AkWarmEnergyLibraryEntities
''' <summary>
''' Class for Home data entry user interface.
''' </summary>
''' <remarks></remarks>
Partial Public Class Home
    Inherits System.Windows.Forms.Form

#Region "TextBox mouse enter/leave event handling code for TextBoxes that have extra text."

    ''' <summary>
    ''' Reaches the RichTextBox that opened the shared context menu through the menu item's owner
    ''' strip and its SourceControl, using late binding. If the menu was not opened from a
    ''' RichTextBox, the cast throws and the Catch makes the click do nothing. The Select All, Undo
    ''' and Zoom handlers below use the same lookup.
    ''' </summary>
    Private Sub RTBPasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBPasteToolStripMenuItem.Click
        Try
            Dim txtbox As RichTextBox = sender.Owner.SourceControl
            txtbox.Paste()
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    Private Sub RTBSelectAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBSelectAllToolStripMenuItem.Click
        Try
            Dim txtbox As RichTextBox = sender.Owner.SourceControl
            txtbox.SelectAll()
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    Private Sub RTBUndoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBUndoToolStripMenuItem.Click
        Try
            Dim txtbox As RichTextBox = sender.Owner.SourceControl
            txtbox.Undo()
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    Private Sub RTBZoomToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBZoomToolStripMenuItem.Click
        'This determines what happens when the user clicks "Zoom" on the right mouse-button context menu. 
        Try
            Dim txtbox As RichTextBox = sender.Owner.SourceControl
            ' Zoom toggles between two levels. A box at 1 goes to 1.5, and any other factor,
            ' including 1.5, goes back to 1.
            Dim before As Single = txtbox.ZoomFactor
            If txtbox.ZoomFactor = 1 Then
                txtbox.ZoomFactor = 1.5
            Else
                txtbox.ZoomFactor = 1
            End If
            ' Mono's RichTextBox keeps ZoomFactor without drawing with it; there the shown font is
            ' scaled by the same step instead (the notes are bound to Text, so nothing stored changes).
            If Type.GetType("Mono.Runtime") IsNot Nothing Then txtbox.Font = New Drawing.Font(txtbox.Font.FontFamily, txtbox.Font.Size * txtbox.ZoomFactor / before, txtbox.Font.Style)
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

#End Region

#Region "printing"


    Private Sub PrintInputsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintInputsToolStripMenuItem.Click
        ' The focused control's validation runs first, so the value being edited is committed
        ' before the report reads ThisAkWarmProject (under Mono too, see ValidateFocusedControl).
        ValidateFocusedControl()
        Dim theReport As New AkWarmReporting.HomeInputsReport(ThisAkWarmProject)
        Dim thePrintPreviewForm As New AkWarmReporting.PrintPreviewForm
        thePrintPreviewForm.Report = theReport
        ' Preview opens at 85 percent scale. The dialog is modal, so the form waits until the
        ' preview is closed.
        thePrintPreviewForm.Zoom = 0.85
        thePrintPreviewForm.ShowDialog()
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        thePrintPreviewForm.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Clears the ErrorProvider message on the given control and then recurses into its children,
    ''' so passing the form clears every error icon on the whole control tree.
    ''' </summary>
    Private Sub ClearAllErrors(ByVal theControl As Control)
        ' Marks are set only on bound controls and the shell grid (BindingComplete,
        ' ValidateAllHomeInputs), so only they are cleared. Mono's ErrorProvider adds an icon window
        ' to the parent of each control it is given: for a TabPage that throws (a TabControl takes
        ' only TabPages), and each new window joined this loop and got a window of its own.
        If theControl.DataBindings.Count > 0 OrElse theControl Is DataGridViewShellComponentsByCategory Then ErrorProvider1.SetError(theControl, "")

        For Each myControl In theControl.Controls
            ClearAllErrors(myControl)
        Next
    End Sub

    ''' <summary>
    ''' Runs whenever the checkbox or any home address field changes, so the client fields keep
    ''' mirroring the home address while the box is checked. Unchecking only re-enables the client
    ''' boxes and leaves the last copied values in place for the user to edit.
    ''' </summary>
    Private Sub UpdateClientInfoIfNeeded(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSameAsHome.CheckedChanged, txtHomeZip.TextChanged, txtHomeState.TextChanged, txtHomeAddr.TextChanged, ComboBoxHomeCity.TextChanged
        If chkSameAsHome.Checked Then
            txtClientAddr1.Text = txtHomeAddr.Text
            txtClientAddr2.Text = ""
            txtClientZip.Text = txtHomeZip.Text
            txtClientCity.Text = ComboBoxHomeCity.Text
            txtClientState.Text = txtHomeState.Text
            ' The copied text is written straight into HmInputs only once the checkbox has a data
            ' binding. This keeps the project model in step even though the client boxes are
            ' disabled.
            If chkSameAsHome.DataBindings.Count > 0 Then
                With ThisAkWarmProject.Hm.HmInputs
                    .ClientAddr1 = txtClientAddr1.Text
                    .ClientAddr2 = txtClientAddr2.Text
                    .ClientZip = txtClientZip.Text
                    .ClientCity = txtClientCity.Text
                    .ClientState = txtClientState.Text
                End With
            End If
            txtClientAddr1.Enabled = False
            txtClientAddr2.Enabled = False
            txtClientZip.Enabled = False
            txtClientCity.Enabled = False
            txtClientState.Enabled = False
        Else
            txtClientAddr1.Enabled = True
            txtClientAddr2.Enabled = True
            txtClientZip.Enabled = True
            txtClientCity.Enabled = True
            txtClientState.Enabled = True
        End If
    End Sub


    Private ZipLookedUp As String

    Private Sub txtHomeZip_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHomeZip.Validating
        ' Lookup runs only when the masked zip is fully typed and differs from the stored HomeZip.
        ' Leaving the box with an unchanged zip therefore does not re-prompt or reset the city
        ' list.
        ' Mono's binding has already stored the typed zip in HomeZip here, so the zip last looked up is kept apart.
        If (txtHomeZip.MaskCompleted = True) And (txtHomeZip.Text <> ZipLookedUp) Then
            ZipLookedUp = txtHomeZip.Text
            ' Collects every library ZipCode whose Name matches the typed text. One zip can yield
            ' several records, each pointing at a different city.
            Dim theZipCode = EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of ZipCode).FindAll(Function(z) z.Name = sender.Text)
            If theZipCode.Count = 0 Then
                MsgBox(txtHomeZip.Text & " is not a recognized Alaska zipcode.")
            Else
                ThisAkWarmProject.Hm.HmInputs.HomeZip = txtHomeZip.Text
                ' First narrows the library cities to those referenced by any matching zip, then
                ' joins zip records to cities. The list therefore holds one city entry per
                ' matching zip record.
                Dim theCities = EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of City).FindAll(Function(c) theZipCode.Exists(Function(z) z.CityID = c.ID))
                Dim theCityList = (From z In theZipCode
                                  From c In theCities
                             Where z.CityID = c.ID
                             Select c).ToList
                ' The number of matched cities decides how the reference city is set. None clears
                ' the selection, one is selected directly, and two or more open
                ' ReferenceCityDialog so the user picks one.
                Select Case theCityList.Count
                    Case 0
                        cboReferenceCity.SelectedIndex = -1
                    Case 1
                        ListControl_SetSelectedValue(cboReferenceCity, theCityList(0).ID)
                    Case Else 'more than one
                        Dim theDialog As New ReferenceCityDialog
                        With theDialog
                            ListControl_SetListDatasource(.ListBoxReferenceCity, theCityList, Nothing, "ValueShort", "")
                        End With
                        theDialog.ShowDialog()
                        ' Whatever the user selected in the dialog is pushed into
                        ' cboReferenceCity. That fires its SelectedValueChanged handler, which
                        ' sets the home city and the utility lists.
                        ListControl_SetSelectedValue(cboReferenceCity, theDialog.ListBoxReferenceCity.SelectedValue)
                        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
                        theDialog.Dispose()
                End Select


                Dim theReferenceCities As New List(Of UI_Helpers.AkWarmListboxValue)

                For Each aCity In theCityList
                    ' Keeps only the text before the first comma of the library city name, so
                    ' "Name, Suffix" becomes "Name". Cities that share that short name are added
                    ' to the home city list only once.
                    Dim cityName = Split(aCity.Name, ",").First
                    If Not theReferenceCities.Any(Function(l) l.Name = cityName) Then
                        theReferenceCities.Add(New UI_Helpers.AkWarmListboxValue(cityName, aCity.ID))
                    End If
                Next
                ListControl_SetListDatasource(ComboBoxHomeCity, theReferenceCities, Nothing, "Name", "")
                ' Puts the stored HomeCity back into the combo text after its item list has been
                ' replaced.
                ComboBoxHomeCity.Text = ThisAkWarmProject.Hm.HmInputs.HomeCity
                ComboBoxHomeCity.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Check the reference city and see if it has a utility zone listed.  If so, verify that the indicated city is in the utility zone.
    ''' </summary>
    ''' <param name="sender">Reference city control</param>
    ''' <param name="e">event arguments</param>
    ''' <remarks></remarks>
    Private Sub cboReferenceCity_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReferenceCity.SelectedValueChanged
        ' Nothing selected, or a combo not yet bound, disables both utility combos because no city
        ' is available to filter them by.
        If (sender.SelectedValue IsNot Nothing) Then
            If sender.DataBindings.Count > 0 Then
                ' The comparison keeps the handler from redoing the work when the selection merely
                ' re-reports the value already stored. WriteValue then pushes the new city ID into
                ' HmInputs before the zip and utility logic reads it.
                If ThisAkWarmProject.Hm.HmInputs.ReferenceCity <> sender.SelectedValue Then
                    cboReferenceCity.DataBindings(0).WriteValue()
                    'If the new reference city isn't within the home-stated zip code's reference city, erase the home-stated zip code.
                    Dim theZipCodes As List(Of ZipCode) = GetEnergyLibraryEntitiesList("ZipCode", "CityID = " & sender.SelectedValue, "")
                    ' When the typed zip is not among the zips whose CityID equals the new
                    ' reference city, the stored and displayed home zip are both cleared, because
                    ' they no longer agree with the city.
                    If theZipCodes.Find(Function(z) z.Name = txtHomeZip.Text) Is Nothing Then
                        ThisAkWarmProject.Hm.HmInputs.HomeZip = ""
                        txtHomeZip.Text = ""
                    End If
                    'Set the home city to be the one selected in the reference city and set the utility comboboxes.
                    ThisAkWarmProject.Hm.HmInputs.HomeCity = Split(EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of City)(CInt(sender.SelectedValue)).Name, ",").First
                    ComboBoxHomeCity.Text = ThisAkWarmProject.Hm.HmInputs.HomeCity
                    ComboBoxHomeCity.Focus()
                    ' The selected value is narrowed to Short for the utility lookup. A value
                    ' outside the Short range would throw here.
                    SetUtilityComboBoxLists(CShort(sender.SelectedValue))
                End If
            Else
                cboElectricUtility.Enabled = False
                cboGasUtility.Enabled = False
            End If
        Else
            cboElectricUtility.Enabled = False
            cboGasUtility.Enabled = False
        End If
    End Sub

    Private Sub cboElectricUtility_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboElectricUtility.SelectedIndexChanged
        If sender.databindings.count > 0 Then
        End If
    End Sub

    Private Sub cboGasUtility_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGasUtility.SelectedIndexChanged
        If sender.databindings.count > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' Sets electric and gas utility combobox source lists based on the chosen reference city.  If one utility value is available, 
    ''' you have to use it.  If more than one is available, and the user hasn't specified a utility, abort saving.
    ''' </summary>
    ''' <param name="theCityID">the reference city EnergyLibrary CityID</param>
    ''' <remarks></remarks>
    Private Sub SetUtilityComboBoxLists(ByVal theCityID As Short)
        ' When NoneOrMissing reports the city ID as missing, both utility combos are disabled and
        ' their lists are left as they were.
        If NoneOrMissing(theCityID) Then
            cboElectricUtility.Enabled = False
            cboGasUtility.Enabled = False
        Else
            Dim theUtilities = EnergyUtil.EnergyLibrary.GetUtilitiesInCity(theCityID)

            ' Only utilities flagged IsElectricAllowed whose StartDate passes NoneOrMissing go
            ' into the electric list.
            Dim theElectricUtilities As Predicate(Of Utility) = Function(u) (u.IsElectricAllowed) And (NoneOrMissing(u.StartDate))
            ListControl_SetListDatasource(cboElectricUtility, theUtilities, theElectricUtilities, "ValueShort", "")
            ListControl_SetSelectedValue(cboElectricUtility, ThisAkWarmProject.Hm.HmInputs.ElectricUtility)
            With cboElectricUtility
                ' If the stored electric utility is not in the new list, the selection is cleared
                ' and the stored value is set to -99. For example, a utility ID from a previous
                ' city that does not serve this city ends up as -99.
                If Not .SelectedValue = ThisAkWarmProject.Hm.HmInputs.ElectricUtility Then
                    .SelectedIndex = -1
                    ThisAkWarmProject.Hm.HmInputs.ElectricUtility = -99
                End If
            End With
            cboElectricUtility.Enabled = True

            'Added restriction so that numeric gas utilities (e.g., Chak) are not listed in this drop-down
            Dim theGasUtilities As Predicate(Of Utility) = Function(u) (u.IsGasAllowed) And (u.Name <> "AK, Naknek (Chak)") And (NoneOrMissing(u.StartDate))

            ' Both combos share the same city utility list and differ only in the filter
            ' predicate.
            ListControl_SetListDatasource(cboGasUtility, theUtilities, theGasUtilities, "ValueShort", "")
            ListControl_SetSelectedValue(cboGasUtility, ThisAkWarmProject.Hm.HmInputs.GasUtility)
            With cboGasUtility
                ' Same rule as for electric: a stored gas utility missing from this city's list is
                ' cleared to -99.
                If Not .SelectedValue = ThisAkWarmProject.Hm.HmInputs.GasUtility Then
                    .SelectedIndex = -1
                    ThisAkWarmProject.Hm.HmInputs.GasUtility = -99
                End If
            End With
            cboGasUtility.Enabled = True
        End If
    End Sub

    Private Sub ButtonSaveRaterToDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveRaterToDefaults.Click
        ' Copies the rater text boxes into the application's user settings. Only these seven
        ' fields are written, and the project data is not touched.
        With My.Settings
            .RaterFirstLastName = TextBoxRaterName.Text
            .RaterCompany = TextBoxRaterCompany.Text
            .RaterAddress = TextBoxRaterAddress.Text
            .RaterCityStateZip = TextBoxRaterCityStateZip.Text
            .RaterPhone = TextBoxRaterPhone.Text
            .RaterFax = TextBoxRaterFax.Text
            .RaterEmail = TextBoxRaterEmail.Text
        End With

    End Sub

    ''' <summary>
    ''' This event hides/shows panels based on the selected house type.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboHouseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHouseType.SelectedIndexChanged
        ' A SelectedIndex of -1 means nothing is selected, so no binding write or panel change
        ' happens. Otherwise WriteValue pushes the new house type into the bound project property
        ' before the panels are rearranged.
        If cboHouseType.SelectedIndex >= 0 Then
            If cboHouseType.DataBindings.Count > 0 Then
                cboHouseType.DataBindings(0).WriteValue()
            End If
            ' Each house type sets which extra inputs are shown. Mobile homes get the serial
            ' panel, one multifamily unit gets unit location, unit count and common wall area,
            ' and a whole multifamily building gets only the unit count.
            Select Case cboHouseType.SelectedItem.Value
                Case HomeInputs.HomeType.Mobile_Home '2
                    PanelUnitLocation.Visible = False
                    PanelMobileHomeSN.Visible = True
                    PanelNumLivingUnits.Visible = False
                    ArithExpressionControlCommonWallArea.Visible = False
                Case HomeInputs.HomeType.Multi_Family_One_Unit '1
                    PanelUnitLocation.Visible = True
                    PanelMobileHomeSN.Visible = False
                    PanelNumLivingUnits.Visible = True
                    ArithExpressionControlCommonWallArea.Visible = True
                Case HomeInputs.HomeType.Multi_Family_Whole_Building '3
                    PanelUnitLocation.Visible = False
                    PanelMobileHomeSN.Visible = False
                    PanelNumLivingUnits.Visible = True
                    ArithExpressionControlCommonWallArea.Visible = False
                Case HomeInputs.HomeType.Missing, HomeInputs.HomeType.Single_Family
                    'None selected, or SF: no extra inputs.
                    PanelUnitLocation.Visible = False
                    PanelMobileHomeSN.Visible = False
                    PanelNumLivingUnits.Visible = False
                    ArithExpressionControlCommonWallArea.Visible = False
            End Select
        End If
    End Sub

    Private Sub cmdShieldHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShieldHelp.Click
        ' Opens the wind shielding topic from the help file configured on HelpProvider1.
        ' The keyword overload: .NET opens the same topic, and Mono, whose Topic overload does
        ' nothing, passes it to the viewer named in MONO_HELP_VIEWER.
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, "html\wind_shielding.htm")
    End Sub

#Region "Shell Components stuff"

    Private Sub TabControlHomeInputs_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControlHomeInputs.Selecting
        ' Grid is rebuilt every time the shell tab is entered, so edits made on other tabs show up
        ' in the totals.
        If e.TabPage Is TabShell Then
            ShellComponentsGridRefresh()
        End If
    End Sub

    Private Sub TabControlHomeInputs_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControlHomeInputs.Deselecting
        ' The first control in PanelShellInputs is treated as the open ShellComponentControl. If
        ' its inputs fail validation, cancelling the tab change keeps the user on the shell tab
        ' until the component is valid.
        If (e.TabPage Is TabShell) AndAlso (PanelShellInputs.Controls.Count > 0) Then
            Dim theShellComponent As ShellComponentControl = PanelShellInputs.Controls(0)
            If Not theShellComponent.ValidateShellComponentInputs(False) Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub ShellComponentsGridRefresh()
        ' Rebuild happens only while the shell tab is the selected one. Calls from elsewhere leave
        ' the grid as it is.
        If TabControlHomeInputs.SelectedTab.Name = "TabShell" Then
            Me.UseWaitCursor = True
            Dim theCategories() As AkWarmCalc.ShellComponentList.ShellCategory = {AkWarmCalc.ShellComponentList.ShellCategory.Door, _
                                                                                  AkWarmCalc.ShellComponentList.ShellCategory.Ceiling, _
                                                                                  AkWarmCalc.ShellComponentList.ShellCategory.Floor, _
                                                                                  AkWarmCalc.ShellComponentList.ShellCategory.Wall, _
                                                                                  AkWarmCalc.ShellComponentList.ShellCategory.Window}

            ' The grid is cleared and refilled from scratch, so row order always follows the fixed
            ' category array followed by each category's components.
            DataGridViewShellComponentsByCategory.ClearSelection()
            DataGridViewShellComponentsByCategory.Rows.Clear()

            For Each aCategory In theCategories
                ' Each row has six cells: component ID, category, type text, component name,
                ' R-value and area. Category header rows carry -99 as their ID, and component rows
                ' carry -99 as their category, so ShellComponentsGridUpdate and the context menu
                ' can tell the two kinds apart.
                Dim theRow(0 To 5) As Object
                theRow(0) = CShort(-99)
                theRow(1) = aCategory
                ' The heading is the category's enum description with an "s" appended to make a
                ' plural.
                theRow(2) = GetEnumDescription(aCategory) & "s"
                theRow(3) = ""
                theRow(4) = ""
                ' The header's area cell holds the AreaSummary total for that category.
                theRow(5) = ThisAkWarmProject.Hm.HmInputs.ShellComponents.AreaSummary()(aCategory)
                DataGridViewShellComponentsByCategory.Rows.Add(theRow)
                DataGridViewShellComponentsByCategory.Rows(DataGridViewShellComponentsByCategory.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray

                'add a row for each component of the category
                For Each aComponent In ThisAkWarmProject.Hm.HmInputs.ShellComponents.FindAll(Function(sc) sc.ShellCateg = aCategory)
                    With aComponent
                        Try
                            ' A component whose calculation throws is still listed, with its total
                            ' R set to 0, so one bad component does not stop the grid from
                            ' filling.
                            .Calculate(1)
                            .UpdateTotalR()
                        Catch ex As Exception
                            .SetTotalR(0)
                        End Try

                        Dim theComponentRow(0 To 5) As Object
                        theComponentRow(0) = .ID
                        theComponentRow(1) = CShort(-99)
                        theComponentRow(2) = "  " & GetEnumDescription(.CompTypeID) & ": " & GetEnumDescription(.Temp)
                        theComponentRow(3) = .IDname
                        theComponentRow(4) = .TotalR
                        theComponentRow(5) = .GrossArea
                        DataGridViewShellComponentsByCategory.Rows.Add(theComponentRow)
                    End With
                Next
            Next
            ' Row 0 is always the Door header, because the five header rows are added on every
            ' rebuild. The current cell is placed on its text column.
            DataGridViewShellComponentsByCategory.CurrentCell = DataGridViewShellComponentsByCategory.Rows(0).Cells(2)
            Me.UseWaitCursor = False
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the values in the existing rows without rebuilding the grid, so row order and
    ''' selection are kept. Component rows are recalculated and rewritten, and header rows get their
    ''' category area total again.
    ''' </summary>
    Friend Sub ShellComponentsGridUpdate()
        For Each theRow As DataGridViewRow In DataGridViewShellComponentsByCategory.Rows
            ' Component rows are found by a real ID, and header rows by a category other than -99.
            ' For example, a header row has ColumnID -99 and falls through to the ElseIf, where
            ' only its area cell is updated.
            Dim theComponentID As Short = theRow.Cells("ColumnID").Value
            Dim theCategory As AkWarmCalc.ShellComponentList.ShellCategory
            theCategory = theRow.Cells("ColumnCategory").Value

            If theComponentID <> -99 Then
                With ThisAkWarmProject.Hm.HmInputs.ShellComponents.Find(Function(s) s.ID = theComponentID)
                    Try
                        .Calculate(1)
                        .UpdateTotalR()
                    Catch ex As Exception
                        .SetTotalR(0)
                    End Try

                    theRow.Cells("ColumnComponentName").Value = .IDname
                    theRow.Cells("ColumnComponentType").Value = "  " & GetEnumDescription(.CompTypeID) & ": " & GetEnumDescription(.Temp)
                    theRow.Cells("ColumnRValue").Value = .TotalR
                    theRow.Cells("ColumnArea").Value = .GrossArea
                End With
            ElseIf theCategory <> -99 Then
                theRow.Cells("ColumnArea").Value = ThisAkWarmProject.Hm.HmInputs.ShellComponents.AreaSummary()(theCategory)
            End If
        Next
    End Sub

    Private mShellContextMenu As ContextMenu

    Private Sub DataGridViewShellComponentsByCategory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewShellComponentsByCategory.MouseDown
        ' A right-click builds a new context menu each time. The add items are always present, and
        ' a delete item is added only when the click hits a component cell.
        If e.Button = MouseButtons.Right Then
            'create a component dropdown list
            If mShellContextMenu IsNot Nothing Then mShellContextMenu.Dispose()
            Dim cmMyContextMenu As New ContextMenu
            mShellContextMenu = cmMyContextMenu
            Dim thehit As DataGridView.HitTestInfo
            With cmMyContextMenu
                ' The menu reuses the existing add-component and add-garage button handlers.
                .MenuItems.Add("Add Component...", New System.EventHandler(AddressOf ButtonAddNewShellComponent_Click))
                .MenuItems.Add("Add Garage...", New System.EventHandler(AddressOf ButtonAddGarage_Click))

                thehit = DataGridViewShellComponentsByCategory.HitTest(e.X, e.Y)
                If thehit.Type = DataGridViewHitTestType.Cell Then
                    Dim theRow = DataGridViewShellComponentsByCategory.Rows(thehit.RowIndex)
                    ' Header rows hold -99 in ColumnID, so this test gives delete items only to
                    ' component rows.
                    If theRow.Cells("ColumnID").Value >= 0 Then
                        Dim theMenuItem As New MenuItem("Delete" & theRow.Cells("ColumnComponentType").Value, AddressOf ButtonDeleteComponent_Click)
                        ' The component ID is stored in the menu item's Tag, which is how the
                        ' delete handler knows which row was clicked.
                        theMenuItem.Tag = theRow.Cells("ColumnID").Value
                        .MenuItems.Add(theMenuItem)
                    End If
                End If
                ' The menu is shown at the mouse position within the grid, once the click is handled (when
                ' the program is next idle): Mono's grid selects the clicked row after MouseDown, which put
                ' that row's editor back over a component the menu had just added.
                Dim showMenu As EventHandler = Nothing
                showMenu = Sub()
                               RemoveHandler Application.Idle, showMenu
                               cmMyContextMenu.Show(DataGridViewShellComponentsByCategory, e.Location)
                           End Sub
                AddHandler Application.Idle, showMenu
            End With
        End If
    End Sub

#End Region

End Class
