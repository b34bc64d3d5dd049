Imports AkWarmSysUI2.AWImap
Imports BoilerplateLib
Imports AkWarmSys
Imports DataAttributes


''' <summary>
''' Collects the perimeter details of a floor at or below grade by binding the shell component's
''' fields to the panel's controls whenever a new component is attached. The stored distance below
''' grade decides both which grade radio button is checked and which controls show. A binding Format
''' handler re-applies that choice each time the value reaches the text box. Choosing On Grade
''' writes zero back through the same binding, so a zero distance is what marks the floor as on
''' grade.
''' </summary>
Public Class ShellBelowGradeFloorPerimeter
#Region "private data fields"
#End Region

#Region "event handlers"

    ''' <summary>
    ''' Sets the inherited area calculator to perimeter mode, allowing internal segments and showing
    ''' more than the total.
    ''' </summary>
    Private Sub ShellBelowGradeFloorPerimeter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'For wall and floor groups the add calculate control will be visible
        'This is controled with this property:
        'Area Calculator Properties
        AreaCalculatorDialogEnabled = True
        AreaCalcualtorDialogAllowInternalSegments = True
        AreaCalculatorDialogDisplayOnlyTotalArea = False
        AreaCalculatorDialogAreaType = AreaCalculator2.AreaType.Perimeter
    End Sub

    ''' <summary>
    ''' Runs each time a shell component is attached, so every binding and help entry is set up
    ''' again for the new data.
    ''' </summary>
    Private Sub ShellBelowGradeWallPerimeter_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        'Distance Below Grade. Don't Let it be 0
        SetControlProperties(NumericTextBoxDistBelowGrade, "Enter the distance below grade (in feet)", "DistanceBelow", "", "", "html\floor_location_1.htm")
        ' Item(0) is the binding SetControlProperties just added; its Format event fires whenever
        ' the stored distance is pushed into the text box, which keeps the radio buttons matched
        ' to the data.
        AddHandler CType(Me.NumericTextBoxDistBelowGrade.DataBindings.Item(0), Binding).Format, AddressOf Me.NumericTextBoxDistBelowGrade_BindingFormat
        'Set the radio button group according to the distance below grade
        SetGradeRadioButtons(Val(NumericTextBoxDistBelowGrade.Text) <> 0)

        SetControlProperties(CheckBoxPerimeterInsulation, "Does the perimeter insulation cover the slab edge?", "EdgeInsul", "", "", "html\does_perimeter_insulation_cover_the_slab_edge.htm")

        'Insulation For 0 to 2 Perimeter
        SetControlProperties(InsulationInputControl_0_to_2, "Select the type and thickness of insulation in the 0' to 2' perimeter area", "", "", "", "html\insulation_0_2_feet_perimeter.htm")
        InsulationInputControl_0_to_2.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        AddDatabinding(InsulationInputControl_0_to_2, "InsulTypeID", "Insul_0to2.InsulID", True)
        AddDatabinding(InsulationInputControl_0_to_2, "Thickness", "Insul_0to2.Thickness", False)

        'Insulation For 2 to 4 Perimeter
        'Don't assign the attribute for the insulation: The attribute Path is actually the attribute name. The enteries have the actual Nodenames
        SetControlProperties(InsulationInputControl_2_to_4, "Select the type and thickness of insulation in the 2' to 4' perimeter area", "", "", "", "html\insulation_2_4_feet_perimeter_section.htm")
        InsulationInputControl_2_to_4.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        AddDatabinding(InsulationInputControl_2_to_4, "InsulTypeID", "Insul_2to4.InsulID", True)
        AddDatabinding(InsulationInputControl_2_to_4, "Thickness", "Insul_2to4.Thickness", False)

        'Insulation quality
        SetControlProperties(RadioGroupBoxQuality, "Estimate the insulation quality", "InsulQuality", "", "", "html\insulation_quality_2.htm")
    End Sub

    Private Sub NumericTextBoxDistBelowGrade_BindingFormat(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        ' CBool makes any nonzero distance True, so 2.5 gives Below Grade and 0 gives On Grade.
        SetGradeRadioButtons(CBool(cevent.Value))
    End Sub

    Private Sub RadioButtonOnGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOnGrade.Click
        'Set it to zero and make the necessary controls invisible
        With NumericTextBoxDistBelowGrade
            .Value = 0
            ' WriteValue pushes the zero to the data source at once. The Count check skips this
            ' when no component has been bound yet.
            If .DataBindings.Count > 0 Then CType(.DataBindings.Item(0), Binding).WriteValue()
        End With

        SetVisibleGradeControls("OnGrade")
    End Sub

    Private Sub RadioButtonBelowGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonBelowGrade.Click

        ' The stored distance stays as it is, so after On Grade it shows 0 until the user enters a
        ' depth.
        SetVisibleGradeControls("BelowGrade")
    End Sub

    Private Sub SetGradeRadioButtons(ByVal IsBelowGrade As Boolean)
        If IsBelowGrade Then
            RadioButtonBelowGrade.Checked = True
            SetVisibleGradeControls("BelowGrade")
        Else
            RadioButtonOnGrade.Checked = True
            SetVisibleGradeControls("OnGrade")
        End If
    End Sub

    ''' <summary>
    ''' The distance label and the slab-edge checkbox sit at almost the same spot, so each case
    ''' shows exactly one of them. Any other string shows a message box and leaves visibility
    ''' unchanged.
    ''' </summary>
    Private Sub SetVisibleGradeControls(ByVal GradeSelection As String)
        Select Case GradeSelection
            Case "OnGrade"
                Me.LabelDistBelowGrade.Visible = False
                Me.NumericTextBoxDistBelowGrade.Visible = False

                Me.CheckBoxPerimeterInsulation.Visible = True
            Case "BelowGrade"
                Me.LabelDistBelowGrade.Visible = True
                Me.NumericTextBoxDistBelowGrade.Visible = True

                Me.CheckBoxPerimeterInsulation.Visible = False
            Case Else
                MsgBox("Invalid Grade Selection: " & GradeSelection)
        End Select
    End Sub

    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        ' The warning comes only from a user click, not when the quality value is loaded through
        ' binding.
        ShowVeryDamagedInsulationWarning()
    End Sub


#End Region


End Class
