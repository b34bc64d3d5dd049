Imports AkWarmEnergyLibrary.EnergyUtil
Imports DataAttributes
''' <summary>
''' Models a wall that is partly or wholly below grade and works out its effective R-value, solar
''' gain and area totals. UpdateRvalues first sets mComp1R, the R of the wall build-up, from one of
''' three constructions chosen by WallType. It then scales that value by the insulation quality
''' multiplier and calls UpdateTotalR, which spreads it over the wall height with a depth-dependent
''' term below grade to give mTotalR. SHGC and AddToAreaSummary both weight by AboveFraction, the
''' share of WallHeight above grade, so a fully buried wall adds no solar gain and no above-grade
''' area. ValidateDataBW only reports messages and never changes the data.
''' </summary>
<Serializable()> _
Public Class Sh_BelowWall
    Inherits ShellComponent

#Region " Enumerators "
    Public Enum BelowWallType
        <EnumDescription("[Missing]")> Missing = -99
        <EnumDescription("Masonry")> Masonry = 0
        <EnumDescription("Strapped Masonry")> Strapped_Masonry = 1
        <EnumDescription("All Weather Wood")> All_Weather_Wood = 2
    End Enum
#End Region

#Region " Variables "
    Private mWallHeight As Single = 0
    Private mGradeDistance As Single = 0
    Private mWallType As BelowWallType = BelowWallType.Missing
    Private mInsulSheathing As New InsulLayer()
    ''' <summary>
    ''' -99 means no masonry type has been picked; ValidateDataBW flags it unless the wall is
    ''' All_Weather_Wood.
    ''' </summary>
    Private mMasonry As Short = -99
    Private mFrameSection As New FrameCavity()
    Private mIsCrawlWall As Boolean = False
#End Region

#Region " Properties "
    <ValidNumberRange(0.01, Single.MaxValue, Message:="Please enter a Wall height.")> _
    Public Property WallHeight() As Single
        Get
            Return mWallHeight
        End Get
        Set(ByVal Value As Single)
            mWallHeight = Value
        End Set
    End Property

    Public Property GradeDistance() As Single
        Get
            Return mGradeDistance
        End Get
        Set(ByVal Value As Single)
            mGradeDistance = Value
        End Set
    End Property

    <InvalidValue(-99, Message:="Please select a wall type.")> _
    Public Property WallType() As BelowWallType
        Get
            Return mWallType
        End Get
        Set(ByVal Value As BelowWallType)
            mWallType = Value
        End Set
    End Property

    Public Property InsulSheathing() As InsulLayer
        Get
            Return mInsulSheathing
        End Get
        Set(ByVal Value As InsulLayer)
            mInsulSheathing = Value
        End Set
    End Property

    Public Property Masonry() As Short
        Get
            Return mMasonry
        End Get
        Set(ByVal Value As Short)
            mMasonry = Value
        End Set
    End Property

    Public Property FrameSection() As FrameCavity
        Get
            Return mFrameSection
        End Get
        Set(ByVal Value As FrameCavity)
            mFrameSection = Value
        End Set
    End Property

    Public Property IsCrawlWall() As Boolean
        Get
            Return mIsCrawlWall
        End Get
        Set(ByVal Value As Boolean)
            mIsCrawlWall = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' The checks run independently, so one bad entry can raise several messages. A sheathing ID of
    ''' -99 also fails the thickness test, because only ID -9 is exempt from it.
    ''' </summary>
    <CheckData()> _
    Public Sub ValidateDataBW(ByVal msgs As MessageList)
        ' The ElseIf keeps this to one Size message. An expression whose subtotal text contains
        ' "error", in any letter case, is reported as invalid instead of as a zero length.
        If Size.Subtotals.ToLower.Contains("error") Then
            msgs.AddMessage("Size", "Please enter a valid expression for the Length of the Below-Grade wall.")
        ElseIf Size.Value <= 0 Then
            msgs.AddMessage("Size", "Please enter the Length of the Below-Grade wall.")
        End If
        If InsulSheathing.InsulID = -99 Then
            msgs.AddMessage("InsulSheathing.InsulID", _
                            "You must choose an Insulating Sheathing Entry.  [None] is an option.")
        End If
        If Not InsulSheathing.InsulID = -9 And InsulSheathing.Thickness <= 0 Then
            msgs.AddMessage("InsulSheathing.Thickness", _
                            "Please enter an insulation Thickness greater than 0 or select [None] for the insulation type if there is no insulating sheathing.")
        End If
        ' Masonry is required for Masonry, for Strapped_Masonry and while WallType is still
        ' Missing. Framing is required for every type except Masonry, so a Missing type gets both
        ' sets of checks.
        If Not WallType = BelowWallType.All_Weather_Wood And Masonry = -99 Then
            msgs.AddMessage("Masonry", "Please select a Type of Masonry.")
        End If
        If Not WallType = BelowWallType.Masonry Then
            If FrameSection.FrameType = -99 Then
                msgs.AddMessage("FrameSection.FrameType", "Please select a Type of Framing.")
            End If
            If FrameSection.Insulation.InsulID = -99 Then
                msgs.AddMessage("FrameSection.Insulation.InsulID", "Please select a Cavity Insulation type.  [None] is an option.")
            End If
            If Not FrameSection.Insulation.InsulID = -9 And FrameSection.Insulation.Thickness <= 0 Then
                msgs.AddMessage("FrameSection.Insulation.Thickness", "Please enter an Insulation Thickness greater than 0.  Choose [None] for the insulation type if there is no insulation.")
            End If
        End If
    End Sub

#Region " Area Functions "
    Public Overrides ReadOnly Property GrossArea() As Single
        Get
            ' For example, a Size of 40 and a WallHeight of 8 give 320.
            Return Size.Value * WallHeight
        End Get
    End Property
#End Region

#Region " Heat and Solar Gain Functions "
    Public Overrides Function SHGC(ByVal windspeed As Single) As Single
        ' Uses mComp1R as last set by UpdateRvalues, not mTotalR. The result is scaled by the
        ' above-grade share, so it is 0 whenever GradeDistance is 0 or less.
        Dim sc As Single = OpaqueSHGC(mComp1R, windspeed)
        Return sc * AboveFraction
    End Function

    ''' <summary>
    ''' Clamps GradeDistance / WallHeight to the range 0 to 1; height 8 with 2 above grade gives
    ''' 0.25. The first two branches return before dividing, so a WallHeight of 0 never reaches the
    ''' division.
    ''' </summary>
    Public ReadOnly Property AboveFraction() As Single
        Get
            If GradeDistance <= 0 Then
                Return 0
            ElseIf GradeDistance >= WallHeight Then
                Return 1
            Else
                Return GradeDistance / WallHeight
            End If
        End Get
    End Property
#End Region

#Region " Categories "
    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Below_grade_Wall
        End Get
        Set(ByVal Value As ShellComponent.ShellCompType)
            ' need to allow Set to override abstract property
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
            Return ShellComponentList.NetToGrossCategory.None
        End Get
    End Property

    Protected Overrides ReadOnly Property RisAffectedByWind() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.BlwWall, GrossArea)
        ' The full gross area goes to the below-grade total, and the area weighted by
        ' AboveFraction goes to the above-grade total: 320 × 0.25 adds 80.
        summary(Temp).AddTo(ShellComponentList.AreaCategory.AbBlwWall, GrossArea * AboveFraction)
    End Sub
#End Region

#Region " R-values "

    Protected Overrides Sub UpdateRvalues()

        Select Case WallType
            Case BelowWallType.Masonry
                mComp1R = StillAirFilmR(FlowDir.Horizontal) + _
                          InsulSheathing.Rvalue + MasonryR(Masonry)
            Case BelowWallType.Strapped_Masonry
                CalcRStrappedMasonryWall()
            Case BelowWallType.All_Weather_Wood
                CalcRAllWxWoodWall()
        End Select
        ' Every case leaves its result in mComp1R, so the multiplier scales all constructions.
        ' UpdateTotalR must run afterwards because it reads the scaled value.
        mComp1R *= InsulQualityMult(InsulQuality)
        UpdateTotalR()
    End Sub

    ''' <summary>
    ''' mTotalR is WallHeight divided by the summed conductance per unit length of wall. The
    ''' above-grade part conducts through mComp1R plus a moving-air film. The buried part integrates
    ''' 1/(mComp1R + 2.0891593·z) over depth z, which gives the log term. A wall wholly above grade
    ''' ends with mTotalR equal to mComp1R plus the film R.
    ''' </summary>
    Public Overrides Sub UpdateTotalR()
        Dim insterm As Single
        If GradeDistance > 0 Then
            insterm = Math.Min(GradeDistance, WallHeight) / (mComp1R + MovingAirFilmR(15))
        Else
            insterm = 0
        End If
        If GradeDistance < WallHeight Then
            ' some of wall is below grade
            Dim AboveR, Zabove, BelowR, Zbelow As Single
            ' Zbelow is the depth of the top of the buried part: 0 when the wall reaches above
            ' grade, or -GradeDistance when even its top is buried. Zabove is the depth of the
            ' wall bottom, so height 8 with GradeDistance -1 gives 1 and 9.
            Zbelow = IIf(GradeDistance < 0, -GradeDistance, 0.0F)
            Zabove = WallHeight - GradeDistance
            AboveR = mComp1R + 2.0891593F * Zabove
            BelowR = mComp1R + 2.0891593F * Zbelow
            ' Example with mComp1R 10, height 8 and GradeDistance 2: the depths run from 0 to 6,
            ' AboveR is 22.53 and BelowR is 10. The log ratio 0.812 divided by 2.089 adds 0.389 to
            ' the above-grade term 2/(10 + film).
            insterm += Math.Log(AboveR / BelowR) / 2.0891593F
        End If
        mTotalR = WallHeight / insterm
    End Sub

    Private Sub CalcRStrappedMasonryWall()
        ' calculates the effective R-value of strapped masonry walls, above or below grade.
        Dim stud As Section, lst As SectionList
        Dim MasRavg As Single = StillAirFilmR(FlowDir.Horizontal) + _
                                InsulSheathing.Rvalue + MasonryR(Masonry)
        Dim CavityRavg As Single = FrameSection.CavityR(FlowDir.Horizontal)
        Dim StudRavg As Single = FrameSection.FrameR
        lst = New SectionList
        stud = New Section
        ' The framing fraction from CalcFraction, using the frame spacing and thickness, carries
        ' the masonry stack plus the frame R.
        stud.CalcFraction(0.8, 0.45, 0.8, FrameSection.Spacing, FrameSection.FrameThickness)
        stud.RValue = MasRavg + StudRavg
        lst.Add(stud)
        ' ResidualFraction is read after the framing section is already in the list, so the cavity
        ' path gets the remaining share.
        lst.Add(New Section(lst.ResidualFraction, MasRavg + CavityRavg))
        mComp1R = lst.Rvalue
    End Sub

    ''' <summary>
    ''' Same two-path layout as the strapped wall, but a fixed 0.9375 replaces the MasonryR lookup,
    ''' so the Masonry selection plays no part. CalcFraction also gets 0.55 in place of 0.8 as its
    ''' third argument.
    ''' </summary>
    Public Sub CalcRAllWxWoodWall()
        Dim CavityRavg As Single, StudRavg As Single
        Dim MasRavg As Single = StillAirFilmR(FlowDir.Horizontal) + _
                              InsulSheathing.Rvalue + 0.9375F
        CavityRavg = FrameSection.CavityR(FlowDir.Horizontal)
        StudRavg = FrameSection.FrameR
        Dim mass As Section
        Dim lst As New SectionList()
        mass = New Section()
        mass.CalcFraction(0.8, 0.45, 0.55, FrameSection.Spacing, FrameSection.FrameThickness)
        mass.RValue = MasRavg + StudRavg
        lst.Add(mass)
        lst.Add(New Section(lst.ResidualFraction, MasRavg + CavityRavg))
        mComp1R = lst.Rvalue
    End Sub

#End Region

#End Region

End Class
