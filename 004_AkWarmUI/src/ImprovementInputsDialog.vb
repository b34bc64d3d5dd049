''' <summary>
''' OK/Cancel dialog around one ImprovementInputsControl (Home's heater upgrade devices). The caller
''' sets ImprovementInputsControl1's list and inputs before ShowDialog and, after OK, takes the
''' inputs the control holds. Load hands the control a copy of the caller's inputs, so Cancel
''' leaves the caller's object as it was.
''' </summary>
Public Class ImprovementInputsDialog

    Private Sub ImprovementInputsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.ImprovementInputsControl1
            If .ImprovementInputs IsNot Nothing Then .ImprovementInputs = CType(.ImprovementInputs, AkWarmCalc.ImprovementInputs).Clone
        End With
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Validating the children first writes a cost adjustment still being typed.
        Me.ValidateChildren()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
