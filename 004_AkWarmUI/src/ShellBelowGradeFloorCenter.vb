''' <summary>
''' Binds the below-grade floor centre fields to the current shell component and keeps the grade
''' radio buttons in step with the stored depth.
''' </summary>
Public Class ShellBelowGradeFloorCenter

    ''' <summary>
    ''' Sets the area calculator to allow internal segments and show per-segment areas as well as
    ''' the total, using the Center area type.
    ''' </summary>
    Private Sub ShellBelowGradeFloorCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AreaCalculatorDialogEnabled = True
        Me.AreaCalcualtorDialogAllowInternalSegments = True
        Me.AreaCalculatorDialogDisplayOnlyTotalArea = False
        Me.AreaCalculatorDialogAreaType = AreaCalculator2.AreaType.Center

    End Sub

    Private Sub ShellBelowGradeWallCenter_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged

        'dist below grade
        Me.SetControlProperties(Me.NumericTextBoxDistBelowGrade, "Distance below grade (feet)", "DistanceBelow", "", "", "html\floor_location_2.htm")
        ' This runs each time the bound depth is formatted for display, so a reloaded value
        ' re-picks the radio button: 0 gives On Grade, any other number Below Grade.
        AddHandler Me.NumericTextBoxDistBelowGrade.DataBindings.Item(0).Format, AddressOf NumericTextBoxDistBelowGrade_BindingFormat
        ' The text decides the starting choice: Val("2.5") is 2.5, so Below Grade is chosen, while
        ' "0" or empty text gives 0 and On Grade.
        SetGradeRadioButtons(Val(NumericTextBoxDistBelowGrade.Text) <> 0)

        'center insulation
        Me.SetControlProperties(Me.InsulationInputControlCenter, "Select the type and thickness of insulation", "", "", "", "html\center_insulation.htm")
        Me.InsulationInputControlCenter.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        Me.AddDatabinding(Me.InsulationInputControlCenter, "InsulTypeID", "Insul.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlCenter, "Thickness", "Insul.Thickness", False)

        'quality
        Me.SetControlProperties(Me.RadioGroupBoxQuality, "Estimate the insulation quality", "InsulQuality", "", "", "html\insulation_quality_5.htm")

    End Sub

    Private Sub NumericTextBoxDistBelowGrade_BindingFormat(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)

        SetGradeRadioButtons(cevent.Value)

    End Sub

    Private Sub RadioButtonOnGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOnGrade.Click
        With (NumericTextBoxDistBelowGrade)
            ' The depth is zeroed and written to the data source at once, so the stored value
            ' matches On Grade before the panel is hidden.
            .Value = 0
            If .DataBindings.Count > 0 Then .DataBindings(0).WriteValue()
        End With
        PanelDistBelowGrade.Visible = False
    End Sub

    Private Sub RadioButtonBelowGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonBelowGrade.Click
        ' The stored depth is left as it is, so if it stays 0, the next data source change selects
        ' On Grade again.
        PanelDistBelowGrade.Visible = True
    End Sub

    ''' <summary>
    ''' The radio buttons and the depth panel's visibility are always set together here.
    ''' </summary>
    Private Sub SetGradeRadioButtons(ByVal IsBelowGrade As Boolean)

        If IsBelowGrade Then
            RadioButtonBelowGrade.Checked = True
            PanelDistBelowGrade.Visible = True
        Else
            RadioButtonOnGrade.Checked = True
            PanelDistBelowGrade.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The warning shows only when the user clicks this option, not when a stored quality of 2 is
    ''' loaded.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        ShowVeryDamagedInsulationWarning()
    End Sub
End Class
