#Region "Imports"

Imports AkWarmCalc
Imports AkWarmCalc.EnergyUtil
Imports AkWarmCalc.ShellComponent
Imports AkWarmEnergyLibrary.EnergyLibrary
Imports AkWarmEnergyLibraryEntities

#End Region

''' <summary>
''' On OK, SelectedCeiling is filled in place from the checked option; Cancel leaves it exactly as
''' constructed.
''' </summary>
Friend Class CathedralCeilingWizard
    Inherits System.Windows.Forms.Form

    'Initialize the local shell object to be returned to the main form:
    Public SelectedCeiling As New Sh_CeilingCathedral

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Cancel and return to the main menu screen (explicitly).
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub cmdCancel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Enter
    End Sub

    ''' <summary>
    ''' All eight options sit in one group box, so exactly one is checked, and the designer checks
    ''' Vented 2x10 first, so one InsulID branch below always runs.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        With SelectedCeiling
            .FrameType = FramingType.Standard
            .InsulQuality = InsulationQuality.OK

            'Frame spacing
            If optCeiling_MobileHome_A.Checked Or optCeiling_MobileHome_C.Checked Then
                ' Only mobile home options a and c use 16-inch spacing; option b, like every
                ' vented and unvented choice, falls to 24.
                .FrameSpacing = 16
            Else
                .FrameSpacing = 24
            End If

            'Insulating Sheathing
            If optCeiling_MobileHome_C.Checked = True Then
                ' Sheathing thickness is fixed at 2 here rather than read from the library, unlike
                ' the batt layers below.
                With .InsulSheathing
                    .InsulID = 18
                    .Thickness = 2
                End With
            Else
                With .InsulSheathing
                    ' Every option except mobile home c gets this same ID with zero thickness.
                    .InsulID = -9
                    .Thickness = 0
                End With
            End If

            'Inside Insulation
            With .InsideInsul
                ' Both R-19 options share one insulation ID, and both R-38 options share another,
                ' so they differ only in the wording of their labels.
                If (optCeiling_Vented_2x10_R19_24OC.Checked Or optCeiling_Unvented_2x16_R19_24OC.Checked) Then
                    .InsulID = 5
                ElseIf optCeiling_Vented_2x12_R30_24OC.Checked Then
                    .InsulID = 9
                ElseIf (optCeiling_Vented_2x14_R38_24OC.Checked Or optCeiling_Unvented_2x12_R38_24OC.Checked) Then
                    .InsulID = 10
                ElseIf (optCeiling_MobileHome_A.Checked Or optCeiling_MobileHome_B.Checked Or optCeiling_MobileHome_C.Checked) Then
                    .InsulID = 1
                End If
                ' The thickness lookup must come after the ID branch, because it reads the library
                ' entry for whatever ID was just chosen.
                .Thickness = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of Insulation)(.InsulID).BattThickness
            End With
            'Outside Insulation
            With .OutsideInsul
                ' Only mobile home option b adds an outside batt layer; all other options leave it
                ' at zero thickness.
                If optCeiling_MobileHome_B.Checked Then
                    .InsulID = 49
                    .Thickness = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of Insulation)(.InsulID).BattThickness '1.25
                Else

                    .InsulID = -9
                    .Thickness = 0
                End If
            End With
        End With

        ' The OK result tells the caller that SelectedCeiling now holds a full set of layers.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()


    End Sub

    Private Sub cmdOK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles cmdOK.Enter
    End Sub

    Private Sub optCeilingType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub optCeilingType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

End Class
