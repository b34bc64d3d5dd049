Imports AkWarmCalc
Imports AkWarmCalc.EnergyUtil
''' <summary>
''' Turns the user's picks into a wall record. cmdOK_Click writes straight into the public
''' SelectedWall: fixed values first, then siding from the siding radio pair, then framing and
''' insulation from the wall radio trio. It sets DialogResult to OK only when it reaches the end.
''' Callers should read SelectedWall only after an OK result. Cancel closes the dialog without
''' writing anything.
''' </summary>
Friend Class AboveGradeWallWizard
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created along with the form; cmdOK_Click fills it in place rather than building a new
    ''' record.
    ''' </summary>
    Public SelectedWall As New Sh_AboveWall

    ''' <summary>
    ''' Library Framing records of the standard walls (the Garage Wizard uses the same IDs).
    ''' </summary>
    Private Enum FramingType As Short
        Studs2x4 = 3
        Studs2x6 = 4
    End Enum

    ''' <summary>
    ''' Library Insulation records of the standard walls: R-11 and R-19 batts.
    ''' </summary>
    Private Enum InsulationType As Short
        Batt2x4_at_16in_oc = 2
        Batt2x6_at_16in_oc = 5
    End Enum

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Esc also lands here, because the form's CancelButton is cmdCancel.
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

    Private Sub cmdCancel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Enter
    End Sub

	''' <summary>
	''' Enter also lands here, through the form's AcceptButton. Fields are written one by one with
	''' no rollback.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		With SelectedWall
			.HasHeaderInsul = False
			.WallType = Sh_AboveWall.AboveWallType.Single_Stud
			With .InsulSheathing
                .InsulID = -9
				.Thickness = 0
			End With
			.InsulQuality = EnergyUtil.InsulationQuality.OK

			'Siding type
			If optSidingSheathing.Checked Then
				.SidingConfig = Sh_AboveWall.SidingConfiguration.Siding_and_Sheathing
			Else
				.SidingConfig = Sh_AboveWall.SidingConfiguration.Just_Siding
			End If

			'Wall type (frame, studs and insulation)
			With .MainWall
				If optWallType_2x4_16in_R11.Checked Then
                    .FrameType = FramingType.Studs2x4
					.Spacing = 16
					.Insulation.InsulID = InsulationType.Batt2x4_at_16in_oc
                    .Insulation.Thickness = EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(.Insulation.InsulID).BattThickness
				ElseIf optWallType_2x6_16in_R19.Checked Then
                    .FrameType = FramingType.Studs2x6
					.Spacing = 16
					.Insulation.InsulID = InsulationType.Batt2x6_at_16in_oc
                    .Insulation.Thickness = EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(.Insulation.InsulID).BattThickness
				ElseIf optWallType_2x6_24in_R19.Checked Then
                    .FrameType = FramingType.Studs2x6
					.Spacing = 24
					.Insulation.InsulID = InsulationType.Batt2x6_at_16in_oc
                    .Insulation.Thickness = EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(.Insulation.InsulID).BattThickness
				Else
					' Reached only when no wall radio is checked. The header, sheathing, quality
					' and siding fields above are already written, but DialogResult is not set, so
					' the dialog stays open.
					MsgBox("No Wall type was selected")
					Exit Sub
				End If
				' Runs after every successful branch, so it replaces the library BattThickness
				' with the value of .FrameWidth.
				.Insulation.Thickness = .FrameWidth
			End With
		End With

		'Return dialog result
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub cmdOK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Enter
	End Sub

	Private Sub optSiding_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Private Sub optSiding_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Private Sub optWallType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Private Sub optWallType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
End Class
