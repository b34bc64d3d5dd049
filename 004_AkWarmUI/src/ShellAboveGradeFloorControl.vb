''' <summary>
''' Input panel for a floor section over open or unheated space, built on the shared shell component
''' base class.
''' </summary>
Public Class ShellAboveGradeFloorControl

    Private Sub ShellAboveGradeFloorControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the area calculator to be used to calculate the area of the component.
        Me.AreaCalculatorDialogEnabled = True
        ' Only the total area is shown and internal segments are not allowed, since this component
        ' is entered as one area.
        Me.AreaCalcualtorDialogAllowInternalSegments = False
        Me.AreaCalculatorDialogDisplayOnlyTotalArea = True

    End Sub

    ''' <summary>
    ''' Runs each time the base class reports a new shell component data source, so every control
    ''' here is set up against the current component.
    ''' </summary>
    Private Sub ShellAboveGradeFloorControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        ' This sub formats any additional controls added to the base class.
        Me.SetControlProperties(ComboBoxExposure, "Select the type of exposure for the floor.", "Exposure", "Enum", "Sh_AboveFloor+FloorExposure", "html\exposure.htm")
        Me.SetControlProperties(RadioGroupBoxFramingType, "Select the type of framing.", "FrameType", "", "", "html\framing_type_1.htm")

        Me.SetControlProperties(InsulationInputControlSheathing, "Select the type and thickness of insulated sheathing.", "", "", "", _
                                "html\rigid_insulation_2.htm")
        ' The type list is filled before the InsulTypeID binding is added, so the list already
        ' exists when the bound InsulID is first applied.
        Me.InsulationInputControlSheathing.LoadDropDown(InsulationInputControl.InsulCategories.Sheathing)
        Me.AddDatabinding(Me.InsulationInputControlSheathing, "InsulTypeID", "InsulSheathing.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlSheathing, "Thickness", "InsulSheathing.Thickness", False)

        Me.SetControlProperties(InsulationInputControlTop, "Select the type and thickness of insulation in the top layer.", "", "", "", _
                                "html\top_insulation_layer_2.htm")
        Me.InsulationInputControlTop.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        ' The top layer writes to InsideInsul and the bottom layer to OutsideInsul, so swapping
        ' these paths would swap the layers in the data.
        Me.AddDatabinding(Me.InsulationInputControlTop, "InsulTypeID", "InsideInsul.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlTop, "Thickness", "InsideInsul.Thickness", False)

        Me.SetControlProperties(InsulationInputControlBottom, "Select the type and thickness of insulation in the bottom layer.", "", "", "", _
                                "html\bottom_insulation_layer_3.htm")
        Me.InsulationInputControlBottom.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        Me.AddDatabinding(Me.InsulationInputControlBottom, "InsulTypeID", "OutsideInsul.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlBottom, "Thickness", "OutsideInsul.Thickness", False)

        ' The button Tags are 0 for OK, 1 for Damaged and 2 for Very Damaged.
        Me.SetControlProperties(RadioGroupBoxQuality, "Estimate the insulation quality.", "InsulQuality", "", "", _
                                "html\insulation_quality_3.htm")

    End Sub

    ''' <summary>
    ''' Handling Click rather than CheckedChanged means the warning shows only when the user clicks,
    ''' not when a bound value checks the button, and it shows again on each repeat click.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        Me.ShowVeryDamagedInsulationWarning()
    End Sub


End Class
