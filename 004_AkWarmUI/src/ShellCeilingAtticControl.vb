''' <summary>
''' Handles the attic ceiling panel. On load it configures the inherited area calculator dialog, and
''' on every shell component data source change it attaches help text, model property names and
''' bindings to the framing, sheathing, insulation layer and quality inputs. Clicking Very Damaged
''' shows a warning. The flat-to-sloped button takes a multiplier from a dialog and rewrites the
''' gross-area expression with it.
''' </summary>
Public Class ShellCeilingAtticControl

    Private Sub ShellCeilingAtticControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AreaCalculatorDialogEnabled = True
        AreaCalcualtorDialogAllowInternalSegments = False
        AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub

    Private Sub ShellCeilingAtticControl_ShellComponentDataSourceChanged() Handles MyBase.ShellComponentDataSourceChanged
        MyBase.SetControlProperties(Me.RadioGroupBoxFramingType, "Framing Type: Standard or Raised Heel (Advanced) framing", "FrameType", _
                                    "", "", "html\framing_type_2.htm")

        MyBase.SetControlProperties(Me.RadioGroupBoxFramingSpacing, "Spacing of framing members (inches)", "FrameSpacing", _
                                    "", "", "html\framing_spacing_2.htm")

        MyBase.SetControlProperties(Me.InsulationInputControlSheathing, "Select the type and thickness of sheathing insulation", _
                                    "", "", "", "html\rigid_sheathing_3.htm")
        ' The drop-down is filled before its bindings are added, the same order used for the top
        ' and bottom layers below.
        Me.InsulationInputControlSheathing.LoadDropDown(InsulationInputControl.InsulCategories.Sheathing)
        ' The insulation ID bindings pass True and the thickness bindings pass False, a pattern
        ' kept for all three layers.
        MyBase.AddDatabinding(Me.InsulationInputControlSheathing, "InsulTypeID", "InsulSheathing.InsulID", True)
        MyBase.AddDatabinding(Me.InsulationInputControlSheathing, "Thickness", "InsulSheathing.Thickness", False)

        MyBase.SetControlProperties(Me.InsulationInputControlTop, "Select the type and thickness of the top insulation layer.", _
                                    "", "", "", "html\top_insulation_layer_3.htm")
        ' The top and bottom layers offer any insulation category, while sheathing is limited to
        ' sheathing types.
        Me.InsulationInputControlTop.LoadDropDown(InsulationInputControl.InsulCategories.Any)
        MyBase.AddDatabinding(Me.InsulationInputControlTop, "InsulTypeID", "OutsideInsul.InsulID", True)
        MyBase.AddDatabinding(Me.InsulationInputControlTop, "Thickness", "OutsideInsul.Thickness", False)

        MyBase.SetControlProperties(Me.InsulationInputControlBottom, "Select the type and thickness of the bottom insulation layer.", _
                                    "", "", "", "html\bottom_insulation_layer_2.htm")
        Me.InsulationInputControlBottom.LoadDropDown(InsulationInputControl.InsulCategories.Any)
        MyBase.AddDatabinding(Me.InsulationInputControlBottom, "InsulTypeID", "InsideInsul.InsulID", True)
        MyBase.AddDatabinding(Me.InsulationInputControlBottom, "Thickness", "InsideInsul.Thickness", False)

        ' Quality gets an empty prompt; its three buttons carry the designer Tags 0, 1 and 2.
        MyBase.SetControlProperties(Me.RadioGroupBoxQuality, "", "InsulQuality", "", "", "html\insulation_quality_4.htm")
    End Sub

    ''' <summary>
    ''' Click fires on a user click, so the warning appears when the user picks this option,
    ''' including when it is already checked.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        ShowVeryDamagedInsulationWarning()
    End Sub

    Private Sub ButtonConvertFlatToSloped_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConvertFlatToSloped.Click
        ' An empty expression has nothing to multiply, so the dialog is not opened.
        If Me.ArithExpressionControlSize.ArithExpression.Expression = "" Then
            MsgBox("Please enter a value for the Gross Area before using this wizard.")
            Exit Sub
        End If

        Dim ctl As New FlatToSlopedCalculator
        If ctl.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim expr As AkWarmCalc.ArithExpression = CType(Me.ArithExpressionControlSize.ArithExpression, AkWarmCalc.ArithExpression)
            With expr
                .Expression = .GetMultipliedExpressionText(ctl.SlopeMultiplier)
                ' The changed expression object is assigned back to the control so the control
                ' holds the new value.
                Me.ArithExpressionControlSize.ArithExpression = expr
                ' A "~" left after trimming the ends means more than one line: "10*12~8*6" still
                ' holds one and triggers the note, while a single-line "10*12" does not.
                If .Expression.Trim("~"c).Count(Function(x) x = "~") > 0 Then
                    MsgBox("Please Note: The multiplier was applied to every line in the expression box.")
                End If
            End With
        End If
        ctl.Dispose()
    End Sub
End Class
