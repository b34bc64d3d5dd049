Imports AkWarmCalc
Imports BoilerplateLib
Imports AkWarmEnergyLibraryEntities

''' <summary>
''' Completes the designer-built panel. Each time the shell component data source changes, it binds
''' the controls. It keeps the sign of the grade distance in the three Top of Wall radio buttons
''' rather than in the text box. It also shows or hides the construction group boxes to suit the
''' selected wall type.
''' </summary>
Public Class ShellBelowGradeWallControl

    ''' <summary>
    ''' Each child of FlowLayoutPanel1 is re-anchored to the left and stretched to the client width
    ''' minus its own left and right margins. For example, a client width of 500 with margins of 3
    ''' and 3 gives a width of 494. This keeps the stacked group boxes full width as the panel
    ''' resizes.
    ''' </summary>
    Private Sub ShellBelowGradeWallControl_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Dim ctrl As Windows.Forms.Control
        With FlowLayoutPanel1
            For Each ctrl In .Controls
                ctrl.Anchor = Windows.Forms.AnchorStyles.Left
                ctrl.Width = Me.ClientSize.Width - ctrl.Margin.Left - ctrl.Margin.Right
            Next
        End With
        ' Reflows the panel now that its children have new widths.
        FlowLayoutPanel1.PerformLayout()
    End Sub

    Private Sub ShellBelowGradeWallControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The area calculator dialog is turned off, which matches the size expression asking for a
        ' wall length rather than an area.
        AreaCalculatorDialogEnabled = False
    End Sub

    Private Sub ShellBelowGradeWallControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        SetControlProperties(TextBoxAverageHeight, "Average height of the wall (feet).", "WallHeight", "", "", "html\average_height_of_wall.htm")

        SetControlProperties(NumericTextBoxDistToGrade, "Distance above or below grade (feet).", "GradeDistance", "", "", "html\top_of_wall_section.htm")
        ' Both handlers attach to the first binding on the numeric box, so they rely on
        ' SetControlProperties having just created that binding as Item(0).
        AddHandler NumericTextBoxDistToGrade.DataBindings.Item(0).Format, AddressOf NumericTextBoxDistToGrade_BindingFormat
        AddHandler NumericTextBoxDistToGrade.DataBindings.Item(0).Parse, AddressOf NumericTextBoxDistToGrade_BindingParse

        SetControlProperties(ComboBoxWallType, "Select the type of below-grade wall.", "WallType", "Enum", "Sh_BelowWall+BelowWallType", "html\wall_construction_1.htm")

        SetControlProperties(InsulationInputControlInsulSheathing, "Select the type and thickness of sheathing insulation.", "", "", "", "html\rigid_insulation_1.htm")
        ' Each insulation dropdown is filled with its category before its InsulTypeID binding is
        ' added, so the list exists when the bound ID arrives.
        InsulationInputControlInsulSheathing.LoadDropDown(InsulationInputControl.InsulCategories.Sheathing)
        AddDatabinding(InsulationInputControlInsulSheathing, "InsulTypeID", "InsulSheathing.InsulID", True)
        AddDatabinding(InsulationInputControlInsulSheathing, "Thickness", "InsulSheathing.Thickness", False)
        SetControlProperties(CheckBoxIsCrawlWall, "Is this a crawlspace wall?", "IsCrawlWall", "", "", "")
        SetControlProperties(ComboBoxMasonryType, "Select they type of Masonry Wall.", "Masonry", "", "", "")

        ' Lists only active Masonry library entries, sorted by Order and showing ValueShort; the
        ' Framing list below is built the same way.
        UI_Helpers.ListControl_SetListDatasource(ComboBoxMasonryType, UI_Helpers.GetEnergyLibraryEntitiesList("Masonry", "Active = True", "Order"), Nothing, "ValueShort", "")

        SetControlProperties(ComboBoxFrameType, "Select the type of framing.", "FrameSection.FrameType", "", "", "")

        UI_Helpers.ListControl_SetListDatasource(ComboBoxFrameType, UI_Helpers.GetEnergyLibraryEntitiesList("Framing", "Active = True", "Order"), Nothing, "ValueShort", "")

        SetControlProperties(InsulationInputControlFramedWall, "Select the type and thickness of insulationin the framed wall.", "", "", "", "")
        InsulationInputControlFramedWall.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        AddDatabinding(InsulationInputControlFramedWall, "InsulTypeID", "FrameSection.Insulation.InsulID", True)
        AddDatabinding(InsulationInputControlFramedWall, "Thickness", "FrameSection.Insulation.Thickness", False)
        SetControlProperties(RadioGroupBoxStudSpacing, "Spacing of framing members (inches).", "FrameSection.Spacing", "", "", "")

        SetControlProperties(RadioGroupBoxQuality, "Estimate the quality of the insulation.", "InsulQuality", "", "", "")


    End Sub

    ''' <summary>
    ''' Runs when the source value is shown. The sign picks the radio button and the box gets only
    ''' the magnitude. For example, -2.5 checks Below Grade and displays "2.5", while 0 checks On
    ''' Grade.
    ''' </summary>
    Private Sub NumericTextBoxDistToGrade_BindingFormat(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        Select Case cevent.Value
            Case 0
                RadioButtonTopOnGrade.Checked = True
            Case Is > 0
                RadioButtonTopAboveGrade.Checked = True
                PanelDistToGrade.Visible = True
            Case Is < 0
                RadioButtonTopBelowGrade.Checked = True
                PanelDistToGrade.Visible = True
        End Select

        cevent.Value = Math.Abs(cevent.Value).ToString 'remove the algebraic sign so the user can concentrate on the magnitude of the distance.  Radio group handles the sign.

    End Sub

    ''' <summary>
    ''' Runs when the box value is written back. The sign is rebuilt from the radio buttons. For
    ''' example, typing 3 with Below Grade checked stores -3, and On Grade always stores 0 whatever
    ''' was typed.
    ''' </summary>
    Private Sub NumericTextBoxDistToGrade_BindingParse(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        If RadioButtonTopBelowGrade.Checked = True Then
            cevent.Value = CType(-1 * Math.Abs(CType(cevent.Value, Single)), Single)
        ElseIf RadioButtonTopOnGrade.Checked = True Then
            cevent.Value = 0
        Else 'RadioButtonTopAboveGrade.Checked 
            'math is correct as is since distance above grade is entered as positive
        End If
    End Sub


    ''' <summary>
    ''' A zero is replaced with 1 because writing 0 would be shown again as On Grade, which would
    ''' hide the panel. WriteValue passes through the Parse handler, so with Below Grade checked the
    ''' stored value becomes -1.
    ''' </summary>
    Private Sub RadioButtonTopAboveGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTopAboveGrade.Click
        PanelDistToGrade.Visible = True 'numeric text box is hidden when RadioButtonTopOngrade is checked; no need for the label
        If NumericTextBoxDistToGrade.Value = 0 Then 'we don't want zero for this question.
            NumericTextBoxDistToGrade.Value = 1
        End If
        NumericTextBoxDistToGrade.DataBindings.Item(0).WriteValue() 'push the value of the NumericTextBoxDistToGrade control to the data source (shell component).
    End Sub
    Private Sub RadioButtonTopBelowGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTopBelowGrade.Click
        PanelDistToGrade.Visible = True 'numeric text box is hidden when RadioButtonTopOngrade is checked; no need for the label
        If NumericTextBoxDistToGrade.Value = 0 Then 'we don't want zero for this question.
            NumericTextBoxDistToGrade.Value = 1
        End If
        NumericTextBoxDistToGrade.DataBindings.Item(0).WriteValue() 'push the value of the NumericTextBoxDistToGrade control to the data source (shell component).

    End Sub
    ''' <summary>
    ''' This handler uses CheckedChanged, so it also runs when the Format handler checks On Grade
    ''' while loading. It hides the panel and writes 0 back to the source.
    ''' </summary>
    Private Sub RadioButtonTopOnGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTopOnGrade.CheckedChanged
        If RadioButtonTopOnGrade.Checked Then
            PanelDistToGrade.Visible = False 'numeric text box is hidden when RadioButtonTopOngrade is checked; no need for the label
            NumericTextBoxDistToGrade.Value = 0
            NumericTextBoxDistToGrade.DataBindings.Item(0).WriteValue() 'push the value of the NumericTextBoxDistToGrade control to the data source (shell component).
        End If
    End Sub

    ''' <summary>
    ''' With no selection, every construction section is hidden. Otherwise sheathing and quality are
    ''' always shown, and the wall type decides the rest: All_Weather_Wood shows only framing,
    ''' Masonry shows only masonry, Strapped_Masonry shows both, and any other type shows neither.
    ''' </summary>
    Private Sub ComboBoxWallType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxWallType.SelectedValueChanged
        If ComboBoxWallType.SelectedIndex >= 0 Then
            GroupBoxInsulatingSheathing.Visible = True
            RadioGroupBoxQuality.Visible = True
            Select Case CType(ComboBoxWallType.SelectedItem.Value, Sh_BelowWall.BelowWallType)
                Case Sh_BelowWall.BelowWallType.All_Weather_Wood
                    GroupBoxMasonryLayer.Visible = False
                    GroupBoxFramedWall.Visible = True
                Case Sh_BelowWall.BelowWallType.Masonry
                    GroupBoxMasonryLayer.Visible = True
                    GroupBoxFramedWall.Visible = False
                Case Sh_BelowWall.BelowWallType.Strapped_Masonry
                    GroupBoxMasonryLayer.Visible = True
                    GroupBoxFramedWall.Visible = True
                Case Else
                    GroupBoxMasonryLayer.Visible = False
                    GroupBoxFramedWall.Visible = False
            End Select
        Else
            GroupBoxInsulatingSheathing.Visible = False
            RadioGroupBoxQuality.Visible = False
            GroupBoxMasonryLayer.Visible = False
            GroupBoxFramedWall.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The sender is used late-bound. The selected Framing entry's Width becomes the cavity
    ''' thickness of the framed-wall insulation. If the lookup returns Nothing, the previous
    ''' thickness is kept.
    ''' </summary>
    Private Sub ComboBoxFrameType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFrameType.SelectedIndexChanged
        With sender
            If .SelectedIndex > -1 Then

                Dim selectedFraming = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of Framing)(.SelectedValue)
                If selectedFraming IsNot Nothing Then
                    InsulationInputControlFramedWall.CavityThickness = CType(selectedFraming.Width, Single)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' This is hooked to Click, so the warning appears when the user clicks Very Damaged. A value
    ''' set through data binding does not raise it.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        ShowVeryDamagedInsulationWarning()
    End Sub
End Class
