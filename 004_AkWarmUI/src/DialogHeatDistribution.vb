Imports System.ComponentModel
Imports AkWarmCalc.HtrDistribution

Public Class DialogHeatDistribution
    ''' <summary>
    ''' Holds the object being edited in place: the handlers below write each change straight into
    ''' it. It must be assigned through Distribution before the user touches a control, because most
    ''' handlers use it without a Nothing check.
    ''' </summary>
    Dim mDistribution As AkWarmCalc.HtrDistribution

    <Bindable(True), Browsable(False)> _
    Public Property Distribution() As AkWarmCalc.HtrDistribution
        Get
            Return mDistribution
        End Get
        Set(ByVal value As AkWarmCalc.HtrDistribution)
            ' The field is assigned before any control is set, because each assignment below
            ' raises its change handler, which writes back into mDistribution.
            mDistribution = value
            ' Unconditioned is loaded first while semi-conditioned is still 0. For example,
            ' loading 40 then 30 makes the conditioned box 60 and then 30.
            NumericUpDownUnconditionedPct.Value = CDec(value.LocationPctUnCondx)
            NumericUpDownSemiConditionedPct.Value = CDec(value.LocationPctSemiCondx)
            CheckBoxUnconditionedInsulation.Checked = value.InsulatedUnCondx
            CheckBoxSemiConditionedInsulation.Checked = value.InsulatedSemiCondx
            ' For piping, the duct inputs are hidden and the object's duct fields are neither
            ' loaded nor changed.
            If value.DistribType = DistributionType.Forced_Air Then
                PanelAdditionalDuctInputs.Visible = True
                NumericTextBoxLeakageTestResults.Value = value.DuctLeakTest
                ' This selection works only because the constructor bound the combo to the
                ' DuctLeakageQuality values.
                ComboBoxDuctConstructionQuality.SelectedValue = value.DuctQuality
                LabelPercent.Text = "% of Ductwork" & vbCrLf & "In This Space"
                CheckBoxMeetsIECCReducedLeakage.Checked = value.MeetsIECCreducedLeakage
            Else
                PanelAdditionalDuctInputs.Visible = False
                LabelPercent.Text = "% of Piping" & vbCrLf & "In This Space"
            End If
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Edits have already been written into mDistribution, so Cancel only reports the result
        ' and does not undo them.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NumericUpDownPct_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownUnconditionedPct.ValueChanged, NumericUpDownSemiConditionedPct.ValueChanged
        ' The conditioned box is always the remainder. If the sum goes over 100, the other
        ' editable box gives up the excess. Example: with 60/30/10, raising unconditioned to 75
        ' sets semi-conditioned to 100-(10+75)=15. That raises this handler again, which leaves
        ' conditioned at 10.
        If NumericUpDownUnconditionedPct.Value + NumericUpDownSemiConditionedPct.Value <= 100 Then
            NumericUpDownConditionedPct.Value = 100 - (NumericUpDownUnconditionedPct.Value + NumericUpDownSemiConditionedPct.Value)
        ElseIf sender Is NumericUpDownUnconditionedPct Then
            NumericUpDownSemiConditionedPct.Value = Math.Max(NumericUpDownSemiConditionedPct.Minimum, 100 - (NumericUpDownConditionedPct.Value + NumericUpDownUnconditionedPct.Value))
        Else
            NumericUpDownUnconditionedPct.Value = Math.Max(NumericUpDownUnconditionedPct.Minimum, 100 - (NumericUpDownConditionedPct.Value + NumericUpDownSemiConditionedPct.Value))
        End If

        ' Each box stores only its own field. A box adjusted above stores its value through the
        ' nested event it raised. The conditioned share is never stored.
        If sender Is NumericUpDownUnconditionedPct Then
            mDistribution.LocationPctUnCondx = CSng(NumericUpDownUnconditionedPct.Value)
        ElseIf sender Is NumericUpDownSemiConditionedPct Then
            mDistribution.LocationPctSemiCondx = CSng(NumericUpDownSemiConditionedPct.Value)
        End If

    End Sub

    Private Sub CheckBoxSemiConditionedInsulation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSemiConditionedInsulation.CheckedChanged
        mDistribution.InsulatedSemiCondx = sender.Checked
    End Sub

    Private Sub CheckBoxUnconditionedInsulation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnconditionedInsulation.CheckedChanged
        mDistribution.InsulatedUnCondx = sender.Checked
    End Sub

    ''' <summary>
    ''' Validated fires only when focus leaves the box, so a typed value reaches the object then,
    ''' not while typing.
    ''' </summary>
    Private Sub NumericTextBoxLeakageTestResults_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericTextBoxLeakageTestResults.Validated
        mDistribution.DuctLeakTest = sender.value
    End Sub

    Private Sub ComboBoxDuctConstructionQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDuctConstructionQuality.SelectedIndexChanged
        With ComboBoxDuctConstructionQuality
            ' The Nothing check is needed because binding the data source in the constructor
            ' raises this event before Distribution is assigned.
            If .SelectedIndex >= 0 And Not mDistribution Is Nothing Then mDistribution.DuctQuality = .SelectedItem.value
        End With
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim typSampleEnum As DuctLeakageQuality
        ' The variable is used only to get the enum's Type; its value plays no part.
        UI_Helpers.ListControl_SetEnumDatasource(ComboBoxDuctConstructionQuality, typSampleEnum.GetType(), "", Nothing, True)

    End Sub

    Private Sub CheckBoxMeetsIECCReducedLeakage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMeetsIECCReducedLeakage.CheckedChanged
        mDistribution.MeetsIECCreducedLeakage = sender.Checked()
    End Sub
End Class
