Imports AkWarmCalc
Imports AkWarmEnergyLibraryEntities
Imports System.ComponentModel
Imports AkWarmEnergyLibrary
Imports System.Runtime.InteropServices
Imports AkWarmReporting
Imports DataAttributes

Partial Public Class Home
    Inherits System.Windows.Forms.Form

#Region "Properties"
    Public Delegate Sub UpdateStatusTextEventHandler(ByVal StatusText As String)
#End Region
#Region "Methods"
    ''' <summary>
    ''' Works on the heater that BindingToHeaters currently points to. The dialog gets that heater's
    ''' distribution, and the result is written back only when the user clicks OK. Cancel leaves the
    ''' heater and the summary label untouched.
    ''' </summary>
    Private Sub ButtonEditHeatDistribution_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditHeatDistribution.Click
        Dim DfrmHtrDist As New DialogHeatDistribution
        DfrmHtrDist.Distribution = BindingToHeaters.Current.Distribution
        If DfrmHtrDist.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BindingToHeaters.Current.Distribution = DfrmHtrDist.Distribution
            '   Now summarize the heat distribution on the panel
            SetHeatDistributionSummary()
        End If
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        DfrmHtrDist.Dispose()
    End Sub
    ''' <summary>
    ''' Builds a multi-line summary from the current heater's distribution. For example, 20%
    ''' unconditioned and insulated, plus 30% semi-conditioned and uninsulated, gives "20% in
    ''' Unconditioned Space, Insulated" on one line and "30% in Semi-conditioned Space, Uninsulated"
    ''' on the next. BindingToHeaters.Current must be a Heater here; there is no Nothing check.
    ''' </summary>
    Private Sub SetHeatDistributionSummary()
        Dim aStr As String = ""
        With CType(BindingToHeaters.Current, Heater).Distribution
            aStr = aStr & .LocationPctUnCondx & "% in Unconditioned Space"
            If .InsulatedUnCondx Then
                aStr = aStr & ", Insulated"
            Else
                aStr = aStr & ", Uninsulated"
            End If
            aStr = aStr & vbCrLf & .LocationPctSemiCondx & "% in Semi-conditioned Space"
            If .InsulatedSemiCondx Then
                aStr = aStr & ", Insulated"
            Else
                aStr = aStr & ", Uninsulated"
            End If
            ' Duct quality, leakage test and reduced-leakage lines are added only for the Forced_Air
            ' distribution type. Other types stop after the two location lines.
            If .DistribType = HtrDistribution.DistributionType.Forced_Air Then
                aStr = aStr & vbCrLf & "Duct Quality: " & .DuctQuality.ToString
                ' A leak test of 0 or less is treated as absent and gets no line. A value of 45.5
                ' is shown as "Duct Leakage Test: 45.50 cfm".
                If .DuctLeakTest > 0 Then _
                    aStr = aStr & vbCrLf & "Duct Leakage Test: " & Format(.DuctLeakTest, "0.00") & " cfm"
                If .MeetsIECCreducedLeakage Then
                    aStr = aStr & vbCrLf & "Meets IECC Reduced Leakage Spec"
                Else
                    aStr = aStr & vbCrLf & "Does Not Meet IECC Reduced Leakage Spec"
                End If
            End If
        End With
        ' The whole label text is replaced, so repeated calls never pile up old lines.
        LabelHeatDistributionSummary.Text = aStr
    End Sub
    ''' <summary>
    ''' One handler serves all three radio buttons. It runs for the button being unchecked as well
    ''' as the one being checked, so it reads the buttons' Checked state instead of sender. The
    ''' visible panels therefore depend only on which button ends up checked.
    ''' </summary>
    Private Sub optHeaterImproveType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImproveTypeNone.CheckedChanged, optImproveTypeUpgrade.CheckedChanged, optHeaterImproveTypeNew.CheckedChanged
        '   If "None" is selected:
        '      hide the replacement and upgrade panels
        '   If "Upgrade" is selected:
        '      hide the replacement input panel
        '      show the upgrade panel
        '   In both cases set ImproveID equal to -9 (will vary depending on upgrades selected)
        '   Else:
        '      hide upgrade panel
        '      show replacement panel
        If optImproveTypeNone.Checked Then
            PanelHeatingSystemReplacement.Visible = False
            PanelHeatingSystemUpgrade.Visible = False
            ' Guards against an empty binding. With no current heater, only the panel visibility
            ' changes.
            If BindingToHeaters.Current IsNot Nothing Then CType(BindingToHeaters.Current, Heater).ImprovementNew.ImproveID = -9
        ElseIf optImproveTypeUpgrade.Checked Then
            PanelHeatingSystemReplacement.Visible = False
            PanelHeatingSystemUpgrade.Visible = True
            If BindingToHeaters.Current IsNot Nothing Then CType(BindingToHeaters.Current, Heater).ImprovementNew.ImproveID = -9
        Else
            ' The replacement branch leaves ImprovementNew.ImproveID as it was; only the None and
            ' Upgrade choices reset it to -9.
            PanelHeatingSystemReplacement.Visible = True
            PanelHeatingSystemUpgrade.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. Rows.Clear comes first so repeated calls never
    ''' duplicate devices.
    ''' </summary>
    Private Sub UpdateHeaterUpgradeImprovementsGrid()
        '   Display the list of PotentialUpgradeDevices in grid DataGridViewHeaterUpgradeImprovements
        With DataGridViewHeaterUpgradeImprovements
            .Rows.Clear()
            ' The Installed test indexes UpgradeDevices by UpgradeType. The ImproveID lookup finds
            ' the entry by matching UpgradeType. Both must resolve to the same device for a row to
            ' show the right ID.
            For Each UpgradeDevice As Heater.UpgradeInfo In CType(BindingToHeaters.Current, Heater).PossibleHeaterUpradeDevices
                '   Pick the items not installed
                If Not CType(BindingToHeaters.Current, Heater).UpgradeDevices(UpgradeDevice.UpgradeType).Installed Then
                    ' Values go in column order: the device enum (turned into text by
                    ' CellFormatting), whether the ImproveID is set (not 0) in the Evaluate position,
                    ' and the "Edit..." caption for the details button. The Evaluate value is a
                    ' Boolean because Mono's check box cell shows only a Boolean ticked (the Short -1
                    ' of a saved home showed unticked); .NET converts the ImproveID the same way.
                    Dim row() As Object = {UpgradeDevice.UpgradeType, _
                                           CType(BindingToHeaters.Current, Heater).UpgradeDevices.Find(Function(x) x.UpgradeType = UpgradeDevice.UpgradeType).ImprovementInfo.ImproveID <> 0, _
                                           "Edit..."}
                    .Rows.Add(row)
                End If
            Next
        End With
    End Sub


    ''' <summary>
    ''' RowIndex below 0 is the header row, which has no button or device. Only clicks in
    ''' ColumnDetails open the dialog here; a tick in ColumnEvaluate opens it from CellValueChanged.
    ''' </summary>
    Private Sub DataGridViewHeaterUpgradeImprovements_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewHeaterUpgradeImprovements.CellContentClick
        '   Check to see if the user has clicked on the Details button
        If e.RowIndex < 0 Then Exit Sub
        With DataGridViewHeaterUpgradeImprovements
            If .Columns(e.ColumnIndex).Name = "ColumnDetails" Then
                '   Show the current HeaterUpgradeImprovementsDialog
                ' The dialog's new Evaluate state, assigned to the cell, raises CellValueChanged,
                ' which then updates the device's ImproveID.
                ShowHeaterUpgradeImprovementsDialog(.Rows(e.RowIndex))
            ElseIf .Columns(e.ColumnIndex).Name = "ColumnEvaluate" AndAlso .IsCurrentCellInEditMode AndAlso CBool(.CurrentCell.EditedFormattedValue) <> CBool(.CurrentCell.Value) Then
                ' Mono raises no CurrentCellDirtyStateChanged, so a tick is shown but not yet stored
                ' here; EndEdit stores it as leaving the cell would, and CellValueChanged opens the
                ' dialog once. On .NET the tick is already stored and this branch is not taken.
                .EndEdit()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps each device's ImproveID in step with its Evaluate checkbox. Checked stores -1 until
    ''' the dialog supplies a real ID; unchecked stores 0.
    ''' </summary>
    Private Sub DataGridViewHeaterUpgradeImprovements_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewHeaterUpgradeImprovements.CellValueChanged
        '   Set the Evaluate checkbox
        '   Set, or Clear, the ImproveID for the associated Improvement
        '   When an Evaluate checkbox is checked, display the HeaterUpgradeImprovements dialog.
        If e.RowIndex < 0 Then Exit Sub
        With DataGridViewHeaterUpgradeImprovements
            If .Columns(e.ColumnIndex).Name = "ColumnEvaluate" Then
                'Use the updated value of the "Evaluate" checkbox to open the ImprovementsInput dialog.
                Dim aRow As DataGridViewRow = .Rows(e.RowIndex)
                ' Because CurrentCellDirtyStateChanged commits at once, this runs as soon as the
                ' box is clicked, not when focus leaves the cell.
                If aRow.Cells("ColumnEvaluate").Value = True Then
                    '   Set the ImproveID to "Evaluate" (to be replaced with proper ID when Inputs dialog is closed)
                    CType(BindingToHeaters.Current, Heater).UpgradeDevices.Find(Function(x) x.UpgradeType = aRow.Cells("ColumnUpgradeDevice").Value).ImprovementInfo.ImproveID = -1
                    ' The dialog opens only while the current cell is in edit mode, which is what
                    ' happens when the user ticks the box. Value changes made in code, such as the
                    ' one in CellContentClick, only set the -1 marker.
                    If DataGridViewHeaterUpgradeImprovements.IsCurrentCellInEditMode Then ShowHeaterUpgradeImprovementsDialog(aRow)
                Else
                    ' Unticking sets ImproveID to 0, so the device is no longer marked for
                    ' evaluation.
                    CType(BindingToHeaters.Current, Heater).UpgradeDevices.Find(Function(x) x.UpgradeType = aRow.Cells("ColumnUpgradeDevice").Value).ImprovementInfo.ImproveID = 0
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' A checkbox cell would otherwise hold its new value uncommitted until the user leaves the
    ''' cell. Committing on the dirty flag makes CellValueChanged fire right after the click.
    ''' </summary>
    Private Sub DataGridViewHeaterUpgradeImprovements_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewHeaterUpgradeImprovements.CurrentCellDirtyStateChanged
        '   Force the updated value to commit without losing focus
        With DataGridViewHeaterUpgradeImprovements
            If .IsCurrentCellDirty Then
                .CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End With
    End Sub

#Region "Format CellValues"
    ''' <summary>
    ''' Shows the Description attribute of a HtrUpgradeDevice.Upgrade value instead of the enum
    ''' name. When the description is empty, FormattingApplied stays False and the default text is
    ''' used.
    ''' </summary>
    Private Sub DataGridViewHeaterUpgradeImprovements_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridViewHeaterUpgradeImprovements.CellFormatting
        If TypeOf e.Value Is HtrUpgradeDevice.Upgrade Then
            Dim aDescription As String = UI_Helpers.GetEnumDescriptionAttribute(e.Value.GetType, e.Value.ToString)
            If aDescription <> "" Then
                e.Value = aDescription
                e.FormattingApplied = True
            End If
        End If
    End Sub
#End Region
#Region "HeaterUpgradeImprovementsDialog"
    ''' <summary>
    ''' Returns the Evaluate state the grid should show. After OK it is True exactly when the
    ''' dialog's ImproveID is not 0. After Cancel the state passed in is returned unchanged.
    ''' </summary>
    Private Function ShowHeaterUpgradeImprovementsDialog(ByVal theUpgradeType As AkWarmCalc.HtrUpgradeDevice.Upgrade, ByVal EvaluateSelected As Boolean) As Boolean
        '   Initialize the ImprovementInputsDialog
        Dim aDialog As ImprovementInputsDialog = Nothing
        aDialog = New ImprovementInputsDialog
        ' Binds the UI_YesNo enum as the list source of the dialog's inputs control.
        UI_Helpers.ListControl_SetEnumDatasource(aDialog.ImprovementInputsControl1, GetType(UI_Helpers.UI_YesNo), "", Nothing, True)

        Dim aImprovementInputs As ImprovementInputs = CType(BindingToHeaters.Current, Heater).UpgradeDevices.Find(Function(x) x.UpgradeType = theUpgradeType).ImprovementInfo
        ' CShort(True) is -1 and CShort(False) is 0. The device therefore enters the dialog with
        ' the same -1 "Evaluate" marker or 0 that CellValueChanged uses.
        aImprovementInputs.ImproveID = CShort(EvaluateSelected)
        aDialog.ImprovementInputsControl1.ImprovementInputs = aImprovementInputs
        aDialog.ImprovementInputsControl1.IDLabel() = "Evaluate installing a " & theUpgradeType.ToString & "?"
        aDialog.ImprovementInputsControl1.BoilerplateCategory = "htgupgrade"

        If aDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' On OK the device's ImprovementInfo is replaced with the object the dialog control
            ' holds. That happens before the return value is read from it.
            CType(BindingToHeaters.Current, Heater).UpgradeDevices.Find(Function(x) x.UpgradeType = theUpgradeType).ImprovementInfo = aDialog.ImprovementInputsControl1.ImprovementInputs
            EvaluateSelected = CType(aDialog.ImprovementInputsControl1.ImprovementInputs, ImprovementInputs).ImproveID <> 0
        End If
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        aDialog.Dispose()
        Return EvaluateSelected

    End Function

    ''' <summary>
    ''' Shows the dialog for a row of the upgrade grid and gives the row's Evaluate cell the state
    ''' it returns. Only a changed state is assigned: .NET raises CellValueChanged only when the
    ''' value changes (Equals), Mono on every assignment, which reopened the dialog after each OK
    ''' and Cancel.
    ''' </summary>
    Private Sub ShowHeaterUpgradeImprovementsDialog(ByVal theRow As DataGridViewRow)
        Dim Evaluate As Boolean = ShowHeaterUpgradeImprovementsDialog(CType(theRow.Cells("ColumnUpgradeDevice").Value, HtrUpgradeDevice.Upgrade), CBool(theRow.Cells("ColumnEvaluate").Value))
        If Not Evaluate.Equals(theRow.Cells("ColumnEvaluate").Value) Then theRow.Cells("ColumnEvaluate").Value = Evaluate
    End Sub

#End Region
    ''' <summary>
    ''' Handles three cases. No selection clears the fuel and hides the panel. A value of -9 passes
    ''' the fuel through but skips write-back and the list rebuild. Any other fuel writes back,
    ''' rebuilds the replacement list and checks the existing equipment.
    ''' </summary>
    Private Sub ComboBoxDHWFuelType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDHWFuelType.SelectedIndexChanged
        With ComboBoxDHWFuelType
            If .SelectedIndex < 0 Then
                '   If HVAC gets deleted after HVAC is seleted, the index should go back to -1
                HeaterSelectionControlDHW.FuelType = AkWarmCalc.HomeInputs.FuelType.None
                pnlDHWinfo.Visible = False
                Exit Sub
            ElseIf ComboBoxDHWFuelType.SelectedItem.Value = -9S Then
                HeaterSelectionControlDHW.FuelType = CType(.SelectedItem.Value, AkWarmCalc.HomeInputs.FuelType)
                pnlDHWinfo.Visible = False
                Exit Sub
            End If

            ' The fuel is written to the bound data before dependent lists are rebuilt, so they
            ' are based on the newly chosen fuel.
            If .DataBindings.Count > 0 Then .DataBindings(0).WriteValue()

            HeaterSelectionControlDHW.FuelType = CType(.SelectedItem.Value, AkWarmCalc.HomeInputs.FuelType)


            ' The replacement list keeps active DHWReplacement entries whose EquipTypeID equals
            ' the selected fuel's category. Entries are sorted by Order, with a "None" entry
            ' included.
            UI_Helpers.ListControl_SetListDatasource(ImprovementInputsControlDHW, _
                 UI_Helpers.GetEnergyLibraryEntitiesList("DHWReplacement", "Active = True And EquipTypeID = " & CInt(AkWarmCalc.EnergyUtil.FuelData(CType(.SelectedItem.Value, AkWarmCalc.HomeInputs.FuelType)).Category), "Order"), _
                Nothing, "ValueShort", "None")
            With ImprovementInputsControlDHW
                ' After the data source changes, ReadValue reapplies the bound replacement value
                ' to the control.
                If .DataBindings.Count > 0 Then .DataBindings(0).ReadValue()
            End With

            pnlDHWinfo.Visible = True

            With HeaterSelectionControlDHW
                Try
                    ' Only non-negative values are looked up in the energy library. If the
                    ' existing equipment's EquipTypeId differs from the fuel's category, the value
                    ' is reset and written back. Any exception during the lookup leaves the value
                    ' as it was.
                    If .Value >= 0 Then
                        '   If the existing DHW Equipment Category does not equal the fuel category of the selected fuel, then
                        '   set the existing DHW value to "None".
                        If EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of DHWEquipment)(.Value).EquipTypeId = AkWarmCalc.EnergyUtil.FuelData(CType(ComboBoxDHWFuelType.SelectedItem.Value, HomeInputs.FuelType)).Category = False Then
                            .Value = HomeInputs.FuelType.None
                            .DataBindings(0).WriteValue()
                        End If
                    End If
                Catch ex As Exception

                End Try
            End With
        End With
    End Sub
#Region "GAMA Home Page"
    ''' <summary>
    ''' Opens the equipment directory page in the default browser through the shell. A
    ''' Win32Exception from the launch is shown in a message box; other exception types are not
    ''' caught here.
    ''' </summary>
    Private Sub LinkLabelGAMA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelGAMA.LinkClicked
        Dim targetURL As String

        '   GAMA link
        targetURL = "http://www.ahridirectory.org/ahridirectory/pages/home.aspx"
        Try
            OpenAddress(targetURL)
        Catch Win32ex As System.ComponentModel.Win32Exception When Win32ex.ErrorCode = -2147467259
            MessageBox.Show(Win32ex.Message)
        Catch ex As System.ComponentModel.Win32Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LinkLabelAHRI_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAHRI.LinkClicked
        ' Forwards to the other link's handler, so both link labels open the same page with the
        ' same error handling.
        LinkLabelGAMA_LinkClicked(sender, e)
    End Sub
#End Region
    Private Sub CheckBoxCoolingSystemIsPresent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCoolingSystemIsPresent.CheckedChanged
        ' The cooling details panel is visible exactly while the cooling-present box is checked.
        PanelCoolingSystemDetails.Visible = CheckBoxCoolingSystemIsPresent.Checked
    End Sub
    ''' <summary>
    ''' The reduced-leakage checkbox is shown only for Forced_Air (ducts). The conditioned-space
    ''' checkbox is hidden only for Direct_to_Space (no ducts). Any other type shows the conditioned-space box and hides the
    ''' leakage box.
    ''' </summary>
    Private Sub ComboBoxCoolingSystemDistributionType_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCoolingSystemDistributionType.SelectedValueChanged
        '   If the distribution system is ducts, then display the IECC leakage spec.
        If ComboBoxCoolingSystemDistributionType.SelectedValue = HtrDistribution.DistributionType.Forced_Air Then
            CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Visible = True
        Else
            CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Visible = False
        End If

        '   If the distribution system is "No Ducts," then hide the "distribution in conditioned space" checkbox;
        '   otherwise, show the checkbox.
        If ComboBoxCoolingSystemDistributionType.SelectedValue = HtrDistribution.DistributionType.Direct_to_Space Then
            CheckBoxCoolingSystemDistributionInConditionedSpace.Visible = False
        Else
            CheckBoxCoolingSystemDistributionInConditionedSpace.Visible = True
        End If
    End Sub

#End Region
End Class
