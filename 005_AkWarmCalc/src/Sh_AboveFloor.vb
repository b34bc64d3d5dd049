Imports DataAttributes

<Serializable()> Public Class Sh_AboveFloor
    Inherits ShellComponent

    Public Enum FloorExposure
        Missing = -99
        On_Pilings = 0
        Leaky_Crawlspace = 1
        Tight_Crawlspace = 2
        Insulated_Crawlspace = 3
    End Enum

    ''' <summary>
    ''' Missing (-99) is the unselected default and fails validation through InvalidValueAttribute;
    ''' UpdateRvalues gives it no exposure-specific resistance.
    ''' </summary>
    <InvalidValueAttribute(-99, Message:="Please Select a Floor Exposure for the Floor.")> Public Property Exposure As FloorExposure = FloorExposure.Missing
    Public Property FrameType As FramingType = FramingType.Standard


    Public Property InsulSheathing As New InsulLayer
    Public Property InsideInsul As New InsulLayer
    Public Property OutsideInsul As New InsulLayer

    ''' <summary>
    ''' -99 marks an unchosen layer type. A thickness of 0 or less is reported for every layer whose
    ''' InsulID is not -9, so an unchosen layer can get both messages.
    ''' </summary>
    <CheckData()> Public Sub ValidateDataAbF(msgs As MessageList)
        If Me.InsulSheathing.InsulID = -99 Then
            msgs.AddMessage("InsulSheathing.InsulID", "Please Enter an Insulating Sheathing Type. [None] is an option.")
        End If

        If Me.InsideInsul.InsulID = -99 Then
            msgs.AddMessage("InsideInsul.InsulID", "Please Enter a Top Insulation Type.  [None] is an option.")
        End If
        If Me.OutsideInsul.InsulID = -99 Then
            msgs.AddMessage("OutsideInsul.InsulID", "Please Enter a Bottom Insulation Type.  [None] is an option.")
        End If
        If Not Me.InsulSheathing.InsulID = -9 And Me.InsulSheathing.Thickness <= 0 Then
            msgs.AddMessage("InsulSheathing.Thickness", "Please Enter an Insulating Sheathing Thickness greater than 0.")
        End If
        If Not Me.InsideInsul.InsulID = -9 And Me.InsideInsul.Thickness <= 0 Then
            msgs.AddMessage("InsideInsul.Thickness", "Please Enter a Top Insulation Layer Thickness greater than 0.")
        End If
        If Not Me.OutsideInsul.InsulID = -9 And Me.OutsideInsul.Thickness <= 0 Then
            msgs.AddMessage("OutsideInsul.Thickness", "Please Enter a Bottom Insulation Layer Thickness greater than 0.")
        End If
    End Sub

    ''' <summary>
    ''' The setter discards its value, so this always reads Above_grade_Floor.
    ''' </summary>
    Public Overrides Property CompTypeID As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Above_grade_Floor
        End Get
        Set(value As ShellComponent.ShellCompType)

        End Set
    End Property

    Public Overrides ReadOnly Property ShellCateg As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Floor
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.Floor
        End Get
    End Property

    Public Overrides ReadOnly Property NetToGrossCateg As ShellComponentList.NetToGrossCategory
        Get 'Floor has no gross or net areas
            Return ShellComponentList.NetToGrossCategory.None
        End Get
    End Property

    Protected Overrides ReadOnly Property RisAffectedByWind As Boolean
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Adds the full GrossArea to the Floor total of this component's Temp bucket, since floors
    ''' track no net area.
    ''' </summary>
    Public Overrides Sub AddToAreaSummary(summary As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.Floor, GrossArea)
    End Sub

    ''' <summary>
    ''' Builds two parallel paths, FrR and SpaceR, whose fractions sum to 1. It combines them
    ''' through SectionList, scales the result by InsulQualityMult, adds the crawlspace term, and
    ''' stores the same value in mComp1R and mTotalR.
    ''' </summary>
    Protected Overrides Sub UpdateRvalues()
        'rem section 4.6.1  hand calcs.pdf

        Dim dblFloorConst As Single
        Dim dblFrThick As Single
        Dim dblInsulSheathR As Single
        Dim dblInsR As Single
        Dim dblInsThick As Single
        Dim dblFloorR As Single
        Dim FrR As New Section ' variables used in IF loops need to be initialized

        '-------------------------------------------
        '   Frame Region (Fract of floor consisting of joists,...)
        '-------------------------------------------
        Dim SpaceR As New Section

        ' Frame thickness sets SpaceR.Fraction through CalcFraction: 1.5 gives 0.104375 (FrR
        ' 0.895625), and 0.4 gives about 0.0278 (FrR about 0.9722).
        If FrameType = FramingType.Standard Then
            dblFrThick = 1.5
        Else
            dblFrThick = 0.4
        End If
        'rem ---Calculate insulation layer----------------------
        '   dblFrac= weighted area that nothing can be installed
        '   this is the amount of space that the framing occupies
        SpaceR.CalcFraction(0.575, 0.52, 0.575, 16, dblFrThick)
        '
        'rem ---Calculate frame layer----------------------
        '
        FrR.Fraction = 1 - SpaceR.Fraction

        Dim CeilingList As SectionList

        dblFloorConst = 0
        '   total of: top air film;  bottom air film; 3/4 inch drywall
        dblFloorConst = StillAirFilmR(FlowDir.Down) + 1.23F + 1.40625F
        dblInsulSheathR = Me.InsulSheathing.Rvalue
        ' dblFloorConst, now including the sheathing, is part of both paths' resistance.
        dblFloorConst = dblFloorConst + dblInsulSheathR


        'rem ---Calculate insulation depth----------------------
        '   The insulation thickness or 9.25 inches, whichever is larger.

        dblInsThick = Me.InsideInsul.Thickness + Me.OutsideInsul.Thickness
        ' dblInsulSheathR is reused here as a depth, so 6 plus 4 inches gives 10, while 3 plus 3
        ' gives 9.25.
        If dblInsThick > 9.25 Then
            dblInsulSheathR = dblInsThick
        Else
            dblInsulSheathR = 9.25
        End If

        ' SpaceR resistance is 1.25 per unit of that depth plus the common layers; at the minimum
        ' depth this is 11.5625 plus dblFloorConst.
        SpaceR.RValue = dblInsulSheathR * 1.25F + dblFloorConst

        'rem ---Winter R-value of insulation----------------------
        dblInsR = Me.InsideInsul.Rvalue + Me.OutsideInsul.Rvalue

        'rem ---Add resistance of framing----------------------
        'rem ---Above grade floor----------------------
        'rem - note - we are ignoring the seasonal heat flow.
        'rem ---with crawl space----------------------
        Dim dblUnfinishBasementFlRPart As Single = 0


        ' Only the listed exposures set path resistances. Missing matches no case, which leaves
        ' FrR.RValue at its Single.MaxValue default and adds nothing to SpaceR.
        Select Case Exposure
            Case FloorExposure.On_Pilings
                '-------------------------------------------
                '   On Pilings
                '-------------------------------------------

                dblUnfinishBasementFlRPart = 0 'rem no underfloor R-Value addition needed (see R Value below)

                Dim bottomR As Single = MovingAirFilmR(15) + 0.46875F
                ' The gap is depth minus insulation thickness, so it is 0 when the insulation
                ' reaches 9.25 or more, and 9.25 minus the thickness otherwise.
                Dim DeadAirSpaceR As Single = AirGapR(dblInsulSheathR - dblInsThick, FlowDir.Down)

                ' On pilings both paths end in bottomR, but only the framing path gets the gap and
                ' the insulation R.
                FrR.RValue = dblFloorConst + DeadAirSpaceR + dblInsR + bottomR
                '           end of values used in IF loops

                SpaceR.AddR(bottomR)


            Case FloorExposure.Leaky_Crawlspace, FloorExposure.Tight_Crawlspace, FloorExposure.Insulated_Crawlspace

                '   House over a non-basement
                '	------------------------
                '-------------------------------------------
                Dim capsR As Single = StillAirFilmR(FlowDir.Down)       '   carps; framing; OSB; membrane
                ' Crawlspace floors end in a still air film on both paths instead, and the gap
                ' term is left out.
                FrR.RValue = dblFloorConst + dblInsR + capsR
                SpaceR.AddR(capsR) ' all of the uninsulated framing and none of the insulated framing is exposed to the crawlspace

                Select Case Exposure
                    Case FloorExposure.Leaky_Crawlspace
                        ' These constants are added after the parallel combination and are not
                        ' scaled by InsulQualityMult.
                        dblUnfinishBasementFlRPart = 2.83
                    Case FloorExposure.Tight_Crawlspace
                        dblUnfinishBasementFlRPart = 3.74
                    Case FloorExposure.Insulated_Crawlspace
                        dblUnfinishBasementFlRPart = 7.56
                End Select

        End Select

        CeilingList = New SectionList()
        CeilingList.Add(FrR)
        CeilingList.Add(SpaceR)
        ' Example: a parallel R of 20 with a multiplier of 1 over a tight crawlspace gives 20 +
        ' 3.74 = 23.74.
        mComp1R = InsulQualityMult(InsulQuality) * CeilingList.Rvalue + dblUnfinishBasementFlRPart
        mTotalR = mComp1R
    End Sub

End Class
