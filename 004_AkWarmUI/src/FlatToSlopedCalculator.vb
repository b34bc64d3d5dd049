Friend Class FlatToSlopedCalculator

	''' <summary>
	''' Holds the last multiplier computed from a valid pitch; it starts at 1.0 and stays unchanged
	''' when the inputs become invalid.
	''' </summary>
	Private mSlopeMultiplier As Double = 1.0



    Public ReadOnly Property SlopeMultiplier() As Double
        Get
            Return mSlopeMultiplier
        End Get
    End Property

	Private Sub CalcSlopeArea()
        Dim horiz As Single = NumericUpDownHorizontal.Value
        Dim vert As Single = NumericUpDownVertical.Value
		
		' A zero run would divide by zero, so the result is blanked and OK is disabled until the
		' run is positive.
		If horiz > 0 And vert >= 0 Then
            ' Ratio of sloped length to run; for example, 6 rise in 12 run gives sqrt(36+144)/12 =
            ' 1.118.
            mSlopeMultiplier = Math.Sqrt(horiz * horiz + vert * vert) / horiz
			Me.lblSlopeConvert.Text = "Conversion Multiplier: " & Format(mSlopeMultiplier, "0.000")
			Me.cmdOK.Enabled = True
		Else
			Me.lblSlopeConvert.Text = "Conversion Multiplier: "
			Me.cmdOK.Enabled = False
		End If
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub cmdCancel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Enter

	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK 'triggers OK routine in calling form

        Me.Close() 'own form is doing all data processing
	End Sub

	Private Sub cmdPaste_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Enter

	End Sub

	Private Sub frmSlopeArea_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Runs once on load so the designer defaults of 12 over 12 show 1.414 before any edit.
		CalcSlopeArea()
	End Sub

	Private Sub txtHoriz_GotFocus()
	End Sub

	Private Sub txtVert_GotFocus()
	End Sub

    Private Sub NumericUpDown_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles NumericUpDownVertical.Enter, NumericUpDownHorizontal.Enter
        ' Highlights the whole entry so typing replaces the value; select and text are late-bound
        ' calls on Object.
        sender.select(0, sender.text.length)
    End Sub

    Private Sub NumericUpDownHorizontal_ValueChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles _
        NumericUpDownVertical.ValueChanged, NumericUpDownHorizontal.ValueChanged
        ' Both spinners share this handler, so an edit to either recomputes the multiplier and
        ' re-enables or disables OK.
        CalcSlopeArea()
    End Sub

End Class
