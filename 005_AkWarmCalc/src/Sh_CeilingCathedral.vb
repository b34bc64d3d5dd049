Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibrary.EnergyUtil
''' <summary>
''' Cathedral-ceiling variant of the attic ceiling, keeping its insulation layers and checks. The R
''' calculation uses only two parallel sections, framing and insulated bays, with no attic share and
''' no fixed 1.45 added.
''' </summary>
<Serializable()> _
Public Class Sh_CeilingCathedral
    Inherits Sh_CeilingAttic

#Region " Properties "
    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Cathedral_Ceiling
        End Get
        Set(ByVal Value As ShellComponent.ShellCompType)
            ' need to allow Set to override abstract property
        End Set
    End Property
#End Region

#Region " Methods "
#Region " R-values "
    Protected Overrides Sub UpdateRvalues()
        Dim fins As Section, fallins As Section
        Dim FramDepth, inssht, insthk, fincav, bothR, nochav As Single
        Dim finfram As Single
        fallins = New Section()
        fins = New Section()
        If FrameType = ShellComponent.FramingType.Standard Then
            ' The framing width is 1.5 for standard framing and 0.4 otherwise. The rest of the
            ' ceiling becomes the insulated bays.
            finfram = 1.5
        Else
            finfram = 0.4
        End If
        fins.CalcFraction(0.535, 0.5, 0.535, FrameSpacing, finfram)
        fallins.Fraction = 1.0F - fins.Fraction

        inssht = StillAirFilmR(FlowDir.Up) + 0.5625F + InsulSheathing.Rvalue
        insthk = InsideInsul.Thickness + OutsideInsul.Thickness

        ' Framing depth is at least 7.25, or the insulation thickness plus 1.5 when that is
        ' deeper: 6 of insulation gives 7.5, and 4 gives 7.25.
        If insthk + 1.5F > 7.25F Then
            FramDepth = insthk + 1.5F
        Else
            FramDepth = 7.25F
        End If
        nochav = MovingAirFilmR(15) + _
                 0.44F + 0.15F + 0.625F
        fins.RValue = inssht + FramDepth * 1.25F + _
                      nochav
        bothR = InsideInsul.Rvalue + OutsideInsul.Rvalue
        If bothR > 0 Then
            ' The air space left above the insulation is combined in parallel with leastR, so gapR
            ' never exceeds the smaller of the two.
            fincav = AirGapR(FramDepth - insthk, FlowDir.Up) + nochav
            Dim leastR As Single = StillAirFilmR(FlowDir.Up) + 14.814815F
            Dim gapR As Single = 1.0F / (1.0F / fincav + 1.0F / leastR)
            fallins.RValue = inssht + bothR + gapR
        Else
            fallins.RValue = inssht + nochav
        End If

        ' overall effective R-value for the ceiling is weighted average of the uninsulated
        ' and insulated parts.
        Dim lst As New SectionList()
        lst.Add(fallins)
        lst.Add(fins)

        mComp1R = InsulQualityMult(InsulQuality) * (lst.Rvalue)
        mTotalR = mComp1R

    End Sub

#End Region
#End Region

End Class
