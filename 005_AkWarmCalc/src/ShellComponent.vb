Imports System.ComponentModel
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports AkWarmEnergyLibrary.EnergyUtil
Imports System.Reflection
Imports AkWarmEnergyLibrary
Imports DataAttributes

#Region "Properties of Shell Components"
''' <summary>
''' Shell components hold one piece of a house's outer envelope (its size expression, indoor
''' temperature zone, insulation quality and R-values) and turn those inputs into areas, heat-loss
''' coefficients and solar gain. ShellComponentList.Calculate first builds a per-zone area summary
''' from every component, derives wall and ceiling net-to-gross multipliers from the window and door
''' area, then hands each component its multiplier through ShellComponent.Calculate. That call
''' refreshes R-values unless they were set by hand and copies the results into Output. The list's
''' summaries (UA, solar, R-value) read NetArea and TotalR, so they reflect the last Calculate.
''' ListComponents runs Calculate itself before building its text.
''' </summary>
<Serializable()> _
<XmlInclude(GetType(Sh_BelowFloorPerim))> _
<XmlInclude(GetType(Sh_CeilingAttic))> _
<XmlInclude(GetType(Sh_Window))> _
<XmlInclude(GetType(Sh_CeilingCathedral))> _
<XmlInclude(GetType(Sh_AboveWall))> _
<XmlInclude(GetType(Sh_BelowFloorCenter))> _
<XmlInclude(GetType(Sh_AboveFloor))> _
<XmlInclude(GetType(Sh_GarageDoor))> _
<XmlInclude(GetType(Sh_ExternalDoor))> _
<XmlInclude(GetType(Sh_BelowWall))> _
Public MustInherit Class ShellComponent
    Inherits SmartObject

    'common properties
    Private mID As Int16 = 0
    Private mIDname As String = "House"
    Private mTemp As IndoorTemp = ShellComponent.IndoorTemp.Living_Space
    Private mSize As New ArithExpression
    Private mShape As New AreaCalculatorShape
    Private mInsulQuality As EnergyUtil.InsulationQuality = EnergyUtil.InsulationQuality.OK
    ''' <summary>
    ''' When true, Calculate skips UpdateRvalues, so values stored through SetComp1R, SetComp2R or
    ''' SetTotalR are kept.
    ''' </summary>
    Private mRvaluesManuallySet As Boolean = False
    Private mShellImprovement As New ImprovementInputs

    ''' <summary>
    ''' Snapshot of the computed values; it holds only what the most recent Calculate copied in and
    ''' goes stale after inputs change.
    ''' </summary>
    Public Output As New ShellComponent_out

    ''' <summary>
    ''' Stays 1 until Calculate or SetNetToGrossMult runs, so NetArea equals GrossArea before the
    ''' list has been calculated.
    ''' </summary>
    Private mNetToGrossMult As Single = 1
    ''' <summary>
    ''' ShellR in the list also returns -99 when it finds nothing, so -99 means "no value"
    ''' throughout.
    ''' </summary>
    Protected mComp1R As Single = -99 '-99 is dummy value
    Protected mComp2R As Single = -99
    Protected mTotalR As Single = -99

    'common vars
    Public Enum LeakageAmount
        Tight
        Average
        Leaky
    End Enum

    Public Enum FramingType
        Standard
        Advanced
    End Enum

    Public Enum IndoorTemp
        <EnumDescription("Living Space")> Living_Space
        ''' <summary>
        ''' The member name differs from its display text; code compares against Cool while users
        ''' see Garage.
        ''' </summary>
        <EnumDescription("Garage")> Cool
    End Enum

    'MustOverride
    Public MustOverride Property CompTypeID As ShellCompType
    Public MustOverride ReadOnly Property ShellCateg As ShellComponentList.ShellCategory
    Public MustOverride ReadOnly Property UAcateg As ShellComponentList.UAcategory
    Public MustOverride ReadOnly Property NetToGrossCateg As ShellComponentList.NetToGrossCategory
    Public MustOverride Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of IndoorTemp, ShellComponentList.AreaCategory))
    Protected MustOverride Sub UpdateRvalues()
    ''' <summary>
    ''' When true, UA swaps the moving air film at 15 for the film at the actual surface wind.
    ''' </summary>
    Protected MustOverride ReadOnly Property RisAffectedByWind As Boolean

    Sub New()
        'initialize here so that it can be overridden
    End Sub

    'Common Properties
    Property ID() As Short
        Get
            Return mID
        End Get
        Set(ByVal Value As Short)
            mID = Value
        End Set
    End Property

    <NotZeroLengthAttribute(Message:="Please Enter an ID Name for this Component.")>
    Property IDname() As String
        Get
            Return mIDname
        End Get
        Set(ByVal Value As String)
            mIDname = Value
        End Set
    End Property

    Property Temp() As IndoorTemp
        Get
            Return mTemp
        End Get
        Set(ByVal Value As IndoorTemp)
            mTemp = Value
        End Set
    End Property

    Property Size() As ArithExpression
        Get
            Return mSize
        End Get
        Set(ByVal Value As ArithExpression)
            mSize = Value
        End Set
    End Property

    Property Shape() As AreaCalculatorShape
        Get
            Return mShape
        End Get
        Set(ByVal Value As AreaCalculatorShape)
            mShape = Value
        End Set
    End Property

    Property InsulQuality() As EnergyUtil.InsulationQuality
        Get
            Return mInsulQuality
        End Get
        Set(ByVal Value As EnergyUtil.InsulationQuality)
            mInsulQuality = Value
        End Set
    End Property

    Property RvaluesManuallySet() As Boolean
        Get
            Return mRvaluesManuallySet
        End Get
        Set(ByVal Value As Boolean)
            mRvaluesManuallySet = Value
        End Set
    End Property

    Property ShellImprovement() As ImprovementInputs
        Get
            Return mShellImprovement
        End Get
        Set(ByVal value As ImprovementInputs)
            mShellImprovement = value
        End Set
    End Property

    'special functions for data validation
    <CheckData()>
    Public Sub ValidateData(ByVal msgs As MessageList)
        ' Below-grade walls are exempt from this area check.
        If CompTypeID <> ShellCompType.Below_grade_Wall Then
            ' The expression text is checked first, case-insensitively, so a malformed expression
            ' reports only the expression message and not the missing-area one.
            If Size.Subtotals.ToLower.Contains("error") Then
                msgs.AddMessage("Size", "Please enter a valid expression for the area of this component.")
            ElseIf Size.Value <= 0 Then
                msgs.AddMessage("Size", "Please enter the area of the shell component.")
            End If
        End If
    End Sub

    Public Overridable ReadOnly Property GrossArea As Single
        Get
            Return Size.Value
        End Get
    End Property

    Public Sub SetNetToGrossMult(ByVal ntg As Single)
        mNetToGrossMult = ntg
    End Sub

    Public ReadOnly Property NetArea As Single
        Get
            Return GrossArea * mNetToGrossMult
        End Get
    End Property

    ''' <summary>
    ''' Zero by default, so a subclass that does not override this adds nothing to the list's solar
    ''' totals.
    ''' </summary>
    Public Overridable Function SHGC(ByVal windspeed As Single) As Single
        Return 0
    End Function

    Public Sub Calculate(ByVal NetToGrossMult As Single)
        mNetToGrossMult = NetToGrossMult

        ' UpdateRvalues runs before the Output copy so Comp1R, Comp2R and TotalR reflect current
        ' inputs.
        If Not RvaluesManuallySet Then UpdateRvalues()

        Output.GrossArea = GrossArea
        Output.NetArea = NetArea
        Output.Comp1R = Comp1R
        Output.Comp2R = Comp2R
        Output.TotalR = TotalR
        ' Output stores the SHGC at wind speed 15, the same reference speed UA uses.
        Output.SHGC = SHGC(15)
    End Sub

    Public ReadOnly Property Comp1R As Single
        Get
            Return mComp1R
        End Get
    End Property

    Public Sub SetComp1R(ByVal Rvalue As Single)
        mComp1R = Rvalue
    End Sub

    Public ReadOnly Property Comp2R As Single
        Get
            Return mComp2R
        End Get
    End Property

    Public Sub SetComp2R(ByVal Rvalue As Single)
        mComp2R = Rvalue
    End Sub

    Public ReadOnly Property TotalR As Single
        Get
            Return mTotalR
        End Get
    End Property

    Public Sub SetTotalR(ByVal Rvalue As Single)
        mTotalR = Rvalue
    End Sub

    Public Overridable Sub UpdateTotalR()
        ' By default the total is component 1 alone; subclasses with a second layer can override
        ' this.
        mTotalR = mComp1R
    End Sub

    Public Function UA(ByVal SurfaceWind As Single) As Single
        Dim windTotalR As Single

        If RisAffectedByWind Then
            ' At a surface wind of 15 this difference is zero, so stored R-values are taken at
            ' that speed. Example: NetArea 800 and TotalR 19 with no wind effect gives 800 / 19 ≈
            ' 42.1.
            windTotalR = MovingAirFilmR(SurfaceWind) - MovingAirFilmR(15)
        Else
            windTotalR = 0
        End If
        Return NetArea / (TotalR + windTotalR)
    End Function

    Public ReadOnly Property BoilerplateCategory As String
        Get
            Select Case CompTypeID
                Case Is = ShellCompType.Ceiling_with_Attic
                    Return "attic"
                Case Is = ShellCompType.Cathedral_Ceiling
                    Return "cathedral"
                Case Is = ShellCompType.External_Door
                    Return "extdoor"
                Case Is = ShellCompType.Garage_Door
                    Return "gardoor"
                Case Is = ShellCompType.Above_grade_Floor
                    Return "abvfloor"
                ' Both below-grade floor kinds share one category string.
                Case Is = ShellCompType.Below_grade_Floor_Perimeter, ShellCompType.Below_grade_Floor_Center
                    Return "blwfloor"
                Case Is = ShellCompType.Above_grade_Wall
                    Return "abvwall"
                Case Is = ShellCompType.Below_grade_Wall
                    Return "blwwall"
                Case Is = ShellCompType.Window
                    Return "window"
                Case Else
                    Return "none"
            End Select
        End Get
    End Property

    Public Enum ShellCompType
        <EnumDescription("Above Grade Wall")> Above_grade_Wall
        <EnumDescription("Below Grade Wall")> Below_grade_Wall
        <EnumDescription("Exterior Door")> External_Door
        <EnumDescription("Garage Door")> Garage_Door
        <EnumDescription("Window")> Window
        <EnumDescription("Ceiling with Attic")> Ceiling_with_Attic
        <EnumDescription("Cathedral Ceiling")> Cathedral_Ceiling
        <EnumDescription("Above Grade Floor")> Above_grade_Floor
        <EnumDescription("Below Grade Floor Perimeter")> Below_grade_Floor_Perimeter
        <EnumDescription("Below Grade Floor Center")> Below_grade_Floor_Center
    End Enum
End Class


<Serializable()> _
Public Class ShellComponent_out
    Inherits SmartObject

    Public GrossArea As Single = 0
    Public NetArea As Single = 0
    Public Comp1R As Single = 0
    Public Comp2R As Single = 0
    Public TotalR As Single = 0
    Public SHGC As Single = 0

End Class
#End Region

#Region "ShellComponentList"

<Serializable()> _
Public Class ShellComponentList
    Inherits List(Of ShellComponent)

    Public Structure ShellRsummary
        Public FloorR As Single
        Public FloorHasGroundR As Boolean
        Public WallDoorR As Single
        Public WallHasGroundR As Boolean
        Public WindowR As Single
        Public CeilingR As Single
    End Structure

    Public Enum ShellCategory
        Wall
        Door
        Window
        Ceiling
        Floor
    End Enum

    Public Enum SolarSource
        Window
        WallDoor
    End Enum

    Public Enum UAcategory
        WallDoor
        Window
        Ceiling
        Floor
    End Enum

    Public Enum NetToGrossCategory
        Wall
        Ceiling
        None
    End Enum

    Public Enum AreaCategory
        AbWall
        BlwWall
        Door
        WinWall
        WinCeiling
        Ceiling
        Floor
        AbBlwWall
        ExtDoor
        GarageDoor
    End Enum

    Public Enum Season
        Heating
        Cooling
    End Enum

    ''' <summary>
    ''' List.Find returns Nothing when no ID matches and the first match when IDs repeat.
    ''' </summary>
    Public Function GetFromID(ByVal id As Short) As ShellComponent
        Return Find(Function(sh As ShellComponent) sh.ID = id)
    End Function

    Sub Calculate()
        ' Multipliers are kept per indoor zone, so garage walls and living-space walls get
        ' separate ratios.
        Dim NetToGrossMult As New SingleDictionary2Key(Of ShellComponent.IndoorTemp, NetToGrossCategory)
        Dim AreaSummary = DetailedAreaSummary()

        'characterize any openings for this component
        For Each temp As ShellComponent.IndoorTemp In NetToGrossMult.Keys
            'net-to-gross ratio of wall
            Dim wallArea = AreaSummary(temp)(AreaCategory.AbWall)
            ' Example: 1000 wall area with 150 window and 50 door gives (1000 - 150 - 50) / 1000 =
            ' 0.8. A zone with no wall area gets 0 instead of dividing by zero.
            If wallArea > 0 Then
                NetToGrossMult(temp)(NetToGrossCategory.Wall) = (wallArea - AreaSummary(temp)(AreaCategory.WinWall) - AreaSummary(temp)(AreaCategory.Door)) / wallArea
            Else
                NetToGrossMult(temp)(NetToGrossCategory.Wall) = 0
            End If
            'net-to-gross ratio of ceiling
            Dim ceilingArea = AreaSummary(temp)(AreaCategory.Ceiling)
            If ceilingArea > 0 Then
                ' Example: 800 ceiling area with 40 ceiling window area gives (800 - 40) / 800 =
                ' 0.95.
                NetToGrossMult(temp)(NetToGrossCategory.Ceiling) = (ceilingArea - AreaSummary(temp)(AreaCategory.WinCeiling)) / ceilingArea
            Else
                NetToGrossMult(temp)(NetToGrossCategory.Ceiling) = 0
            End If

            ' Components outside the wall and ceiling categories keep their full gross area.
            NetToGrossMult(temp)(NetToGrossCategory.None) = 1

        Next


        'set the component net-to-gross ratio, then call calculate on the component
        For Each sh In Me
            ' The multiplier is picked by the component's own zone and net-to-gross category, so a
            ' window or floor (category None) gets 1.
            Dim gross As Single = NetToGrossMult(sh.Temp)(sh.NetToGrossCateg)
            sh.Calculate(gross)
        Next

    End Sub

    ''' <summary>
    ''' Sums gross area by broad shell category, ignoring zone; DetailedAreaSummary instead lets
    ''' each subclass place itself.
    ''' </summary>
    Public Function AreaSummary() As SingleDictionary(Of ShellCategory)
        Dim summary As New SingleDictionary(Of ShellCategory)
        For Each sh In Me
            summary.AddTo(sh.ShellCateg, sh.GrossArea)
        Next
        Return summary
    End Function

    Public Function DetailedAreaSummary() As SingleDictionary2Key(Of ShellComponent.IndoorTemp, AreaCategory)
        Dim summary As New SingleDictionary2Key(Of ShellComponent.IndoorTemp, AreaCategory)
        For Each sh In Me
            sh.AddToAreaSummary(summary)
        Next
        Return summary
    End Function

    ''' <summary>
    ''' Share of above-grade wall plus ceiling area in the cool zone. Example: 300 cool and 1700
    ''' living gives 300 / 2000 = 0.15; it returns 0 when both are empty.
    ''' </summary>
    Public Function CoolAbAreaFrac() As Single
        Dim summary = DetailedAreaSummary()
        Dim cArea = summary(ShellComponent.IndoorTemp.Cool)(AreaCategory.AbWall) + summary(ShellComponent.IndoorTemp.Cool)(AreaCategory.Ceiling)
        Dim lArea = summary(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.AbWall) + summary(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.Ceiling)
        If cArea + lArea > 0 Then
            Return cArea / (cArea + lArea)
        Else
            Return 0
        End If
    End Function

    Public Function AboveGradeWallArea() As Single
        Dim summary = DetailedAreaSummary()
        ' Counts both zones and includes the AbBlwWall category as well as AbWall.
        Dim Area = summary(ShellComponent.IndoorTemp.Cool)(AreaCategory.AbWall) + summary(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.AbWall) + summary(ShellComponent.IndoorTemp.Cool)(AreaCategory.AbBlwWall) + summary(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.AbBlwWall)
        Return Area
    End Function

    Public Function UAsummary(ByVal SurfaceWind As Single) As SingleDictionary2Key(Of ShellComponent.IndoorTemp, UAcategory)
        Dim summary As New SingleDictionary2Key(Of ShellComponent.IndoorTemp, UAcategory)
        For Each sh In Me
            ' UA values are summed per zone and UA category, using the given surface wind for
            ' components that are affected by wind.
            summary(sh.Temp).AddTo(sh.UAcateg, sh.UA(SurfaceWind))
        Next
        Return summary
    End Function

    'the order of keys is solar heat source, surface orientation
    Public Function SolarArea(ByVal SurfaceWind As Single, ByVal CondxSeason As Season) As SingleDictionary2Key(Of SolarSource, Sh_Window.SurfaceOrientation)
        Dim summary As New SingleDictionary2Key(Of SolarSource, Sh_Window.SurfaceOrientation)
        Dim WinExt As Single
        Dim WinIntShade As Single
        Dim WallDoorExt As Single
        Dim ExposedArea As Single = 0
        Dim ExposedShadedArea As Single = 0
        ' Only windows feed the window part; each adds NetArea × SHGC × exterior shade multiplier
        ' × interior shade fraction for the chosen season, keyed by orientation.
        For Each sh In FindAll(Function(x) x.CompTypeID = ShellComponent.ShellCompType.Window)
            Dim win = DirectCast(sh, Sh_Window)
            WinExt = ExternalShadeMult(win.Shading)
            WinIntShade = IIf(CondxSeason = Season.Heating, win.InteriorShadeFracHeating, win.InteriorShadeFracCooling)
            summary(SolarSource.Window).AddTo(win.Orientation, win.NetArea * win.SHGC(SurfaceWind) * WinExt * WinIntShade)
            ' Horizontal windows are left out of the shading average that is later applied to
            ' walls and doors.
            If win.Orientation <> Sh_Window.SurfaceOrientation.Horizontal Then
                ExposedShadedArea = ExposedShadedArea + win.NetArea * WinExt
                ExposedArea = ExposedArea + win.NetArea
            End If
        Next
        If ExposedArea > 0 Then
            ' Area-weighted exterior shading of the non-horizontal windows. Example: 100 area at
            ' 0.8 and 50 area at 0.5 gives (80 + 25) / 150 = 0.7. With no such windows, moderate
            ' shading is used.
            WallDoorExt = ExposedShadedArea / ExposedArea
        Else
            WallDoorExt = ExternalShadeMult(Sh_Window.ExternalShading.Moderate)
        End If

        For Each sh In Me
            Select Case sh.CompTypeID
                Case Is = ShellComponent.ShellCompType.Above_grade_Wall, ShellComponent.ShellCompType.Below_grade_Wall, ShellComponent.ShellCompType.External_Door, ShellComponent.ShellCompType.Garage_Door
                    ' Wall and door gain is spread by a fixed split: 75% to not-south and 25% to
                    ' south. Example: a gain of 40 adds 30 and 10.
                    Dim sol = sh.NetArea * sh.SHGC(SurfaceWind) * WallDoorExt
                    summary(SolarSource.WallDoor).AddTo(Sh_Window.SurfaceOrientation.Not_South, 0.75 * sol)
                    summary(SolarSource.WallDoor).AddTo(Sh_Window.SurfaceOrientation.South, 0.25 * sol)
            End Select
        Next

        Return summary
    End Function

    'for Housing assignment
    Public ReadOnly Property GarageSize As Integer
        Get
            Dim Area As Single = 0
            ' Sums gross garage door area and divides by 58. The Single result is converted to
            ' Integer on return by rounding, so 150 / 58 ≈ 2.59 becomes 3.
            For Each sh In FindAll(Function(x) x.CompTypeID = ShellComponent.ShellCompType.Garage_Door)
                Area = Area + sh.GrossArea
            Next
            Return Area / 58
        End Get
    End Property

    'for air leakage calculations
    Public ReadOnly Property WinWallRatio As Single
        Get
            Dim ws = DetailedAreaSummary()
            ' Only the living-space zone counts. Example: 150 window area over 1000 AbWall plus
            ' 200 AbBlwWall gives 0.125; an empty wall gives 0.
            Dim WallArea As Single = ws(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.AbWall) + ws(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.AbBlwWall)
            If WallArea <> 0 Then
                Return ws(ShellComponent.IndoorTemp.Living_Space)(AreaCategory.WinWall) / WallArea
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property SouthWindowArea As Single
        Get
            Dim Area As Single = 0
            For Each sh In FindAll(Function(x) x.CompTypeID = ShellComponent.ShellCompType.Window)
                Dim win = DirectCast(sh, Sh_Window)
                ' Uses gross area, so the net-to-gross multiplier does not affect this total.
                If win.Orientation = Sh_Window.SurfaceOrientation.South Then Area += win.GrossArea
            Next
            Return Area
        End Get
    End Property

    Function RvalueSummary() As ShellRsummary
        Dim Rs As ShellRsummary
        ' Each group's R is an area-weighted effective value from ShellR; a group with no
        ' components reports -99.
        Rs.FloorR = ShellR({ShellComponent.ShellCompType.Above_grade_Floor, ShellComponent.ShellCompType.Below_grade_Floor_Center, ShellComponent.ShellCompType.Below_grade_Floor_Perimeter})
        Rs.WallDoorR = ShellR({ShellComponent.ShellCompType.Above_grade_Wall, ShellComponent.ShellCompType.Below_grade_Wall, ShellComponent.ShellCompType.External_Door, ShellComponent.ShellCompType.Garage_Door})
        Rs.WindowR = ShellR({ShellComponent.ShellCompType.Window})
        Rs.CeilingR = ShellR({ShellComponent.ShellCompType.Cathedral_Ceiling, ShellComponent.ShellCompType.Ceiling_with_Attic})
        ' The ground flags record whether any below-grade floor or wall exists, independent of the
        ' R-values.
        Rs.FloorHasGroundR = Exists(Function(sh) New ShellComponent.ShellCompType() {ShellComponent.ShellCompType.Below_grade_Floor_Center, ShellComponent.ShellCompType.Below_grade_Floor_Perimeter}.Contains(sh.CompTypeID))
        Rs.WallHasGroundR = Exists(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.Below_grade_Wall)
        Return Rs
    End Function

    ''' <summary>
    ''' Returns total area over total UA at wind 15, which is the inverse of the area-weighted
    ''' U-value.
    ''' </summary>
    Private Function ShellR(ByVal comptype() As ShellComponent.ShellCompType)
        Dim loss As Single = 0
        Dim flow As Single = 0
        For Each sh In FindAll(Function(x) comptype.Contains(x.CompTypeID))
            If sh.Temp = ShellComponent.IndoorTemp.Living_Space Then
                loss += sh.UA(15)
                flow += sh.NetArea
            Else
                ' Cool-zone components count at 0.57 of both their UA and their area. Example:
                ' living 800 area with UA 40 plus garage 200 area with UA 20 gives 914 / 51.4 ≈
                ' 17.8.
                loss += 0.57 * sh.UA(15)
                flow += 0.57 * sh.NetArea
            End If
        Next
        If loss > 0 Then
            Return flow / loss
        Else
            Return -99
        End If
    End Function

    Function ListComponents() As String
        ' Recalculates first so the listed R-values and areas match the current inputs.
        Calculate()
        Dim response As String = ""
        For Each sh In Me
            ' The U-value printed is 1 / TotalR of the whole assembly.
            response += String.Format("Type: {0:G}, Name: {1}, GrArea: {2:0}, R-value: {3:0.00}, U-value: {4:0.000}" & vbCrLf, sh.CompTypeID, sh.IDname, sh.GrossArea, sh.TotalR, 1.0 / sh.TotalR)
            If sh.CompTypeID = ShellComponent.ShellCompType.Window Then
                Dim win = DirectCast(sh, Sh_Window)
                response += String.Format("    SHGC: {0:0.000}, Interior Shade Cooling: {1:0.00}, Int Shade Heating: {2:0.00}" & vbCrLf, win.SHGC(15), win.InteriorShadeFracCooling, win.InteriorShadeFracHeating)
            End If
            If sh.CompTypeID = ShellComponent.ShellCompType.Below_grade_Wall Then
                Dim wall = DirectCast(sh, Sh_BelowWall)
                ' Below-grade walls also list a U-value from component 1 alone and whether they
                ' are crawl-space or basement walls.
                response += String.Format("    Assembly U-value: {0:0.000}, {1}", 1.0 / wall.Comp1R, IIf(wall.IsCrawlWall, "Crawl Wall", "Basement Wall")) & vbCrLf
            End If
        Next

        Return response
    End Function

End Class

#End Region
