Imports AkWarmEnergyLibrary.EnergyConstants
Imports dataAttributes

<Serializable()> _
Public MustInherit Class Sh_BelowFloor
    Inherits ShellComponent

    ''' <summary>
    ''' Shared by both floor classes. Sh_BelowFloorPerim also calls it with an empty layer to get
    ''' the uninsulated baseline.
    ''' </summary>
    Protected Function BelowFloorCompR(ByVal insul As InsulLayer) As Single
        ' insulation + half inch wood flooring + framing layer + air film
        Return CSng(insul.Rvalue + 0.3 + 1.23F + EnergyUtil.StillAirFilmR(EnergyUtil.FlowDir.Down))
    End Function

    Public Overrides ReadOnly Property ShellCateg() As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Floor
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg() As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.Floor
        End Get
    End Property

    Public Overrides ReadOnly Property NetToGrossCateg() As ShellComponentList.NetToGrossCategory
        Get
            Return ShellComponentList.NetToGrossCategory.None
        End Get
    End Property

    ''' <summary>
    ''' Below-grade floors report their R as not affected by wind, unlike the above-grade wall.
    ''' </summary>
    Protected Overrides ReadOnly Property RisAffectedByWind() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Adds GrossArea to the Floor total in the summary row for this floor's Temp.
    ''' </summary>
    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.Floor, GrossArea)
    End Sub

End Class

''' <summary>
''' Floor centre: one insulation layer gives mComp1R, and a ground term that depends on
''' DistanceBelow is added to it.
''' </summary>
<Serializable()> _
Public Class Sh_BelowFloorCenter
    Inherits Sh_BelowFloor

    Private mDistanceBelow As Single = 0
    Public Property DistanceBelow() As Single
        Get
            Return mDistanceBelow
        End Get
        Set(ByVal value As Single)
            mDistanceBelow = value
        End Set
    End Property

    Private mInsul As New InsulLayer
    Public Property Insul() As InsulLayer
        Get
            Return mInsul
        End Get
        Set(ByVal value As InsulLayer)
            mInsul = value
        End Set
    End Property

    <CheckData()> _
    Public Sub ValidateDataBF(ByVal msgs As MessageList)
        ' -99 means no type was chosen, and -9 skips the thickness check. A -99 type with zero
        ' thickness raises both messages.
        If Insul.InsulID = -99 Then
            msgs.AddMessage("Insul.InsulID", "Please Enter an Insulation Type.  [None] is an option.")
        End If

        If Insul.InsulID <> -9 And Insul.Thickness <= 0 Then
            msgs.AddMessage("Insul.Thickness", "Please Enter an Insulation Layer Thickness Greater than 0.")
        End If
    End Sub


    ''' <summary>
    ''' The setter discards its value, so the type stays fixed.
    ''' </summary>
    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Below_grade_Floor_Center
        End Get
        Set(ByVal value As ShellComponent.ShellCompType)
        End Set
    End Property

    ''' <summary>
    ''' mComp1R must be set before UpdateTotalR reads it; calling UpdateTotalR on its own uses the
    ''' last stored component R.
    ''' </summary>
    Protected Overrides Sub UpdateRvalues()
        mComp1R = BelowFloorCompR(Insul) * EnergyUtil.InsulQualityMult(Me.InsulQuality)

        UpdateTotalR()
    End Sub

    Public Overrides Sub UpdateTotalR()
        ' At 1 or less a flat 16.54 is added. Deeper floors add 23.94 + 0.101 per unit of depth,
        ' so 4 gives 24.344 plus the component R.
        If DistanceBelow <= 1 Then
            mTotalR = Comp1R + 16.54
        Else
            mTotalR = 23.94 + 0.101 * DistanceBelow + mComp1R
        End If
    End Sub
End Class

''' <summary>
''' Perimeter floor: Insul_0to2 gives mComp1R and Insul_2to4 gives mComp2R. Optional edge insulation
''' matters only in the at-grade case.
''' </summary>
<Serializable()> _
Public Class Sh_BelowFloorPerim
    Inherits Sh_BelowFloor

    Private mDistanceBelow As Single = 0
    Public Property DistanceBelow() As Single
        Get
            Return mDistanceBelow
        End Get
        Set(ByVal value As Single)
            mDistanceBelow = value
        End Set
    End Property

    Private mEdgeInsul As Boolean = False
    Public Property EdgeInsul() As Boolean
        Get
            Return mEdgeInsul
        End Get
        Set(ByVal value As Boolean)
            mEdgeInsul = value
        End Set
    End Property

    Private mInsul_0to2 As New InsulLayer
    Public Property Insul_0to2() As InsulLayer
        Get
            Return mInsul_0to2
        End Get
        Set(ByVal value As InsulLayer)
            mInsul_0to2 = value
        End Set
    End Property

    Private mInsul_2to4 As New InsulLayer
    Public Property Insul_2to4() As InsulLayer
        Get
            Return mInsul_2to4
        End Get
        Set(ByVal value As InsulLayer)
            mInsul_2to4 = value
        End Set
    End Property

    <CheckData()> _
    Public Sub ValidateDataBF(ByVal msgs As MessageList)
        ' Each band is checked on its own, with the same rules as the centre floor.
        If Insul_0to2.InsulID = -99 Then
            msgs.AddMessage("Insul_0to2.InsulID", "Please Enter an Insulation Type for the 0' - 2' Section.  [None] is an option.")
        End If
        If Insul_2to4.InsulID = -99 Then
            msgs.AddMessage("Insul_2to4.InsulID", "Please Enter an Insulation Type for the 2' - 4' Section.  [None] is an option.")
        End If

        If Insul_0to2.InsulID <> -9 And Insul_0to2.Thickness <= 0 Then
            msgs.AddMessage("Insul_0to2.Thickness", "Please Enter an Insulation Layer Thickness greater than 0 for the 0' - 2' Section.")
        End If
        If Insul_2to4.InsulID <> -9 And Insul_2to4.Thickness <= 0 Then
            msgs.AddMessage("Insul_2to4.Thickness", "Please Enter an Insulation Layer Thickness Greater than 0 for the 2' - 4' Section.")
        End If
    End Sub

    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
        End Get
        Set(ByVal value As ShellComponent.ShellCompType)
        End Set
    End Property

    ''' <summary>
    ''' Both bands use the same quality multiplier, and UpdateTotalR needs both results set before
    ''' it runs.
    ''' </summary>
    Protected Overrides Sub UpdateRvalues()
        mComp1R = BelowFloorCompR(Insul_0to2) * EnergyUtil.InsulQualityMult(Me.InsulQuality)
        mComp2R = BelowFloorCompR(Insul_2to4) * EnergyUtil.InsulQualityMult(Me.InsulQuality)

        UpdateTotalR()
    End Sub

    Public Overrides Sub UpdateTotalR()

        ' Both branches add weighted conductances and invert the sum, and the weights total 1:
        ' 0.27 + 0.26 + 0.47 at grade, and 0.53 + 0.47 below.
        If DistanceBelow <= 1 Then
            ' at or above grade

            Dim alternativeR As Single
            Dim insulvalue As New InsulLayer
            insulvalue.InsulID = -9
            insulvalue.Thickness = 0
            Dim noInsulTotal As Single = BelowFloorCompR(insulvalue)
            ' The extra R the 0–2 band has over an uninsulated floor, after the quality
            ' multiplier.
            alternativeR = mComp1R - noInsulTotal

            ' sum of three layers: edge, 0-2, 2-4
            Dim UfAndR As Single
            ' With EdgeInsul the denominator becomes 1.667 + mComp1R, since noInsulTotal +
            ' alternativeR equals mComp1R; without it, the edge term uses the uninsulated floor.
            UfAndR = 0.27 / (1.667 + noInsulTotal + IIf(EdgeInsul, alternativeR, 0))

            UfAndR += 0.26 / (9.51 + mComp1R)
            UfAndR += 0.47000003 / (9.51 + mComp2R)
            mTotalR = 1 / UfAndR
        Else
            ' below grade

            ' below grade via the derived equations that match table
            Dim U2to4 As Single = 0.53 / (3.06 + 0.681 * DistanceBelow + mComp1R)
            ' Worked example with DistanceBelow 4 and both band R values at 10: 0.53 / 15.784 =
            ' 0.0336 and 0.47 / 21.442 = 0.0219. Their sum is 0.0555, giving a total R of about
            ' 18.0.
            U2to4 += 0.47000003 / (9.51 + 0.483 * DistanceBelow + mComp2R)
            mTotalR = 1 / U2to4
        End If
    End Sub
End Class
