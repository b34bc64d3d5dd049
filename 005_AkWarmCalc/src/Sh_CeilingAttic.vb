Imports AkWarmEnergyLibrary.EnergyUtil
Imports DataAttributes
''' <summary>
''' Models a ceiling under an attic: it checks the three insulation layers and computes one R-value
''' for the whole ceiling. UpdateRvalues splits the ceiling into four parallel sections: the bays
''' between framing and the framing with insulation over it, plus, for standard framing, an extra
''' share finalfrac split the same way. RValueOverFraming and LinearEffectiveR supply the R of
''' partly covered framing and of sections whose R varies across them. The combined R is scaled by
''' the quality multiplier, has 1.45 added, and becomes both mComp1R and mTotalR. The cathedral
''' ceiling inherits these properties and replaces only the R calculation.
''' </summary>
<Serializable()> _
Public Class Sh_CeilingAttic
    Inherits ShellComponent

#Region " Variables "
    Private mFrameType As ShellComponent.FramingType = ShellComponent.FramingType.Standard
    ''' <summary>
    ''' Default spacing of 24; it drives the framing fraction in UpdateRvalues.
    ''' </summary>
    Private mFrameSpacing As Single = 24
    Private mInsulSheathing As New InsulLayer()
    Private mInsideInsul As New InsulLayer()
    Private mOutsideInsul As New InsulLayer()
#End Region

#Region " Properties "
    Public Property FrameType() As ShellComponent.FramingType
        Get
            Return mFrameType
        End Get
        Set(ByVal Value As ShellComponent.FramingType)
            mFrameType = Value
        End Set
    End Property

    Public Property FrameSpacing() As Single
        Get
            Return mFrameSpacing
        End Get
        Set(ByVal Value As Single)
            mFrameSpacing = Value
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
    Public Property InsideInsul() As InsulLayer
        Get
            Return mInsideInsul
        End Get
        Set(ByVal Value As InsulLayer)
            mInsideInsul = Value
        End Set
    End Property
    Public Property OutsideInsul() As InsulLayer
        Get
            Return mOutsideInsul
        End Get
        Set(ByVal Value As InsulLayer)
            mOutsideInsul = Value
        End Set
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' An ID of -99 means no type has been chosen. Thickness of 0 or less is flagged for any ID
    ''' except -9, so an unchosen layer gets a thickness message as well.
    ''' </summary>
    <CheckData()> _
    Public Sub ValidateDataAttic(ByVal msgs As MessageList)
        If InsulSheathing.InsulID = -99 Then
            msgs.AddMessage("InsulSheathing.InsulID", "Please enter an Insulating Sheathing Type. [None] is an option.")
        End If
        If InsideInsul.InsulID = -99 Then
            msgs.AddMessage("InsideInsul.InsulID", "Please Enter a Bottom Insulation Type.  [None] is an option.")
        End If
        If OutsideInsul.InsulID = -99 Then
            msgs.AddMessage("OutsideInsul.InsulID", "Please Enter a Top Insulation Type.  [None] is an option.")
        End If
        If Not InsulSheathing.InsulID = -9 And InsulSheathing.Thickness <= 0 Then
            msgs.AddMessage("InsulSheathing.Thickness", "Please Enter an Insulating Sheathing Thickness greater than 0.")
        End If
        If Not InsideInsul.InsulID = -9 And InsideInsul.Thickness <= 0 Then
            msgs.AddMessage("InsideInsul.Thickness", "Please Enter a Bottom Insulation Layer Thickness greater than 0.")
        End If
        If Not OutsideInsul.InsulID = -9 And OutsideInsul.Thickness <= 0 Then
            msgs.AddMessage("OutsideInsul.Thickness", "Please Enter a Top Insulation Layer Thickness greater than 0.")
        End If
    End Sub

#Region " Categories "

    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Ceiling_with_Attic
        End Get
        Set(ByVal Value As ShellComponent.ShellCompType)
            ' need to allow Set to override abstract property
        End Set
    End Property

    Public Overrides ReadOnly Property ShellCateg() As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Ceiling
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg() As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.Ceiling
        End Get
    End Property

    Public Overrides ReadOnly Property NetToGrossCateg() As ShellComponentList.NetToGrossCategory
        Get
            Return ShellComponentList.NetToGrossCategory.Ceiling
        End Get
    End Property

    Protected Overrides ReadOnly Property RisAffectedByWind() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.Ceiling, GrossArea)
    End Sub
#End Region

#Region " R-values "

    Protected Overrides Sub UpdateRvalues()
        Dim fstd As Section, fins As Section, fallins As Section, finalstd As Section
        Dim stdfram, inssht As Single
        Dim ins1Th, ins1R As Single, ins2Th, ins2R As Single

        fstd = New Section()
        fins = New Section()
        fallins = New Section()
        finalstd = New Section()
        ' standard framing
        fstd.CalcFraction(0.8, 0.5, 0.8, FrameSpacing, 1.5)
        ' stdfram keeps the framing fraction before fstd.Fraction is reassigned. From then on fstd
        ' carries the bays between framing and fins carries the framing.
        stdfram = fstd.Fraction
        ' Shared by every section: two still-air films for upward flow, a fixed 0.5625 and the
        ' sheathing layer.
        inssht = 2 * StillAirFilmR(FlowDir.Up) + 0.5625F + _
                    InsulSheathing.Rvalue
        ins1Th = InsideInsul.Thickness : ins1R = InsideInsul.Rvalue
        ins2Th = OutsideInsul.Thickness : ins2R = OutsideInsul.Rvalue

        fstd.RValue = ins1R + ins2R + inssht
        fins.RValue = 4.375F + inssht + RValueOverFraming(3.5, ins1Th, ins1R, _
                              ins2Th, ins2R)
        If FrameType = ShellComponent.FramingType.Standard Then
            ' with standard framing, a fraction of the ceiling will be solid framing.
            Dim xtra As Single, finminR As Single, finmaxR As Single, finalfrac As Single, mininsthick As Single
            ' Insulation deeper than 3.5 adds a share of ceiling. For example, 6 + 6 gives xtra
            ' 2.125 and finalfrac 0.1417, while a total of 3.5 or less gives 0.
            xtra = (ins1Th + ins2Th - 3.5F) / 4.0F
            If xtra > 0 Then
                ' portion of ceiling area occupied by top-plate/header is :
                ' allow for this to increase double top plates and headers
                finalfrac = xtra * 2.0F / 30.0F
            Else
                finalfrac = 0
            End If
            ' final frac is the fraction of entire ceiling that 
            ' is full framing with no insul (or missed headers)
            fstd.Fraction = (1.0F - finalfrac) * (1 - stdfram)
            fins.Fraction = (1.0F - finalfrac) * stdfram
            fallins.Fraction = finalfrac * (1.0F - stdfram)
            finalstd.Fraction = finalfrac * stdfram
            finminR = fstd.RValue
            mininsthick = 3.5
            ' finmaxR counts only the insulation within the first 3.5 of depth, plus the
            ' sheathing. The divisors are always positive: the middle branch needs ins1Th at most
            ' 3.5 with a total above 3.5, and the last branch needs ins1Th above 3.5.
            If mininsthick >= ins1Th + ins2Th Then
                finmaxR = finminR
            ElseIf (mininsthick >= ins1Th) Then
                finmaxR = ins1R + (3.5F - ins1Th) * ins2R / ins2Th + inssht
            Else
                finmaxR = 3.5F * ins1R / ins1Th + inssht
            End If
            fallins.RValue = LinearEffectiveR(finmaxR, finminR)
            'Set sections 
            finminR = fins.RValue
            finmaxR = 4.375F + inssht
            finalstd.RValue = LinearEffectiveR(finmaxR, finminR)
        Else
            ' Only the two main sections count here. The other two get zero fraction and an R of
            ' 1, so the same four-section list is built in both branches.
            fstd.Fraction = 1.0F - stdfram
            fins.Fraction = stdfram
            fallins.Fraction = 0
            fallins.RValue = 1.0F
            finalstd.Fraction = 0
            finalstd.RValue = 1.0F
        End If
        ' overall effective R-value for the ceiling is weighted average of the uninsulated
        ' and insulated parts.

        Dim lst As New SectionList()
        With lst
            .Add(fstd)
            .Add(fins)
            .Add(fallins)
            .Add(finalstd)
        End With

        ' The 1.45 is added after the multiplier, so insulation quality never scales it.
        mComp1R = lst.Rvalue * _
                    InsulQualityMult(InsulQuality) + _
                    1.45F
        mTotalR = mComp1R
    End Sub

    ''' <summary>
    ''' Example with framing 3.5 and both layers 6 thick at R 19: 3.5 is under 6, so all of layer 2
    ''' plus 2.5/6 of layer 1 counts, giving 26.92. Thick2 is only divided by when FrWidth lies
    ''' between Thick1 and Thick1 + Thick2, so it is then positive.
    ''' </summary>
    Private Function RValueOverFraming(ByVal FrWidth As Single, ByVal Thick1 As Single, _
                                        ByVal R1 As Single, ByVal Thick2 As Single, _
                                        ByVal R2 As Single) As Single
        ' Once confirmed that the frame width, W, is less than Thick1 + Thick2
        ' figures out what fraction of the framing is covered by each layer.
        ' There is no solid framing here.
        Dim W_Covered As Single

        If FrWidth >= Thick1 + Thick2 Then
            Return 0
        ElseIf FrWidth >= Thick1 Then
            W_Covered = Thick1 + Thick2 - FrWidth
            Return W_Covered / Thick2 * R2
        Else
            W_Covered = Thick1 - FrWidth
            Return R2 + W_Covered / Thick1 * R1
        End If
    End Function
    ''' <summary>
    ''' Returns the log mean, (MaxR − MinR) / ln(MaxR / MinR); 10 and 30 give 18.2. The formula is
    ''' symmetric, so swapped arguments give the same result, and equal values return early instead
    ''' of dividing 0 by 0.
    ''' </summary>
    Private Function LinearEffectiveR(ByVal MinR As Single, ByVal MaxR As Single) As Single
        If MinR <> MaxR Then
            Return (MaxR - MinR) / Math.Log(MaxR / MinR)
        End If
        Return MaxR
    End Function

#End Region

#End Region

End Class
