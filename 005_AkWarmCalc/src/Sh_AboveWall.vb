Imports AkWarmEnergyLibrary.EnergyConstants
Imports dataAttributes

<Serializable()> _
Public Class Sh_AboveWall
    Inherits ShellComponent

    ''' <summary>
    ''' Missing carries -99, the same value the InvalidValue attribute on WallType names. Neither
    ''' ValidateDataAW nor UpdateRvalues has a Case for it, so a wall left at Missing gets no field
    ''' checks and no construction-specific R calculation.
    ''' </summary>
    Public Enum AboveWallType
        <EnumDescription("[Missing]")> Missing = -99
        <EnumDescription("Single Stud")> Single_Stud = 0
        <EnumDescription("Strapped Stud")> Strapped_Stud = 1
        <EnumDescription("Double Wall")> Double_Wall = 2
        <EnumDescription("Standoff")> Standoff = 3
        <EnumDescription("Stressed Skin Panel")> Stressed_Skin_Panel = 4
        <EnumDescription("Log")> Log = 5
        <EnumDescription("Strapped Log")> Strapped_Log = 6
        <EnumDescription("Other")> Other = 7
    End Enum
    ''' <summary>
    ''' Only Siding_and_Sheathing changes a result: WallEverywhereR and CalcRStressedSkinWall add
    ''' 5/8 for it, and Just_Siding adds nothing.
    ''' </summary>
    Public Enum SidingConfiguration
        Just_Siding = 0
        Siding_and_Sheathing = 1
    End Enum


    ''' <summary>
    ''' Starts at Missing, so a new wall must have its type chosen before its inputs are checked or
    ''' its R is worked out by construction type.
    ''' </summary>
    Private mWallType As AboveWallType = AboveWallType.Missing
    <InvalidValue(-99, Message:="Please select a wall type.")> _
    Public Property WallType() As AboveWallType
        Get
            Return mWallType
        End Get
        Set(ByVal value As AboveWallType)
            mWallType = value
        End Set
    End Property

    ''' <summary>
    ''' Read only by HeaderR, where True replaces the header's air gap with insulation rated at the
    ''' cavity insulation's per-inch R.
    ''' </summary>
    Private mHasHeaderInsul As Boolean = False
    Public Property HasHeaderInsul() As Boolean
        Get
            Return mHasHeaderInsul
        End Get
        Set(ByVal value As Boolean)
            mHasHeaderInsul = value
        End Set
    End Property

    ''' <summary>
    ''' Used only by the two log types, and ValidateDataAW flags zero or negative values for them.
    ''' The default 8 gives 8 × 0.9 × 1.25 = 9.0 for the log itself.
    ''' </summary>
    Private mLogDiameter As Single = 8
    Public Property LogDiameter() As Single
        Get
            Return mLogDiameter
        End Get
        Set(ByVal value As Single)
            mLogDiameter = value
        End Set
    End Property

    Private mSidingConfig As SidingConfiguration = SidingConfiguration.Siding_and_Sheathing
    Public Property SidingConfig() As SidingConfiguration
        Get
            Return mSidingConfig
        End Get
        Set(ByVal value As SidingConfiguration)
            mSidingConfig = value
        End Set
    End Property

    ''' <summary>
    ''' For framed types its Rvalue enters every path through WallEverywhereR. The stressed skin
    ''' panel instead uses its ID and thickness to build its own paths.
    ''' </summary>
    Private mInsulSheathing As New InsulLayer
    Public Property InsulSheathing() As InsulLayer
        Get
            Return mInsulSheathing
        End Get
        Set(ByVal value As InsulLayer)
            mInsulSheathing = value
        End Set
    End Property

    ''' <summary>
    ''' Inner framed layer (studs and cavity) for single, strapped, double and standoff walls;
    ''' HeaderR also reads its FrameWidth and cavity insulation.
    ''' </summary>
    Private mMainWall As New FrameCavity
    Public Property MainWall() As FrameCavity
        Get
            Return mMainWall
        End Get
        Set(ByVal value As FrameCavity)
            mMainWall = value
        End Set
    End Property


    ''' <summary>
    ''' Used only by the double wall; with InsulID -9 its Thickness is rated as an air gap instead
    ''' of as insulation.
    ''' </summary>
    Private mMidWall As New InsulLayer
    Public Property MidWall() As InsulLayer
        Get
            Return mMidWall
        End Get
        Set(ByVal value As InsulLayer)
            mMidWall = value
        End Set
    End Property

    ''' <summary>
    ''' Second framed layer: the strapping for strapped stud and strapped log walls, and the second
    ''' stud row for double and standoff walls.
    ''' </summary>
    Private mOtherWall As New FrameCavity
    Public Property OtherWall() As FrameCavity
        Get
            Return mOtherWall
        End Get
        Set(ByVal value As FrameCavity)
            mOtherWall = value
        End Set
    End Property

    ''' <summary>
    ''' Passed straight to EnergyUtil.OtherAboveWallR for the Other type; -99 is the unchosen value
    ''' that validation flags.
    ''' </summary>
    Private mOtherID As Short = -99
    Public Property OtherID() As Short
        Get
            Return mOtherID
        End Get
        Set(ByVal value As Short)
            mOtherID = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the double wall's middle layer a 3.5 thickness by default, so its air-gap R and its
    ''' share of the solid framing path are not zero when no thickness is entered.
    ''' </summary>
    Public Sub New()
        MidWall.Thickness = 3.5
    End Sub

    ''' <summary>
    ''' Maps the wall type to the groups of inputs it uses, then adds one message per missing or
    ''' invalid input in those groups to msgs, keyed by property path. Insulation ID -9 is exempt
    ''' from every thickness check, which the messages tie to the [None] choice.
    ''' </summary>
    <CheckData()> _
    Public Sub ValidateDataAW(ByVal msgs As MessageList)
        Dim insulatedSheathing As Boolean
        Dim frameAndCav As Boolean
        Dim hasMid As Boolean
        Dim hasOtherWall As Boolean
        Dim otherWallType As Boolean
        Dim logWall As Boolean

        ' For Missing no Case matches, so every flag keeps its False default and none of the
        ' checks below run.
        Select Case WallType
            Case AboveWallType.Single_Stud
                logWall = False
                insulatedSheathing = True
                frameAndCav = True
                hasMid = False
                hasOtherWall = False
                otherWallType = False
            Case AboveWallType.Strapped_Stud
                logWall = False
                insulatedSheathing = True
                frameAndCav = True
                hasMid = False
                hasOtherWall = True
                otherWallType = False
            Case AboveWallType.Double_Wall
                logWall = False
                insulatedSheathing = True
                frameAndCav = True
                hasMid = True
                hasOtherWall = True
                otherWallType = False
            Case AboveWallType.Standoff
                logWall = False
                insulatedSheathing = True
                frameAndCav = True
                hasMid = False
                hasOtherWall = True
                otherWallType = False
            Case AboveWallType.Stressed_Skin_Panel
                logWall = False
                insulatedSheathing = True
                frameAndCav = False
                hasMid = False
                hasOtherWall = False
                otherWallType = False
            Case AboveWallType.Log
                logWall = True
                insulatedSheathing = False
                frameAndCav = False
                hasMid = False
                hasOtherWall = False
                otherWallType = False
            Case AboveWallType.Strapped_Log
                logWall = True
                insulatedSheathing = False
                frameAndCav = False
                hasMid = False
                hasOtherWall = True
                otherWallType = False
            Case AboveWallType.Other
                logWall = False
                insulatedSheathing = False
                frameAndCav = False
                hasMid = False
                hasOtherWall = False
                otherWallType = True
        End Select

        ' The calculation uses the diameter directly, so a zero here would give the log itself no
        ' R.
        If logWall And LogDiameter <= 0 Then
            msgs.AddMessage("LogDiameter", "Please enter the Diameter of the Logs.")
        End If

        If insulatedSheathing Then
            If InsulSheathing.InsulID = -99 Then
                msgs.AddMessage("InsulSheathing.InsulID", "You must choose an Insulating Sheathing Entry.  [None] is an option.")
            End If

            ' This also runs when the ID is -99, so a missing type with zero thickness raises both
            ' messages.
            If InsulSheathing.InsulID <> -9 And InsulSheathing.Thickness <= 0 Then
                msgs.AddMessage("InsulSheathing.Thickness", "Enter a Insulating Sheathing thickness.  Choose [None] for the insulation type if there is no insulation.")
            End If
        End If

        If frameAndCav Then
            If MainWall.FrameType = -99 Then
                msgs.AddMessage("MainWall.FrameType", "Please select a Framing Type.")
            End If

            If MainWall.Insulation.InsulID = -99 Then
                msgs.AddMessage("MainWall.Insulation.InsulID", "Please choose a Cavity Insulation type.")
            End If

            If MainWall.Insulation.InsulID <> -9 And MainWall.Insulation.Thickness <= 0 Then
                msgs.AddMessage("MainWall.Insulation.Thickness", "Please enter a Thickness for the Cavity Insulation, or select [None] for the insulation type.")
            End If
        End If

        ' Only the type is checked for the middle layer; its thickness keeps the constructor's 3.5
        ' unless changed.
        If hasMid And MidWall.InsulID = -99 Then
            msgs.AddMessage("MidWall.InsulID", "Please choose a Middle Layer Insulation Type.")
        End If

        ' hasOtherWall is True only for Strapped_Stud, Double_Wall, Standoff and Strapped_Log.
        If hasOtherWall Then
            If OtherWall.FrameType = -99 Then
                msgs.AddMessage("OtherWall.FrameType", "Please select a Framing Type.")
            End If

            If OtherWall.Insulation.InsulID = -99 Then
                msgs.AddMessage("OtherWall.Insulation.InsulID", "Please choose a Cavity Insulation type.")
            End If

            If OtherWall.Insulation.InsulID <> -9 And OtherWall.Insulation.Thickness <= 0 Then
                msgs.AddMessage("OtherWall.Insulation.Thickness", "Please enter a Thickness for the Cavity Insulation, or select [None] for the insulation type.")
            End If
        End If

        If otherWallType And OtherID = -99 Then
            msgs.AddMessage("OtherID", "Please select a Construction type for the Wall.")
        End If
    End Sub


    ''' <summary>
    ''' Passes this wall's TotalR and the wind speed to EnergyUtil.OpaqueSHGC, so the result follows
    ''' whatever R UpdateRvalues last stored.
    ''' </summary>
    Public Overrides Function SHGC(ByVal windspeed As Single) As Single
        Return EnergyUtil.OpaqueSHGC(TotalR, windspeed)
    End Function

    ''' <summary>
    ''' The setter discards its value, so the type stays Above_grade_Wall whatever is assigned.
    ''' </summary>
    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Above_grade_Wall
        End Get
        Set(ByVal value As ShellComponent.ShellCompType)
        End Set
    End Property

    Public Overrides ReadOnly Property ShellCateg() As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Wall
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg() As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.WallDoor
        End Get
    End Property

    Public Overrides ReadOnly Property NetToGrossCateg() As ShellComponentList.NetToGrossCategory
        Get
            Return ShellComponentList.NetToGrossCategory.Wall
        End Get
    End Property

    ''' <summary>
    ''' Walls report their R as affected by wind; the below-grade floors return False.
    ''' </summary>
    Protected Overrides ReadOnly Property RisAffectedByWind() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Adds GrossArea to the AbWall total in the summary row for this wall's Temp.
    ''' </summary>
    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.AbWall, GrossArea)
    End Sub

    ''' <summary>
    ''' Each Calc routine assigns mComp1R outright, so the quality multiplier must be applied after
    ''' the Select. The wall has a single component, so the total R copies the component R.
    ''' </summary>
    Protected Overrides Sub UpdateRvalues()
        Select Case WallType
            Case AboveWallType.Single_Stud
                CalcRSingleStudWall()
            Case AboveWallType.Strapped_Stud
                CalcRStrappedStudWall()
            Case AboveWallType.Double_Wall
                CalcRDoubleStudWall()
            Case AboveWallType.Standoff
                CalcRStandoffWall()
            Case AboveWallType.Stressed_Skin_Panel
                CalcRStressedSkinWall()
            Case AboveWallType.Log
                CalcRLogWall()
            Case AboveWallType.Strapped_Log
                CalcRStrappedLogWall()
            Case AboveWallType.Other
                CalcROtherWall()
        End Select


        ' InsulQuality
        mComp1R *= EnergyUtil.InsulQualityMult(Me.InsulQuality)

        mTotalR = mComp1R
    End Sub


    '''''''''''''''''''''''''''''' CALCULATIONS ''''''''''''''''''''''''''''''''''''


    Private Sub CalcRSingleStudWall()
        ' Splits the wall into three parallel paths, each built on WallEverywhereR: through the
        ' studs, through the header at 3% of the area, and through the insulated cavity for the
        ' rest. SectionList.Rvalue combines them into mComp1R.
        Dim oneR As Single
        Dim stud As Single

        'get common shell layers
        Dim wallEverywhere As Single = WallEverywhereR()

        'get framing - vertical
        oneR = MainWall.CavityR(EnergyUtil.FlowDir.Horizontal)

        'get frame
        stud = MainWall.FrameR()

        Dim sectlist As SectionList
        Dim sect As Section

        sectlist = New SectionList()

        sect = New Section

        Dim fraction As Single
        ' Spacing above 16 picks 1.15 and anything else picks 1.27, with the third argument set to
        ' 0.9 of it. For example, 24 gives 1.15 and 1.035, and 16 gives 1.27 and 1.143.
        If MainWall.Spacing > 16 Then
            fraction = 1.15
        Else
            fraction = 1.27
        End If
        sect.CalcFraction(fraction, 0.5, fraction * 0.9, MainWall.Spacing, MainWall.FrameThickness)
        sect.RValue = wallEverywhere + stud
        sectlist.Add(sect)

        'Add Framing as section
        sectlist.Add(New Section(3.0 / 100.0, wallEverywhere + HeaderR()))
        ' ResidualFraction is read after the stud and header sections are added, so this cavity
        ' section must stay last.
        sectlist.Add(New Section(sectlist.ResidualFraction, wallEverywhere + oneR))

        mComp1R = sectlist.Rvalue

    End Sub


    ''' <summary>
    ''' Builds five paths on WallEverywhereR: strap over cavity, stud behind the strap cavity, stud
    ''' and strap crossing, header behind the strap cavity, and cavity behind cavity for the
    ''' remainder.
    ''' </summary>
    Private Sub CalcRStrappedStudWall()
        Dim oneR As Single
        Dim twoR As Single
        Dim stud As Single
        Dim strapCavity As Single
        Dim strap As Single
        Dim strapframefrac As Single
        Dim wallEverywhere As Single = WallEverywhereR()

        'get side oneR 
        oneR = MainWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side one frame 
        stud = MainWall.FrameR()

        Dim sect As New Section

        Dim fraction As Single
        If MainWall.Spacing > 16 Then
            fraction = 1.15
        Else
            fraction = 1.27
        End If
        sect.CalcFraction(fraction, 0.5, fraction * 0.9, MainWall.Spacing, MainWall.FrameThickness)
        ' Saved now because sect is reused for the strapping, and the next CalcFraction overwrites
        ' its Fraction.
        Dim oneRframefrac As Single = sect.Fraction

        'get side 2 twoR 
        twoR = OtherWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side 2 frame
        strap = OtherWall.FrameR()

        sect.CalcFraction(0.72, 0.5, 0.72, OtherWall.Spacing, OtherWall.FrameThickness)
        strapframefrac = sect.Fraction

        ' Worked example for the crossing share, with both FrameThickness values 1.5, main Spacing
        ' 16 and strap Spacing 24: 12 × 1.5 / 16 / 24 = 0.046875, plus 0.45 gives 0.496875, and ×
        ' 1.5 / 12 gives about 0.0621.
        Dim strapmultiplier As Single = 12 * MainWall.FrameThickness / MainWall.Spacing / OtherWall.Spacing

        strapmultiplier += 0.45

        ' The thinner of the two frame members sets the crossing width.
        If MainWall.FrameThickness < OtherWall.FrameThickness Then
            strapCavity = strapmultiplier * MainWall.FrameThickness / 12
        Else
            strapCavity = strapmultiplier * OtherWall.FrameThickness / 12
        End If

        ' Capping the crossing share at both frame fractions keeps the two subtractions below from
        ' going negative.
        If strapCavity > strapframefrac Then
            strapCavity = strapframefrac
        End If
        If strapCavity > oneRframefrac Then
            strapCavity = oneRframefrac
        End If

        Dim sectlist As New SectionList

        'add across twoR frame
        sectlist.Add(New Section(strapframefrac - strapCavity, wallEverywhere + oneR + strap))
        'add across one frame - If spacing of room narrower than strapped side there could be a problem here
        sectlist.Add(New Section(oneRframefrac - strapCavity, wallEverywhere + stud + twoR))
        'add across one frame and twoR frame
        sectlist.Add(New Section(strapCavity, wallEverywhere + stud + strap))
        'Add Framing as section
        sectlist.Add(New Section(3.0 / 100.0, wallEverywhere + twoR + HeaderR()))

        'add across both cavities
        sectlist.Add(New Section(sectlist.ResidualFraction, wallEverywhere + oneR + twoR))

        'done
        mComp1R = sectlist.Rvalue
    End Sub


    ''' <summary>
    ''' Every path adds midR between the two stud rows. The smaller stud fraction goes through both
    ''' rows, and the difference goes through the larger-share row's stud and the other row's
    ''' cavity. Then come a solid framing path, a 3% header path, and the residual through both
    ''' cavities.
    ''' </summary>
    Private Sub CalcRDoubleStudWall()
        Dim oneR As Single
        Dim midR As Single
        Dim twoR As Single
        Dim stud1 As Single
        Dim stud2 As Single
        Dim stud1frac As Single
        Dim stud2frac As Single
        Dim wallEverywhere As Single = WallEverywhereR()

        'get side oneR 
        oneR = MainWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side one frame
        stud1 = MainWall.FrameR()
        'get side 2 twoR
        twoR = OtherWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side 2 frame
        stud2 = OtherWall.FrameR()
        'MidWall
        If MidWall.InsulID = -9 Then
            ' With InsulID -9 the middle is treated as an empty space, so its R comes from AirGapR
            ' of its thickness rather than from the layer's Rvalue.
            midR = EnergyUtil.AirGapR(MidWall.Thickness, EnergyUtil.FlowDir.Horizontal)
        Else
            midR = MidWall.Rvalue
        End If

        Dim sect As New Section

        sect.CalcFraction(1.04, 0.5, 0.93599993, MainWall.Spacing, MainWall.FrameThickness)
        stud1frac = sect.Fraction

        sect.CalcFraction(0.9, 0.5, 0.9, OtherWall.Spacing, OtherWall.FrameThickness)
        stud2frac = sect.Fraction

        Dim flipcalibration As Integer

        ' flipcalibration is -1 when the inner row has the larger stud fraction. For example,
        ' stud1frac 0.12 and stud2frac 0.10 give a 0.10 section through both studs and a 0.02
        ' section through stud1 and twoR; either way no share is negative.
        If stud1frac > stud2frac Then
            flipcalibration = -1
        Else
            flipcalibration = 0
        End If

        ' This is the share of the solid framing path, whose R is 1.25 per unit of both frame
        ' widths plus the middle thickness. For example, 3.5 + 3.5 + 3.5 gives 13.125 on top of
        ' WallEverywhereR.
        Dim studwidth As Single = 0.015104166
        Dim sectlist As New SectionList

        'add across face2 and stud1 face
        sectlist.Add(New Section(IIf(flipcalibration <> 0, stud2frac, stud1frac), wallEverywhere + stud1 + stud2 + midR))
        'add across face2 and stud2 face
        If flipcalibration <> 0 Then
            sectlist.Add(New Section(stud1frac - stud2frac, wallEverywhere + stud1 + midR + twoR))
        Else
            sectlist.Add(New Section(stud2frac - stud1frac, wallEverywhere + stud2 + midR + oneR))
        End If
        'Add Framing as section
        sectlist.Add(New Section(studwidth, wallEverywhere + 1.25 * (OtherWall.FrameWidth + MainWall.FrameWidth + MidWall.Thickness)))
        'add across twoR frame
        sectlist.Add(New Section(3.0 / 100.0, wallEverywhere + twoR + midR + HeaderR()))
        ' Kept last so ResidualFraction accounts for every other share.
        sectlist.Add(New Section(sectlist.ResidualFraction, wallEverywhere + oneR + midR + twoR))

        'done
        mComp1R = sectlist.Rvalue
    End Sub


    ''' <summary>
    ''' Works like the double wall without a middle layer. The smaller stud fraction plus studwidth
    ''' goes through both studs, and the difference through one stud and the other row's cavity.
    ''' Then come a 3% header path and the residual through both cavities.
    ''' </summary>
    Private Sub CalcRStandoffWall()
        Dim oneR As Single
        Dim twoR As Single
        Dim stud1 As Single
        Dim stud2 As Single
        Dim stud1frac As Single
        Dim stud2frac As Single
        Dim wallEverywhere As Single = WallEverywhereR()

        'get side oneR 
        oneR = MainWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side one frame
        stud1 = MainWall.FrameR()
        'get side 2 twoR
        twoR = OtherWall.CavityR(EnergyUtil.FlowDir.Horizontal)
        'get side 2 frame
        stud2 = OtherWall.FrameR()

        Dim sect As New Section

        sect.CalcFraction(1.04, 0.5, 0.93599993, MainWall.Spacing, MainWall.FrameThickness)
        stud1frac = sect.Fraction
        sect.CalcFraction(0.79, 0.5, 0.79, OtherWall.Spacing, OtherWall.FrameThickness)
        stud2frac = sect.Fraction

        Dim flip As Integer, studwidth As Single
        If stud1frac > stud2frac Then
            flip = -1
        Else
            flip = 0
        End If

        studwidth = 0.0070833336


        'add across face2 and stud1 face
        Dim sectlist As New SectionList
        If flip <> 0 Then
            sectlist.Add(New Section(stud2frac + studwidth, wallEverywhere + stud1 + stud2))
        Else
            sectlist.Add(New Section(stud1frac + studwidth, wallEverywhere + stud1 + stud2))
        End If
        If flip <> 0 Then
            sectlist.Add(New Section(stud1frac - stud2frac, wallEverywhere + stud1 + twoR))
        Else
            sectlist.Add(New Section(stud2frac - stud1frac, wallEverywhere + stud2 + oneR))
        End If
        sectlist.Add(New Section(3.0 / 100.0, wallEverywhere + twoR + HeaderR))
        sectlist.Add(New Section(sectlist.ResidualFraction, wallEverywhere + oneR + twoR))

        'done
        mComp1R = sectlist.Rvalue

    End Sub


    ''' <summary>
    ''' Builds its own base rather than using WallEverywhereR: air films, house wrap, 5/8 plywood,
    ''' drywall and optional 5/8 sheathing. It leaves out InsulSheathing.Rvalue, which is added per
    ''' path instead. The paths are 6.1%, 7.6% and the remainder through the full insulation.
    ''' </summary>
    Private Sub CalcRStressedSkinWall()
        Dim stdwall As Single
        Dim insulinR As Single
        Dim insulinoutR As Single
        Dim insulthickness As Single
        Dim rsstudinsuloutfrac As Single
        Dim cavitywidth As Single


        stdwall = EnergyUtil.StillAirFilmR(EnergyUtil.FlowDir.Horizontal) + EnergyUtil.MovingAirFilmR(15)
        stdwall += 0.45          'house wrap
        stdwall += 5 / 8        'Exterior Plywood
        stdwall += 0.7           'Interior Drywall
        If SidingConfig = SidingConfiguration.Siding_and_Sheathing Then
            stdwall += 5 / 8  'exterior sheathing
        End If

        'get side cavity R
        insulinR = InsulSheathing.Rvalue             'insulating R value
        ' Insulation thickness less 1.25, floored at zero, so 5.5 gives 4.25 and 1.0 gives 0. It
        ' is then rated with the layer's own insulation ID, and 25/16 is added.
        insulthickness = InsulSheathing.Thickness - 1.25
        If insulthickness < 0 Then
            insulthickness = 0
        End If
        insulinoutR = EnergyUtil.InsulationR(InsulSheathing.InsulID, insulthickness)
        rsstudinsuloutfrac = insulinoutR + 25 / 16

        ' Thickness × 1.25 is used directly as the R of this path, so 5.5 gives 6.875.
        cavitywidth = InsulSheathing.Thickness * 1.25
        Dim sectlist As New SectionList

        sectlist.Add(New Section(0.061, stdwall + cavitywidth))
        sectlist.Add(New Section(0.076, stdwall + rsstudinsuloutfrac))
        sectlist.Add(New Section(sectlist.ResidualFraction, stdwall + insulinR))

        'done
        mComp1R = sectlist.Rvalue

    End Sub


    Private Sub CalcRLogWall()
        ' The log's R is diameter × 0.9 × 1.25, so 10 gives 11.25, plus both air films.
        ' UpdateRvalues still applies the quality multiplier afterwards.
        mComp1R = LogDiameter * 0.9 * 1.25
        mComp1R += EnergyUtil.MovingAirFilmR(15) + EnergyUtil.StillAirFilmR(EnergyUtil.FlowDir.Horizontal)
    End Sub


    ''' <summary>
    ''' Two paths over a base of air films, house wrap and the log: one through the strapping, sized
    ''' by CalcFraction on OtherWall, and the rest through the strap cavity. No drywall or sheathing
    ''' is added.
    ''' </summary>
    Private Sub CalcRStrappedLogWall()
        Dim stdwall As Single
        Dim logR As Single
        Dim insulinR As Single
        Dim strap2R As Single

        stdwall = EnergyUtil.StillAirFilmR(EnergyUtil.FlowDir.Horizontal) + EnergyUtil.MovingAirFilmR(15)
        stdwall += 0.45          'house wrap

        logR = LogDiameter * 0.9 * 1.25 'Log


        insulinR = OtherWall.CavityR(EnergyUtil.FlowDir.Horizontal) 'insulating R value
        strap2R = OtherWall.FrameR()                               'strapping R value
        Dim sect As New Section

        sect.CalcFraction(0.72, 0.5, 0.72, OtherWall.Spacing, OtherWall.FrameThickness)

        Dim sectlist As New SectionList

        ' RValue is set on the same object CalcFraction sized, and it is added before
        ' ResidualFraction is read.
        sect.RValue = stdwall + logR + strap2R
        sectlist.Add(sect)
        sectlist.Add(New Section(sectlist.ResidualFraction, stdwall + logR + insulinR))

        'done
        mComp1R = sectlist.Rvalue

    End Sub


    Private Sub CalcROtherWall()
        ' Takes the looked-up R for the chosen construction as is; an unchosen OtherID of -99 is
        ' caught by validation, not here.
        mComp1R = EnergyUtil.OtherAboveWallR(OtherID)
    End Sub

    ''' <summary>
    ''' Holds the layers shared by every path of the stud, strapped, double and standoff walls, so a
    ''' change here shifts all their paths equally. Just_Siding gives 0.625 less than
    ''' Siding_and_Sheathing.
    ''' </summary>
    Private Function WallEverywhereR() As Single
        Dim r As Single

        ' start calculation on the outside
        r = EnergyUtil.StillAirFilmR(EnergyUtil.FlowDir.Horizontal) + EnergyUtil.MovingAirFilmR(15)

        ' House wrap
        r += 0.45
        ' Add in Sheathing Layer [typically Urethane board]
        r += InsulSheathing.Rvalue
        ' Interior Drywall
        r += 0.7
        ' Exterior Sheathing 5/8ths
        If SidingConfig = SidingConfiguration.Siding_and_Sheathing Then
            r += (5.0 / 8.0)
        End If

        Return r
    End Function

    ''' <summary>
    ''' The header path's R is 3.75 plus whatever fills MainWall.FrameWidth beyond 3, so 5.5 leaves
    ''' 2.5. With HasHeaderInsul that depth uses the cavity insulation's per-inch R, or 3.14 when
    ''' the cavity ID is -9; without it, the depth is an air gap. Widths of 3 or less leave a depth
    ''' of zero.
    ''' </summary>
    Private Function HeaderR() As Single
        Dim r As Single
        Dim rperinch As Single
        Dim headerheight As Single

        headerheight = MainWall.FrameWidth - 3
        If headerheight < 0 Then
            headerheight = 0
        End If

        If HasHeaderInsul Then
            If MainWall.Insulation.InsulID = -9 Then
                rperinch = 3.14
            Else
                rperinch = EnergyUtil.InsulRvaluePerInch(MainWall.Insulation.InsulID)
            End If

            r += 3.75 + headerheight * rperinch
        Else
            r += 3.75 + EnergyUtil.AirGapR(headerheight, EnergyUtil.FlowDir.Horizontal)
        End If

        Return r
    End Function

End Class
