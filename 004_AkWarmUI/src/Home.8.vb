Option Explicit On

Imports System.ComponentModel
Imports AkWarmCalc
Imports BoilerplateLib.BoilerplateLibData
Imports AkWarmReporting
Imports BoilerplateLib
Imports AkWarmEnergyLibraryEntities
Imports AkWarmEnergyLibrary
Imports DynamicQuery
Imports DataAttributes

Partial Public Class Home
    Inherits System.Windows.Forms.Form

#Region " Shell "
    ''' <summary>
    ''' Keeps the input panel in step with the grid's selected row. It reads the ID from the
    ''' ColumnID cell of the first selected row, or uses -1 when nothing is selected. With no ID it
    ''' clears the editor; otherwise it finds the matching component in the project's list and shows
    ''' its editor.
    ''' </summary>
    Private Sub DataGridViewShellComponentsByCategory_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewShellComponentsByCategory.SelectionChanged
        With Me.DataGridViewShellComponentsByCategory

            Dim SelectedShellComponentID As Short
            ' Counting the selected rows first avoids indexing SelectedRows(0) when the selection
            ' is empty.
            If .Rows.GetRowCount(DataGridViewElementStates.Selected) = 0 Then
                SelectedShellComponentID = -1
            Else
                SelectedShellComponentID =
                    CType(.SelectedRows(0).Cells("ColumnID").Value, Short)
            End If

            ' IDs handed out in this region start at 0, so a negative value here comes from the
            ' no-selection branch.
            If SelectedShellComponentID < 0 Then
                .ClearSelection()
                Me.PanelShellInputs.Controls.Clear()
                ' With no editor shown, the list panel is stretched over the whole tab client
                ' area. ShowShellComponentControlOfAppropriateType shrinks it back to the
                ' placeholder size.
                Me.PanelShellComponentsList.Size = Me.TabShell.ClientSize
                Me.ButtonDeleteComponent.Visible = False
            Else
                ' The grid is rebuilt by ShellComponentsGridRefresh after every add and delete in
                ' this region, so each grid ID has a component in this list (but see below).
                Dim LocalSelectedShellComponent As ShellComponent = Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Find(
                    Function(sh1 As ShellComponent)
                        Return sh1.ID = SelectedShellComponentID
                    End Function)

                ' Mono's grid still reports a deleted component's row as selected while the grid is rebuilt.
                If LocalSelectedShellComponent IsNot Nothing Then Me.ShowShellComponentControlOfAppropriateType(LocalSelectedShellComponent)
                Me.ButtonDeleteComponent.Visible = True
                ' Mono doesn't lay out a hidden anchored button when its panel is resized, so it is put beside Add Garage.
                Me.ButtonDeleteComponent.Location = New Point(Me.ButtonAddGarage.Right + 8, Me.ButtonAddGarage.Top)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the type-picker dialog. On OK it builds and stores a component of the chosen type,
    ''' rebuilds the grid, then moves the current cell onto the new row so SelectionChanged shows
    ''' that component's editor.
    ''' </summary>
    Private Sub ButtonAddNewShellComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddNewShellComponent.Click
        Dim AddShellForm As New AddShellComponentDialog2
        If AddShellForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim NewShellComponentObject As ShellComponent = Me.CreateNewShellComponentObject(AddShellForm.ComponentType)
            ' CreateNewShellComponentObject returns Nothing only for a type it cannot build, after
            ' showing its own message, so nothing more is done here.
            If Not (NewShellComponentObject Is Nothing) Then
                Me.ShellComponentsGridRefresh()
                ' Highlight the added row. 
                For Each row As DataGridViewRow In Me.DataGridViewShellComponentsByCategory.Rows
                    ' The untyped cell value is compared with the new Short ID. For example, a new
                    ' ID of 5 matches the row whose ColumnID cell holds 5.
                    If row.Cells("ColumnID").Value = NewShellComponentObject.ID Then
                        ' Setting CurrentCell to column 2 of the matching row moves the grid onto
                        ' that row.
                        Me.DataGridViewShellComponentsByCategory.CurrentCell = Me.DataGridViewShellComponentsByCategory.Item(2, row.Index)
                        ' Select the entire row. (This only selects a cell in the second column, the description field) 
                        Me.DataGridViewShellComponentsByCategory.CurrentCell.Selected = True
                        ' Only the first matching row is highlighted.
                        Exit For
                    End If
                Next
            End If
        End If
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        AddShellForm.Dispose()
    End Sub
    ''' <summary>
    ''' Serves both the delete button and a context menu item. A MenuItem sender carries the
    ''' component ID in its Tag, and a Button sender uses the grid's selected row. Any other sender
    ''' yields -1 and breaks into an attached debugger.
    ''' </summary>
    Private Sub ButtonDeleteComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteComponent.Click
        Dim ID As Short

        With Me.DataGridViewShellComponentsByCategory

            If TypeOf sender Is MenuItem Then
                ' sender is typed Object, so .tag is resolved by late binding at run time.
                ID = CType(sender.tag, Short)
            ElseIf TypeOf sender Is Button Then
                If .Rows.GetRowCount(DataGridViewElementStates.Selected) = 0 Then
                    ID = -1
                Else
                    ID = CType(.SelectedRows(0).Cells("ColumnID").Value, Short)
                End If
            Else
                ID = -1
                Debugger.Break()
            End If

            ' A negative ID means there is no target, so no confirmation prompt is shown.
            If ID >= 0 Then Me.DeleteShellComponent(ID)

        End With
    End Sub
    ''' <summary>
    ''' Asks for confirmation, with No as the default button. On Yes it removes the component with
    ''' the given ID from the project's list, rebuilds the grid and returns True; on No it changes
    ''' nothing and returns False.
    ''' </summary>
    Public Function DeleteShellComponent(ByVal ID As Short) As Boolean
        If MsgBox("Permanently delete this shell component?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            With Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents
                ' Removes the first component whose ID matches.
                .Remove(.Find(Function(s As ShellComponent)
                                  Return s.ID = ID
                              End Function))
            End With
            Me.ShellComponentsGridRefresh()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs the garage wizard. On OK, it gives every component the wizard produced a fresh ID and
    ''' appends it to the project's list.
    ''' </summary>
    Private Sub ButtonAddGarage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddGarage.Click
        Dim frmGarage As New GarageWizard
        If frmGarage.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each GarageComponent As ShellComponent In frmGarage.ShellComponents
                Try
                    ' Max is recomputed on each pass, after the previous component was added, so
                    ' the IDs keep rising. With existing IDs 0 to 4, three wizard components
                    ' become 5, 6 and 7.
                    GarageComponent.ID = CType(Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Max(Function(x As ShellComponent) x.ID) + 1, Short)
                Catch
                    ' Max throws on an empty sequence, so the first component added to an empty
                    ' list gets ID 0.
                    GarageComponent.ID = CShort(0)
                End Try
                Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Add(GarageComponent)
            Next
            ' The grid is refreshed once, after all garage components are in the list.
            Me.ShellComponentsGridRefresh()
        End If
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        frmGarage.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the editor control that matches the component's type, binds it to the component and
    ''' swaps it into the inputs panel. It then reloads the improvement list for that type, rebinds
    ''' the improvement control and focuses the editor.
    ''' </summary>
    Friend Sub ShowShellComponentControlOfAppropriateType(ByVal SelectedShellComponent As ShellComponent)
        Dim NewShellComponentControl As ShellComponentControl

        ' CompTypeID is cast to the enum. This mapping parallels the one in
        ' CreateNewShellComponentObject, so a new component type needs an entry in both.
        Select Case CType(SelectedShellComponent.CompTypeID, ShellComponent.ShellCompType)
            Case ShellComponent.ShellCompType.Above_grade_Floor
                NewShellComponentControl = New ShellAboveGradeFloorControl
            Case ShellComponent.ShellCompType.Above_grade_Wall
                NewShellComponentControl = New ShellAboveGradeWallControl
            Case ShellComponent.ShellCompType.Below_grade_Floor_Center
                NewShellComponentControl = New ShellBelowGradeFloorCenter
            Case ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
                NewShellComponentControl = New ShellBelowGradeFloorPerimeter
            Case ShellComponent.ShellCompType.Below_grade_Wall
                NewShellComponentControl = New ShellBelowGradeWallControl
            Case ShellComponent.ShellCompType.Cathedral_Ceiling
                NewShellComponentControl = New ShellCeilingCathedralControl
            Case ShellComponent.ShellCompType.Ceiling_with_Attic
                NewShellComponentControl = New ShellCeilingAtticControl
            Case ShellComponent.ShellCompType.External_Door
                NewShellComponentControl = New ShellDoorControl
            Case ShellComponent.ShellCompType.Garage_Door
                NewShellComponentControl = New ShellGarageDoorControl
            Case ShellComponent.ShellCompType.Window
                NewShellComponentControl = New ShellWindowControl
            Case Else
                ' An unlisted type still gets the base editor rather than failing.
                NewShellComponentControl = New ShellComponentControl
        End Select
        NewShellComponentControl.DataSource = SelectedShellComponent
        NewShellComponentControl.Dock = DockStyle.Top
        ' EnablePreventFocusChange keeps focus inside the editor while one of its controls fails
        ' validation.
        NewShellComponentControl.AutoValidate = AutoValidate.EnablePreventFocusChange
        ' Editor events are routed to this form: status text is re-raised, and input changes
        ' trigger a grid update.
        AddHandler NewShellComponentControl.UpdateStatusText, AddressOf ShellComponent_UpdateStatusText
        AddHandler NewShellComponentControl.ShellInputsChanged, AddressOf ShellComponent_InputsChanged

        With Me.PanelShellInputs
            ' Disposing a control removes it from its parent's collection, so repeatedly disposing
            ' index 0 empties the panel.
            Do Until .Controls.Count = 0
                .Controls(0).Dispose()
            Loop
            .Controls.Clear()
            .Controls.Add(NewShellComponentControl)
        End With
        ' Shrinks the list back to the placeholder's size so the editor is visible, undoing the
        ' full-tab size set when nothing is selected.
        Me.PanelShellComponentsList.Size = Me.PanelShellComponentsListPlaceholder.Size

        ' Reload improvement control datasource to show  appropriate options for this component.
        UI_Helpers.ListControl_SetListDatasource(Me.ImprovementInputsControlShellComponent, UI_Helpers.GetEnergyLibraryEntitiesList("ShellImprovement",
                                                 "Active = True and CompTypeID = " & CInt(SelectedShellComponent.CompTypeID), "Order"), Nothing, "ValueShort", "No Improvement")
        ' The improvement control's boilerplate category follows the selected component.
        Me.ImprovementInputsControlShellComponent.BoilerplateCategory = SelectedShellComponent.BoilerplateCategory

        ' Pointing the binding source at this component makes the improvement control's binding
        ' use it. ReadValue then pushes the stored value in after the list was replaced above, so
        ' the shown selection matches the component.
        Me.BindingToShellComponents.DataSource = SelectedShellComponent
        Me.ImprovementInputsControlShellComponent.DataBindings(0).ReadValue()

        'Component may not have had focus if it was selected from the list. (If it is showing its entry controls
        ' the user clicked the Edit button on the list, so the component data entry screen has focus.
        NewShellComponentControl.Focus()
    End Sub

    ''' <summary>
    ''' Creates the Sh_ class instance for the chosen type, gives it the next free ID and appends it
    ''' to the project's list before returning it. For an unhandled type it shows a message and
    ''' returns Nothing without touching the list.
    ''' </summary>
    Private Function CreateNewShellComponentObject(ByVal ComponentType As ShellComponent.ShellCompType) As ShellComponent
        Dim ShellComponentObject As ShellComponent

        Select Case ComponentType
            Case ShellComponent.ShellCompType.Above_grade_Floor
                ShellComponentObject = New Sh_AboveFloor
            Case ShellComponent.ShellCompType.Above_grade_Wall
                ShellComponentObject = New Sh_AboveWall
            Case ShellComponent.ShellCompType.Below_grade_Floor_Center
                ShellComponentObject = New Sh_BelowFloorCenter
            Case ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
                ShellComponentObject = New Sh_BelowFloorPerim
            Case ShellComponent.ShellCompType.Below_grade_Wall
                ShellComponentObject = New Sh_BelowWall
            Case ShellComponent.ShellCompType.Cathedral_Ceiling
                ShellComponentObject = New Sh_CeilingCathedral
            Case ShellComponent.ShellCompType.Ceiling_with_Attic
                ShellComponentObject = New Sh_CeilingAttic
            Case ShellComponent.ShellCompType.External_Door
                ShellComponentObject = New Sh_ExternalDoor
            Case ShellComponent.ShellCompType.Garage_Door
                ShellComponentObject = New Sh_GarageDoor
            Case ShellComponent.ShellCompType.Window
                ShellComponentObject = New Sh_Window
            Case Else
                MsgBox("Unhandled shell component: " & CInt(ComponentType))
                Return Nothing
        End Select

        ' Generate a unique Shell ID.
        Try
            ' The new ID is one above the largest ID in the list: IDs 0, 1 and 3 give 4. Gaps left
            ' by deletions are not reused.
            ShellComponentObject.ID = CType(Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Max(Function(x As ShellComponent) x.ID) + 1, Short)
        Catch
            ' Max throws on an empty list, so the first component of a project gets ID 0.
            ShellComponentObject.ID = CShort(0)
        End Try
        ' The object is already added to the list here, so the caller only needs to refresh the
        ' grid.
        Me.ThisAkWarmProject.Hm.HmInputs.ShellComponents.Add(ShellComponentObject)
        Return ShellComponentObject
    End Function

    ''' <summary>
    ''' Passes the editor's status text on through this form's own UpdateStatusText event.
    ''' </summary>
    Private Sub ShellComponent_UpdateStatusText(ByVal StatusText As String)
        RaiseEvent UpdateStatusText(StatusText)
    End Sub
    ''' <summary>
    ''' Any input change reported by the editor triggers ShellComponentsGridUpdate.
    ''' </summary>
    Private Sub ShellComponent_InputsChanged()
        Me.ShellComponentsGridUpdate()
    End Sub
    ''' <summary>
    ''' Validates the current component's ShellImprovement. Any messages are joined as dash-prefixed
    ''' lines and shown in a modal dialog, then Validating is cancelled so focus stays on the
    ''' improvement control.
    ''' </summary>
    Private Sub ImprovementInputsControlShellComponent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImprovementInputsControlShellComponent.Validating
        Dim v As New Validator

        Dim tmp As String = ""
        ' BindingToShellComponents.Current is the component set in
        ' ShowShellComponentControlOfAppropriateType.
        Dim Messages As MessageList = v.Validate(CType(Me.BindingToShellComponents.Current, ShellComponent).ShellImprovement, CType(Nothing, MessageList))
        For Each msg As ValidationMessage In Messages
            tmp &= "- " & msg.Message & vbCrLf
        Next

        ' With no messages, tmp stays empty and no dialog is shown.
        If Messages.Count > 0 Then
            tmp = "You must fix the following error(s)." & vbCrLf & vbCrLf & tmp
            With New DialogMessageList
                .Text = "Invalid Entry"
                .RichTextBoxMessages.Text = tmp
                .OK_Button.Text = "Resume Editing"
                ' Only one button is left, so the dialog result is not read.
                .Cancel_Button.Visible = False
                .ShowDialog()
                ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
                .Dispose()
            End With
            ' Cancelling keeps focus from leaving the improvement control until the improvement is
            ' valid.
            e.Cancel = True
            Me.ImprovementInputsControlShellComponent.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Treats a blank box as zero and pushes the value into the data source. It then reports the
    ''' outcome to Control_BindingComplete as Success or Exception, so the form's common binding
    ''' handler runs for this field.
    ''' </summary>
    Private Sub NumericUpDownCeilingHeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NumericUpDownCeilingHeight.Validating
        ' Setting Value to 0 replaces the blank text, so WriteValue has a number to write.
        If NumericUpDownCeilingHeight.Text = "" Then NumericUpDownCeilingHeight.Value = CType(0, Decimal)

        'Trigger validation.
        Try
            ' If WriteValue throws, the catch reports an Exception state instead of letting the
            ' error leave the Validating event.
            Me.NumericUpDownCeilingHeight.DataBindings(0).WriteValue()
            Me.Control_BindingComplete(Me.NumericUpDownCeilingHeight, New System.Windows.Forms.BindingCompleteEventArgs(Me.NumericUpDownCeilingHeight.DataBindings(0), BindingCompleteState.Success, BindingCompleteContext.DataSourceUpdate))
        Catch ex As Exception
            Me.Control_BindingComplete(Me.NumericUpDownCeilingHeight, New System.Windows.Forms.BindingCompleteEventArgs(Me.NumericUpDownCeilingHeight.DataBindings(0), BindingCompleteState.Exception, BindingCompleteContext.DataSourceUpdate))
        End Try
    End Sub
    ''' <summary>
    ''' Opens the average-height topic in the help file configured on HelpProvider1.
    ''' </summary>
    Private Sub cmdHtHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHtHelp.Click
        ' The keyword overload: .NET opens the same topic, and Mono, whose Topic overload does
        ' nothing, passes it to the viewer named in MONO_HELP_VIEWER.
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, "html\average_height.htm")
    End Sub

    ''' <summary>
    ''' The extra air-leakage inputs are hidden for the IDs 0, -99 and -9 and shown for every other
    ''' selected improvement.
    ''' </summary>
    Private Sub ImprovementInputsControlAirLeakage_SelectedImprovementChanged(SelectedID As Integer) Handles ImprovementInputsControlAirLeakage.SelectedImprovementChanged
        Select Case SelectedID
            Case 0, -99, -9
                Me.PanelAirLeakageImprovementInputs.Visible = False
            Case Else
                Me.PanelAirLeakageImprovementInputs.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs after either the CFM50 box or the volume expression validates, and reads EnACH from the
    ''' project inputs.
    ''' </summary>
    Private Sub UpdateACH50(sender As Object, e As System.EventArgs) Handles NumericTextBoxCFM50.Validated, ArithExpressionControlEnVolume.Validated
        Dim ACH50 As Double = ThisAkWarmProject.Hm.HmInputs.EnACH
        ' Zero or negative ACH clears the box. Otherwise a value of 3.456 shows as "(3.46 ACH @ 50
        ' Pa)".
        Me.TextBoxEnACH.Text = IIf(ACH50 <= 0, "", String.Format("({0:0.00} ACH @ 50 Pa)", ACH50))
    End Sub

#End Region

#Region " Ventilation "
    ''' <summary>
    ''' Hides all system details when there is no system. Otherwise the max-flow inputs are hidden
    ''' when the system is controllable, and the balanced checkbox appears only for a
    ''' non-controllable mechanical system without heat recovery.
    ''' </summary>
    Private Sub RadioGroupBoxVentilationSystemType_ValueChanged(sender As Object, NewValue As Object) Handles RadioGroupBoxVentilationSystemType.ValueChanged
        If NewValue = VentilationSystem.VentilationType.None Then
            Me.PanelVentSystemDetails.Visible = False
        Else
            Me.PanelVentSystemDetails.Visible = True
            Me.NumericTextBoxVentSystemMaxFlowRate.Visible = Not Me.CheckBoxVentSystemIsControllable.Checked
            Me.LabelVentSystemMaxFlowRate.Visible = Not Me.CheckBoxVentSystemIsControllable.Checked

            ' The type check reads VentType from the project rather than NewValue, so it sees
            ' whatever value the radio group's binding has written by this point.
            If Not (Me.CheckBoxVentSystemIsControllable.Checked) And Me.ThisAkWarmProject.Hm.HmInputs.VentilationSys.VentType = AkWarmCalc.VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery Then
                Me.CheckBoxVentSystemIsBalanced.Visible = True
            Else
                Me.CheckBoxVentSystemIsBalanced.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same visibility rules as the type handler, so both paths leave the panel in the
    ''' same state.
    ''' </summary>
    Private Sub CheckBoxVentSystemIsControllable_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxVentSystemIsControllable.CheckStateChanged
        ' Writes the checkbox to its data source as soon as it changes, without waiting for
        ' validation.
        Me.CheckBoxVentSystemIsControllable.DataBindings(0).WriteValue()

        Me.NumericTextBoxVentSystemMaxFlowRate.Visible = Not Me.CheckBoxVentSystemIsControllable.Checked
        Me.LabelVentSystemMaxFlowRate.Visible = Not Me.CheckBoxVentSystemIsControllable.Checked

        If Not (Me.CheckBoxVentSystemIsControllable.Checked) And Me.ThisAkWarmProject.Hm.HmInputs.VentilationSys.VentType = AkWarmCalc.VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery Then
            Me.CheckBoxVentSystemIsBalanced.Visible = True
        Else
            Me.CheckBoxVentSystemIsBalanced.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the ventilation improvement choices after the system type validates. "None" (-9) is
    ''' always first, and the other options depend on the current type. The stored improvement ID is
    ''' adjusted for the new option set.
    ''' </summary>
    Private Sub UpdateVentImprovementOptions(sender As Object, e As EventArgs) Handles RadioGroupBoxVentilationSystemType.Validated
        Dim ImprovementList As New List(Of UI_Helpers.AkWarmListboxValue)

        ImprovementList.Add(New UI_Helpers.AkWarmListboxValue("None", CShort(-9)))
        Select Case ThisAkWarmProject.Hm.HmInputs.VentilationSys.VentType
            Case AkWarmCalc.VentilationSystem.VentilationType.None
                ' Item values are VentilationType enum values, so the chosen improvement value is
                ' the system type to install.
                ImprovementList.Add(New UI_Helpers.AkWarmListboxValue("Install Mechanical Ventilation, no Heat Recovery", VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery))
                ImprovementList.Add(New UI_Helpers.AkWarmListboxValue("Install Heat Recovery Ventilation", VentilationSystem.VentilationType.HRV))

            Case AkWarmCalc.VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery
                ImprovementList.Add(New UI_Helpers.AkWarmListboxValue("Install Heat Recovery Ventilation", VentilationSystem.VentilationType.HRV))

                ' If existing system is mechanical ventilation no heat recovery, nuke that improvement option.
                ' The old option is not position dependent. 
                With ThisAkWarmProject.Hm.HmInputs.VentilationSys.VentImprovement
                    ' A stored ImproveID of 1 is changed to 2; any other value is left as it is.
                    If .ImproveID = 1 Then
                        .ImproveID = 2
                    End If
                End With
            Case Else
                ' Any other system type is offered only "None", and the stored improvement is
                ' reset to -9 to match.
                ThisAkWarmProject.Hm.HmInputs.VentilationSys.VentImprovement.ImproveID = -9
        End Select

        ' The control gets the list only after it is complete. DisplayMember and ValueMember point
        ' at the Name and ValueShort properties of AkWarmListboxValue.
        Me.ImprovementInputsControlVentilationImprovements.Datasource = ImprovementList
        Me.ImprovementInputsControlVentilationImprovements.DisplayMember = "Name"
        Me.ImprovementInputsControlVentilationImprovements.ValueMember = "ValueShort"

    End Sub

#End Region

#Region " Heaters "

    ''' <summary>
    ''' Keeps the heater binding in step with the tabs: the tab index is used as the position in
    ''' BindingToHeaters. Errors on the tab are cleared and all home inputs are re-validated.
    ''' </summary>
    Private Sub TabControlHeaters_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlHeaters.SelectedIndexChanged
        BindingToHeaters.Position = TabControlHeaters.SelectedIndex
        Me.ClearAllErrors(TabControlHeaters)
        Me.ValidateAllHomeInputs(False)

        'Must set after heater is selected.
        If TabControlHeaters.SelectedIndex = 0 Then
            ' Only the first heater tab hides the load radio group.
            RadioGroupBoxHeaterLoad.Visible = False
        Else
            RadioGroupBoxHeaterLoad.Visible = True
        End If
        ' Moves the one shared set of heater input controls into the selected tab. Without this,
        ' the controls would stay on the previously selected tab.
        Me.SplitContainerHeatingSystem.Parent = TabControlHeaters.SelectedTab
    End Sub
    ''' <summary>
    ''' Reacts to a fuel choice. No selection sets the fuel to -99 and hides every heater input. The
    ''' item whose value is -9 is handled separately. Any other fuel is written, and equipment from
    ''' a different category is cleared. The replacement list is then reloaded for the fuel's
    ''' category.
    ''' </summary>
    Private Sub cboHeaterFuel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHeaterFuel.SelectedIndexChanged
        With Me.cboHeaterFuel
            If .SelectedIndex < 0 Then
                Me.HeaterSelectionControlSpaceHeater.FuelType = CType(-99, HomeInputs.FuelType)
                Me.PanelHeaterInputs.Visible = False
                lblEquipType.Visible = False
                Me.HeaterSelectionControlSpaceHeater.Visible = False
                Me.PanelHeaterImprovements.Visible = False
            ElseIf .SelectedItem.Value = CType(-9, Short) Then
                If Me.BindingToHeaters.Position = 0 Then
                    ' On the first heater the -9 item is not written; ReadValue puts the stored
                    ' fuel back into the combo box.
                    Me.cboHeaterFuel.DataBindings(0).ReadValue()
                Else
                    ' The Count check skips the write when the combo box has no binding.
                    If Me.cboHeaterFuel.DataBindings.Count > 0 Then Me.cboHeaterFuel.DataBindings(0).WriteValue()
                    Me.HeaterSelectionControlSpaceHeater.FuelType = CType(.SelectedItem.Value, HomeInputs.FuelType)
                    Me.PanelHeaterInputs.Visible = False
                    lblEquipType.Visible = False
                    Me.HeaterSelectionControlSpaceHeater.Visible = False
                    Me.PanelHeaterImprovements.Visible = False
                    Me.GroupBoxHeatDistribution.Visible = False
                End If
            Else
                If Me.cboHeaterFuel.DataBindings.Count > 0 Then Me.cboHeaterFuel.DataBindings(0).WriteValue()
                Me.HeaterSelectionControlSpaceHeater.FuelType = CType(.SelectedItem.Value, HomeInputs.FuelType)
                lblEquipType.Visible = True
                Me.HeaterSelectionControlSpaceHeater.Visible = True

                ' Verify equipment type is still appropriate. (Resorted into different category.)
                Try
                    With Me.HeaterSelectionControlSpaceHeater
                        ' The current heater's own equipment is checked, not the control's Value:
                        ' when the heater tabs are switched, the new heater's fuel arrives while the
                        ' control still shows the other heater's equipment. AndAlso skips the
                        ' library lookup for a negative value. Equipment whose EquipTypeID differs
                        ' from the fuel's Category is reset to -99 and written back. The catch
                        ' ignores any lookup failure and leaves the choice unchanged.
                        Dim Equip As Short = CType(Me.BindingToHeaters.Current, Heater).Equip
                        If Equip >= 0 AndAlso EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of SpaceHeatingEquipment)(Equip).EquipTypeID <> EnergyUtil.FuelData(CType(Me.cboHeaterFuel.SelectedItem.Value, HomeInputs.FuelType)).Category Then
                            .Value = -99
                            .DataBindings(0).WriteValue()
                        End If
                    End With
                Catch ex As Exception
                    'do nothing
                End Try

                ' Find equipment of new category.
                UI_Helpers.ListControl_SetListDatasource(Me.ImprovementInputsControlNewHeater, UI_Helpers.GetEnergyLibraryEntitiesList("HeaterReplacement",
                                                                                                       "Active = True And EquipTypeID = " & CInt(EnergyUtil.FuelData(CType(Me.cboHeaterFuel.SelectedItem.Value, HomeInputs.FuelType)).Category), "Order"), Nothing, "ValueShort", "")
                ' Re-reads the bound value after the list is replaced, so the shown replacement
                ' matches the heater's stored one.
                If Me.ImprovementInputsControlNewHeater.DataBindings.Count > 0 Then Me.ImprovementInputsControlNewHeater.DataBindings(0).ReadValue()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Manage heater based on changing to/from Heater object
    ''' </summary>
    Private Sub HeaterSelectionControlSpaceHeater_SelectionChanged() Handles HeaterSelectionControlSpaceHeater.SelectionChanged
        ' A negative value means no equipment is chosen: the inputs, distribution and improvement
        ' panels are hidden and the heater's ImproveType is reset.
        If Me.HeaterSelectionControlSpaceHeater.Value < 0 Then
            Me.PanelHeaterInputs.Visible = False
            Me.GroupBoxHeatDistribution.Visible = False

            Me.PanelHeaterImprovements.Visible = False
            CType(Me.BindingToHeaters.Current, Heater).ImproveType = Heater.HtrImproveType.None
        Else
            ' Writing the binding first means Heater.Equip holds the new ID when the distribution
            ' type is copied from that library entry below.
            If Me.HeaterSelectionControlSpaceHeater.DataBindings.Count > 0 Then
                ' Assign equipment properties to new selected equipment
                Me.HeaterSelectionControlSpaceHeater.DataBindings(0).WriteValue()
                With CType(Me.BindingToHeaters.Current, Heater)
                    If .Equip >= 0 Then
                        .Distribution.DistribType = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of SpaceHeatingEquipment)(.Equip).DistribType
                        ' The distribution summary and group appear only when the library entry
                        ' gives a set distribution type; otherwise the group keeps its current
                        ' visibility.
                        If CType(Me.BindingToHeaters.Current, Heater).Distribution.DistribType <> HtrDistribution.DistributionType.Missing Then
                            SetHeatDistributionSummary()
                            Me.GroupBoxHeatDistribution.Visible = True
                        End If
                    Else
                        ' Without equipment, the distribution type is set to -99, the distribution
                        ' group is hidden and ImproveType is reset.
                        .Distribution.DistribType = CType(-99, HtrDistribution.DistributionType)
                        Me.GroupBoxHeatDistribution.Visible = False
                        .ImproveType = Heater.HtrImproveType.None
                    End If
                End With

                ' Rebuilds the installed-upgrade checklist from the heater's possible upgrade
                ' devices. Each item is checked from its stored Installed flag, then the
                ' improvements grid is refreshed.
                With Me.CheckedListBoxHeaterInstalledUpgrades.Items
                    .Clear()
                    For Each Upgrade As Heater.UpgradeInfo In CType(Me.BindingToHeaters.Current, Heater).PossibleHeaterUpradeDevices()
                        .Add(Upgrade.UpgradeType, CType(Me.BindingToHeaters.Current, Heater).UpgradeDevices(Upgrade.UpgradeType).Installed)
                    Next
                End With
                Me.UpdateHeaterUpgradeImprovementsGrid()
            End If
            ' The input and improvement panels are shown for any non-negative value, even when the
            ' control has no binding.
            Me.PanelHeaterInputs.Visible = True
            Me.PanelHeaterImprovements.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces each Upgrade enum item's text with its description attribute, keeping the enum name
    ''' when that text is empty.
    ''' </summary>
    Private Sub CheckedListBoxHeaterInstalledUpgrades_Format(sender As Object, e As System.Windows.Forms.ListControlConvertEventArgs) Handles CheckedListBoxHeaterInstalledUpgrades.Format
        If TypeOf e.Value Is HtrUpgradeDevice.Upgrade Then
            Dim ListItemText As String = UI_Helpers.GetEnumDescriptionAttribute(e.Value.GetType, e.Value.ToString)
            If ListItemText <> "" Then
                e.Value = ListItemText
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue is used instead of the item's
    ''' current state. The item at e.Index is the Upgrade enum value, used as the key into the
    ''' current heater's UpgradeDevices.
    ''' </summary>
    Private Sub CheckedListBoxHeaterInstalledUpgrades_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBoxHeaterInstalledUpgrades.ItemCheck
        Dim UpgradeDevice As HtrUpgradeDevice.Upgrade = CType(Me.CheckedListBoxHeaterInstalledUpgrades.Items(CInt(e.Index)), HtrUpgradeDevice.Upgrade)
        ' BindingToHeaters.Current is typed Object, so UpgradeDevices is resolved by late binding.
        Me.BindingToHeaters.Current.UpgradeDevices(UpgradeDevice).Installed = e.NewValue
        Me.UpdateHeaterUpgradeImprovementsGrid()
    End Sub

    ''' <summary>
    ''' Resets the selection after every change, so items are only checked or unchecked and never
    ''' stay highlighted.
    ''' </summary>
    Private Sub CheckedListBoxHeaterInstalledUpgrades_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CheckedListBoxHeaterInstalledUpgrades.SelectedIndexChanged
        'a bad hack but I've been fighting this control for a full day now. 
        CheckedListBoxHeaterInstalledUpgrades.SelectedIndex = -1
    End Sub

#End Region

End Class
