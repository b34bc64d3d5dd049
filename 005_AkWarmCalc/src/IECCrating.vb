Imports System.Text
Imports System.IO

''' <summary>
''' Produces the rating in one call to Rate. Rate builds a reference home and a standardized
''' proposed home from the same input home and runs a separate EnergyCalc on each. DetermineLoads
''' then fills mTaxCrLoad, and the savings and pass properties read those stored loads, so Rate must
''' run before any of them is read.
''' </summary>
Public Class IECCrating
#Region "Declarations"
    ''' <summary>
    ''' U-factors are turned into R-values by taking the reciprocal before they are passed to
    ''' SetComp1R. For example, 1/0.059 gives about R-16.9 for a basement wall.
    ''' </summary>
    Private Const U_FENESTRATION As Single = 0.35                        ' from WA Law Chap. 51-11 Washington State Energy Code (WSEC) for Residences 2009 C402.4.4
    Private Const U_SKYLIGHT As Single = 0.6                        'WSEC
    Private Const U_CEILING As Single = 0.026                             ' per WSU.
    Private Const U_FRAME_WALL As Single = 0.057                          ' U=0.023 in 1999 AkWarm Exh D, Table D-1, but values on the Dept of Energy's worksheet for IECC qualification are 0.02 to 0.06 for multifamily (seems high). U-factor of 0.044 specified in the WSU Energy Star checklist, 0.057 in the WSEC
    Private Const U_MASS_WALL As Single = 0.057                             ' same as U_FRAME_WALL (1999 Akwarm used 0.041 in Exh D, Table D-1)
    Private Const U_FLOOR As Single = 0.033                                ' WSEC 2009 C402.4.3
    Private Const U_BASEMENT_WALL As Single = 0.059                    ' Values on the Dept of Energy's worksheet for IECC qualification are 0.03 to 0.054. But in AkWarm Exh D, Table D-1, U-Factor for heated basement wall is 0.027 with R-20 and 0.032 with R-30. These values seem better than 0.059 from WSU's Energy Star checklist. 0.059 = R-17
    Private Const U_CRAWL_WALL As Single = 0.065                        ' Values on the Dept of Energy's worksheet for IECC qualification are 0.03 to 0.054. But in AkWarm Exh D, Table D-1, U-Factor for heated/insulated wall is 0.027 with R-20 and 0.032 with R-30. These values seem better than 0.059 from WSU's Energy Star checklist.
    ''' <summary>
    ''' Sets the size of the single reference door. The same area is also subtracted from the
    ''' above-grade wall area when the reference glazing is capped.
    ''' </summary>
    Private Const DOOR_AREA As Single = 40                        ' sq. ft.
    ''' <summary>
    ''' Applied to floor area plus conditioned garage area. For example, 2000 ft2 times 0.18 gives
    ''' 360 ft2 of reference glazing before the below-grade and common-wall corrections.
    ''' </summary>
    Private Const GLAZING_FRAC As Single = 0.18
    Private Const GLAZING_SHGC As Single = 0.4
    ''' <summary>
    ''' Both the reference and the proposed windows get these two fractions, so interior window
    ''' treatments never differ between the two models.
    ''' </summary>
    Private Const GLAZING_INTERIOR_SHADE_HEATING As Single = 0.85 ' interior shading coefficient set to 0.85, for calculating heating load
    Private Const GLAZING_INTERIOR_SHADE_COOLING As Single = 0.7   'for cooling load
    ''' <summary>
    ''' Also used in DetermineLoads to rescale the normalized load when the reference home shows no
    ''' fuel use for an end use.
    ''' </summary>
    Private Const REF_DISTRIB_EFFIC As Single = 0.8               ' per WSU: use 80% for non-ducted heat, 80% for ducted heat, 90% for boiler w/base board, 90% for boiler w/ radiant floor. See also D.9 of 2012 Bonneville code manual.
    ''' <summary>
    ''' Both homes get these setpoints with no setback, so thermostat habits never count toward the
    ''' savings.
    ''' </summary>
    Private Const HEATING_SETPOINT As Single = 68
    Private Const COOLING_SETPOINT As Single = 78
    Private Const STD_FURNACE_GAS As Single = 0.78
    Private Const STD_BOILER_GAS As Single = 0.8
    Private Const STD_HEAT_PUMP_HSPF As Single = 7.7 'from Reg Impact Analysis
    Public Const STD_AC_SEER As Single = 13             ' bumped up from 10 per WSU.
    Private Const STD_DHW_GAS As Single = 0.594         ' min EF for DHW of 50 gallons and less, based on 2009 WA State Energy Code which states 0.60 - (0.0019 * insulated volume in gallons); set equal to Table 404.2 of 2012 WSEC
    Private Const STD_DHW_OIL As Single = 0.5292        ' min EF for DHW of 50 gallons and less, based on 2009 WA State Energy Code which states 0.60 - (0.0019 * insulated volume in gallons); set equal to Table 404.2 of 2012 WSEC
    Private Const STD_DHW_ELEC As Single = 0.904        ' min EF for DHW of 50 gallons and less, based on 2009 WA State Energy Code; set equal to Table 404.2 of WSEC
    ''' <summary>
    ''' Compared against TotalSavingsFrac after it is rounded to four decimals, so 0.49995 rounds to
    ''' 0.5 and passes.
    ''' </summary>
    Public Const MIN_ENERGY_SAVINGS As Double = 0.5        ' =50%; assume this is regulated energy savings (vs. savings from heating load) per WSU
    Public Const MIN_ENVELOPE_SAVINGS As Double = 0.1       ' 10%, from Reg Impact Analysis
    ''' <summary>
    ''' Loads are keyed first by load type and then by end use. Every value stored by DetermineLoads
    ''' is the calculator total divided by 1,000,000. The savings properties sum the end uses under
    ''' one load type.
    ''' </summary>
    Private mTaxCrLoad As New SingleDictionary2Key(Of TaxCrLoadType, TaxCrEndUse)
    ''' <summary>
    ''' Reference holds the reference home's loads. Qualifying holds the proposed home's loads.
    ''' QualifyingNormalized holds the proposed loads adjusted by the equipment-efficiency
    ''' normalization in DetermineLoads.
    ''' </summary>
    Public Enum TaxCrLoadType
        Reference = 0
        Qualifying = 1
        QualifyingNormalized = 2
    End Enum
    ''' <summary>
    ''' DetermineLoads walks these values in declared order: primary heat, secondary heat, then
    ''' cooling.
    ''' </summary>
    Public Enum TaxCrEndUse
        SpaceHeatingPrimary = 0
        SpaceHeatingSecondary = 1
        SpaceCooling = 2
    End Enum
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Order matters here. The reference home is built first because ProposedHome copies its
    ''' leakage, cooling system and water heater. DetermineLoads needs both calculations done. Files
    ''' are written last, so a file error surfaces only after the loads are already stored.
    ''' </summary>
    Public Sub Rate(ByVal hm As HomeInputs)
        Dim refHm As HomeInputs = ReferenceHome(hm)
        Dim proHm As HomeInputs = ProposedHome(hm, refHm)
        Dim refCalc As New EnergyCalc
        Dim proCalc As New EnergyCalc

        ' Both calculations use identical flag arguments so that their results stay comparable.
        refCalc.Calculate(refHm, False, False, False, True)
        proCalc.Calculate(proHm, False, False, False, True)
        Me.DetermineLoads(refCalc, proCalc)

        WriteDebugData(hm, refHm, proHm)
    End Sub
#End Region
#Region "Public Properties"
    Public ReadOnly Property TaxCrLoad() As SingleDictionary2Key(Of TaxCrLoadType, TaxCrEndUse)
        Get
            Return Me.mTaxCrLoad
        End Get
    End Property
    '    -Computes tot energy savings as percentage of ref home heating load
    Public ReadOnly Property TotalSavingsFrac() As Double
        Get
            ' For example, a normalized sum of 40 against a reference sum of 100 gives 1 - 0.4 =
            ' 0.6, or 60% savings.
            Dim load As Double = 1.0 - Me.TaxCrLoad.Item(TaxCrLoadType.QualifyingNormalized).Sum / Me.TaxCrLoad.Item(TaxCrLoadType.Reference).Sum
            Return Math.Round(load, 4)
        End Get
    End Property
    Public ReadOnly Property EnvelopeSavingsFrac() As Double
        Get
            ' Uses the un-normalized proposed loads, so only the shell and the standardized
            ' settings drive this fraction. For example, 85 against 100 gives 0.15, which passes
            ' the 0.10 minimum.
            Dim load As Double = 1.0 - Me.TaxCrLoad.Item(TaxCrLoadType.Qualifying).Sum / Me.TaxCrLoad.Item(TaxCrLoadType.Reference).Sum
            Return Math.Round(load, 4)
        End Get
    End Property
    Public ReadOnly Property TotalSavingsPass() As Boolean
        Get
            Return IIf(TotalSavingsFrac >= MIN_ENERGY_SAVINGS, True, False)
        End Get
    End Property
    Public ReadOnly Property EnvelopeSavingsPass() As Boolean
        Get
            Return IIf(EnvelopeSavingsFrac >= MIN_ENVELOPE_SAVINGS, True, False)
        End Get
    End Property
    ' determine if home qualifies for rebate
    Public ReadOnly Property Qualifies() As Boolean
        Get
            ' Both tests must pass. Because And does not short-circuit, both properties are
            ' evaluated.
            Return IIf(Me.TotalSavingsPass And Me.EnvelopeSavingsPass, True, False)
        End Get
    End Property
#End Region
#Region "Private Methods"
    'Inputs: hm, Proposed Home
    'Returns: refHm, Reference Home
    'Converts a clone of an Existing or Proposed Home to a Reference Home by re-setting
    '  values that are specified in the code-compliant reference home.
    Private Function ReferenceHome(ByVal hm As HomeInputs) As HomeInputs
        ' All reference changes are made on the object returned by Clone rather than on hm.
        Dim refHm As HomeInputs = DirectCast(hm.Clone, HomeInputs)
        ' Every external door and garage door is dropped and replaced by one reference door of
        ' DOOR_AREA.
        refHm.ShellComponents.RemoveAll(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.External_Door)
        refHm.ShellComponents.RemoveAll(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.Garage_Door)
        'Remove exterior door and window from hm, then add reference door and windows
        Dim refDoor As Sh_ExternalDoor = New Sh_ExternalDoor
        With refDoor                 ' Create reference door
            .IDname = "Reference Doors"
            .Size.Expression = CStr(DOOR_AREA)
            .Temp = ShellComponent.IndoorTemp.Living_Space
            ' U-0.35 becomes R of about 2.857. Every reference component follows the same
            ' sequence: set Comp1 R, set Comp2 R to -99, then call UpdateTotalR.
            .SetComp1R((1 / 0.35))                       ' Enter U-0.35 values
            .SetComp2R(-99)
            .UpdateTotalR()
            .RvaluesManuallySet = True
        End With
        refHm.ShellComponents.Add(refDoor)            ' Add the door to the ref home
        ' Existing windows are replaced by one south and one non-south reference window, sized
        ' below.
        refHm.ShellComponents.RemoveAll(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.Window) ' Remove any existing window(s)
        '
        ' Set glazing areas for new windows
        Dim totArea As Single = refHm.FloorArea.Value + refHm.GarageArea.Value          ' ft2
        Dim totWindowArea As Single = totArea * GLAZING_FRAC                          ' Reference home w/ speced glazing fraction
        Dim totBelowWallArea As Single = 0                                  ' ft2
        Dim aboveWallArea As Single
        ' Correct glazing area if home has large below-grade walls
        Dim bwall As Sh_BelowWall
        ' Only the buried part of each non-crawl below-grade wall is counted. For example, a 1000
        ' ft2 basement wall with AboveFraction 0.25 adds 750 ft2.
        For Each bwall In refHm.ShellComponents.FindAll(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.Below_grade_Wall)
            If Not bwall.IsCrawlWall Then
                totBelowWallArea = totBelowWallArea + bwall.GrossArea * (1.0 - bwall.AboveFraction)
            End If
        Next
        aboveWallArea = refHm.ShellComponents.AboveGradeWallArea
        If totBelowWallArea > 0 Then
            ' Buried wall counts at half weight. For example, 1200 ft2 above grade with 800 ft2
            ' buried gives 1200/(1200+400) = 0.75, which cuts 360 ft2 of glazing to 270 ft2.
            totWindowArea = totWindowArea * (aboveWallArea / (aboveWallArea + 0.5 * totBelowWallArea))
        End If
        ' Reduce glazing area for homes with shared (common) walls
        If refHm.CommonWallArea.Value > 0 Then              ' The EnergyCalc object reports a total (not per-unit) shared area from the input object
            Dim term As Single
            ' The ratio is floored at 0.56. For example, 1000 ft2 of exterior wall with 1000 ft2
            ' of common wall gives 0.5, which is raised to 0.56.
            term = aboveWallArea / (aboveWallArea + refHm.CommonWallArea.Value)
            If term < 0.56 Then
                term = 0.56
            End If
            totWindowArea = totWindowArea * term
        End If
        ' Caps the glazing so that windows plus the reference door fit within the above-grade wall
        ' area.
        totWindowArea = Math.Min(totWindowArea, aboveWallArea - DOOR_AREA)
        '
        Dim winS As Sh_Window = New Sh_Window
        Dim winN As Sh_Window = New Sh_Window
        With winS                    ' Create South window in ref home
            .IDname = "Ref South Windows"
            .Orientation = Sh_Window.SurfaceOrientation.South
            ' South glazing gets 25% of the reference total and non-south gets the remaining 75%,
            ' so the two windows together equal totWindowArea.
            .Size.Expression = Str(totWindowArea * 0.25)
            .Temp = ShellComponent.IndoorTemp.Living_Space
            .Shading = Sh_Window.ExternalShading.Moderate
            .SetComp1R((1 / 0.35))                       ' Enter U-0.35 values
            .SetComp2R(-99)
            .UpdateTotalR()
            '
            .RvaluesManuallySet = True
            ' Both reference windows share SHGC 0.4 and moderate external shading, so orientation
            ' is the only difference between them.
            .SetSHGC(GLAZING_SHGC)
            .InteriorShadeFracHeating = Me.GLAZING_INTERIOR_SHADE_HEATING
            .InteriorShadeFracCooling = Me.GLAZING_INTERIOR_SHADE_COOLING
        End With
        With winN                    ' Create Non-South window in ref home
            .IDname = "Ref Non-South Windows"
            .Orientation = Sh_Window.SurfaceOrientation.Not_South
            .Size.Expression = Str(totWindowArea * 0.75)
            .Temp = ShellComponent.IndoorTemp.Living_Space
            .Shading = Sh_Window.ExternalShading.Moderate
            .SetComp1R((1 / 0.35))                       ' Enter U-0.35 values
            .SetComp2R(-99)
            .UpdateTotalR()
            '
            .RvaluesManuallySet = True
            .SetSHGC(GLAZING_SHGC)
            .InteriorShadeFracHeating = Me.GLAZING_INTERIOR_SHADE_HEATING
            .InteriorShadeFracCooling = Me.GLAZING_INTERIOR_SHADE_COOLING
        End With
        refHm.ShellComponents.Add(winS)
        refHm.ShellComponents.Add(winN)
        '
        For i = 0 To refHm.ShellComponents.Count - 1    ' Enter the above-grade walls, ceilings, floors in Ref Home
            Select Case refHm.ShellComponents(i).CompTypeID
                Case ShellComponent.ShellCompType.Above_grade_Wall
                    Dim sho As ShellComponent = refHm.ShellComponents(i)
                    With sho
                        .RvaluesManuallySet = True
                        .SetComp1R((1 / 0.057))            ' Enter U-0.057 values
                        .SetComp2R(-99)
                        .UpdateTotalR()
                    End With
                Case ShellComponent.ShellCompType.Below_grade_Wall
                    Dim shob As Sh_BelowWall = refHm.ShellComponents(i)
                    With shob
                        .RvaluesManuallySet = True
                        ' Crawl walls get R of about 15.4 (1/0.065) and basement walls get R of
                        ' about 16.9 (1/0.059).
                        .SetComp1R(1 / IIf(.IsCrawlWall, U_CRAWL_WALL, U_BASEMENT_WALL))
                        .SetComp2R(-99)
                        .UpdateTotalR()
                    End With
                Case ShellComponent.ShellCompType.Ceiling_with_Attic, ShellComponent.ShellCompType.Cathedral_Ceiling
                    Dim sho As ShellComponent = refHm.ShellComponents(i)
                    With sho
                        .RvaluesManuallySet = True
                        .SetComp1R((1 / 0.026))            ' Enter U-0.026 values
                        .SetComp2R(-99)
                        .UpdateTotalR()
                    End With
                Case ShellComponent.ShellCompType.Above_grade_Floor, ShellComponent.ShellCompType.Below_grade_Floor_Perimeter, ShellComponent.ShellCompType.Below_grade_Floor_Center
                    ' Every floor type, including below-grade perimeter and center floors, is
                    ' swapped for a new above-grade floor. It carries the original gross area and
                    ' U-0.033, and the shown code sets no other property on it.
                    Dim f As Sh_AboveFloor = New Sh_AboveFloor
                    With f
                        .Size.Expression = CStr(refHm.ShellComponents(i).GrossArea)      ' ft2
                        .RvaluesManuallySet = True
                        .SetComp1R((1 / 0.033))            ' Enter U-0.033 values
                        .SetComp2R(-99)
                        .UpdateTotalR()
                    End With
                    refHm.ShellComponents(i) = f
            End Select
        Next

        ' Air exchange rate per ASHRAE 62.2 assuming max occupancy of 1 in refHm and 3 in present home (refer Dept of Energy's worksheet for IECC qualification)
        refHm.CFM50 = totArea * 0.00048 * 2760.67

        ' A home without ventilation keeps none. Any other ventilation type becomes the reference
        ' mechanical type.
        refHm.VentilationSys.VentType = IIf(hm.VentilationSys.VentType = VentilationSystem.VentilationType.None,
                                            VentilationSystem.VentilationType.None,
                                            VentilationSystem.VentilationType.IECC_Ref_Mech)
        refHm.VentilationSys.IsControllable = True
        ' HEATING SYSTEM
        For s As Integer = 0 To 1                     ' loop over 2 heaters
            ' Modify the equipment's AFUE but maintain its fuel type and its distribution system
            ' For space heaters, need to set efficiency to manually set, otherwise, will later be recalculated using AFUE
            refHm.SpaceHeaters(s).EfficManuallySet = True
            ' Both efficiencies are flagged as manual so that the values assigned below are not
            ' recalculated later.
            refHm.SpaceHeaters(s).Distribution.EfficManuallySet = True
            ' The fuel is read from the input home. Index 0 is the primary heater and index 1 the
            ' secondary.
            Dim fuel As HomeInputs.FuelType = hm.SpaceHeaters(s).Fuel
            If fuel = HomeInputs.FuelType.None Then
                refHm.SpaceHeaters(s).Fuel = HomeInputs.FuelType.None             ' preserving the idea that you can omit secondary heating systems
            ElseIf fuel = HomeInputs.FuelType.Electric Then                        ' Selected RefHome electric heaters correctly represent HSPF relative to climate (Exh D, Table D-10 of the Technical Backup Document)
                Dim wth As New Weather(hm.ReferenceCity)
                Dim tHt1 As Single = wth.HtDesignTemp
                ' Depends only on the reference city's heating design temperature. For example, at
                ' -20 the value is 0.1392 + 0.1692 - 0.04296 + 0.17556 = 0.441, which gives HSPF0
                ' = 7.7 × 0.559 / 3.413, or about 1.26.
                Dim heatPumpCOP As Single = 0.1392 - 0.00846 * tHt1 - 0.0001074 * tHt1 * tHt1 + 0.17556F
                Dim HSPF0 As Single = STD_HEAT_PUMP_HSPF * (1 - heatPumpCOP) / 3.413
                ' HSPF0 is floored at 1.
                If HSPF0 < 1 Then
                    HSPF0 = 1
                End If
                With refHm.SpaceHeaters(s)
                    .Fuel = HomeInputs.FuelType.Electric
                    .SetEfficiencyPlant(HSPF0)
                    .SetAuxPowerPct(0)
                    .Distribution.SetEfficiency(REF_DISTRIB_EFFIC)
                End With
            Else                  ' other central, fuel-fired heaters - changing the fuel type for a 2nd system from electric to gas or oil results in an error in GetPostProcessingEfficiency
                ' Every fuel other than None and Electric, including oil and wood, becomes Propane
                ' in the reference home. The plant efficiency depends only on whether the input
                ' distribution is hydronic.
                With refHm.SpaceHeaters(s)
                    .Fuel = HomeInputs.FuelType.Propane
                    ' A hydronic system gets boiler efficiency 0.80 with 0.5 auxiliary power.
                    ' Forced-air or undefined distribution gets furnace efficiency 0.78 with 4.4
                    ' auxiliary power.
                    If hm.SpaceHeaters(s).Distribution.DistribType = HtrDistribution.DistributionType.Hydronic Then
                        .SetEfficiencyPlant(STD_BOILER_GAS)
                        .SetAuxPowerPct(0.5)                        ' WSU 06/2011
                    Else 'forced air or undefined distribution
                        .SetEfficiencyPlant(STD_FURNACE_GAS)
                        .SetAuxPowerPct(4.4)                        ' WSEC, Table 3
                    End If
                    .Distribution.SetEfficiency(REF_DISTRIB_EFFIC)  ' 1999 Akwarm used RefHome AFUE of 0.55 with combination distribution efficiency of 0.52. For an AFUE of 0.80, this gives a combination efficiency for present home of 0.76. For the 2009 WSEC code, a value of 0.90 is specified for the RefHome. For an AFUE of 0.78, this gives a combination efficiency for RefHome of 0.70. Was changed to 0.77 a boiler with in-conditined space distribution and 0.73 for a furnace with mostly-uncoditioned space distribution
                End With
            End If
        Next
        ' COOLING
        refHm.CoolingSetpoint.SetpointTemp = Me.COOLING_SETPOINT     ' IECC rating specs a cooling setpoint of 78F
        refHm.CoolingSetpoint.Setback = Setpoint.SetbackExtent.None
        ' The reference home always has cooling, even when the input home has none. ProposedHome
        ' relies on this system when it supplies cooling to a home that lacks it.
        refHm.CoolingSys.IsPresent = True
        refHm.CoolingSys.PlantSEER = Me.STD_AC_SEER
        refHm.CoolingSys.Distribution.EfficManuallySet = True
        refHm.CoolingSys.Distribution.Efficiency = REF_DISTRIB_EFFIC
        ' WATER HEATING
        With refHm.DHWheaters(0)
            .EfficManuallySet = True
            ' With EfficManuallySet true and EnergyFactor 0, each fuel branch below supplies
            ' EFDefault, tank R and recovery efficiency.
            .EnergyFactor = 0
            .Output.HPType = Heater_out.HeatPumpType.None
            .Blanket = False                        ' base Reference Home on absence of a blanket
            .Location = DHWheater.DHWlocation.Conditioned   ' base Reference Home on conditioned location; non-compatible with heat pump units
            .Output.HasTank = True
            ' Natural gas maps to a propane tank, electric stays electric, and every other fuel,
            ' including None, gets an oil tank. ProposedHome clones this tank when the input home
            ' has no water heater.
            Select Case hm.DHWheaters(0).Fuel
                Case HomeInputs.FuelType.Electric
                    .Fuel = HomeInputs.FuelType.Electric
                    .Output.EFDefault = STD_DHW_ELEC         ' WSEC 2012 C404.2.2 - not a barrier, as fiberglass insulation in water heater sidewalls is only R-12 or R-24
                    .Output.TankR = 12
                    .Output.RecoveryEffic = 98
                Case HomeInputs.FuelType.Natural_Gas, HomeInputs.FuelType.Propane
                    .Fuel = HomeInputs.FuelType.Propane
                    .Output.EFDefault = STD_DHW_GAS        ' WSEC 2012 C404.2.1
                    .Output.TankR = 8
                    .Output.RecoveryEffic = 80
                Case Else
                    .Fuel = HomeInputs.FuelType.Oil_No_1
                    .Output.EFDefault = STD_DHW_OIL        ' WSEC
                    .Output.TankR = 12
                    .Output.RecoveryEffic = COOLING_SETPOINT
            End Select
        End With
        ' STANDARD HEATING THERMOSTAT SETPOINT, NO SETBACK
        refHm.HtgSetpoint.SetpointTemp = Me.HEATING_SETPOINT
        refHm.HtgSetpoint.Setback = Setpoint.SetbackExtent.None
        ' RETURN REFERENCE HOME
        Return refHm
    End Function
    ' Builds the proposed home from a clone of the home, with standardized shading, setpoints and distribution efficiency
    Private Function ProposedHome(ByVal hm As HomeInputs, ByVal refHm As HomeInputs) As HomeInputs
        ' The standardized changes are applied to the object returned by Clone.
        Dim proHm As HomeInputs = DirectCast(hm.Clone, HomeInputs)

        ' Set window interior shading fractions for heating and for cooling
        For Each win As Sh_Window In proHm.ShellComponents.FindAll(Function(sh) sh.CompTypeID = ShellComponent.ShellCompType.Window)
            ' Only the interior shading fractions are standardized. Window area, U-values and SHGC
            ' stay as they are in the home.
            win.InteriorShadeFracHeating = Me.GLAZING_INTERIOR_SHADE_HEATING
            win.InteriorShadeFracCooling = Me.GLAZING_INTERIOR_SHADE_COOLING
        Next
        ' Estimated air leakage is taken from the reference home
        If proHm.EnBlowerTestOrEst = HomeInputs.EnergyACHsource.Estimated Then
            ' Measured leakage is kept. Only estimated leakage is replaced by the reference value,
            ' so an unmeasured home gets no leakage credit or penalty.
            proHm.CFM50 = refHm.CFM50
        End If

        ' SPACE HEATING
        Dim refDistrib As ThermalDistribution = New ThermalDistribution
        ' One refDistrib object is reused for both heaters. Its three inputs are set before
        ' Efficiency is read in each pass.
        Dim proDistrib As HtrDistribution
        For s As Integer = 0 To 1
            proDistrib = proHm.SpaceHeaters(s).Distribution        ' Assign a reference space heating distribution based on proposed home's distribution
            refDistrib.DistribType = proDistrib.DistribType
            refDistrib.InCondxSpace = IIf(proDistrib.LocationPctUnCondx > 0, False, True)   ' Reference distribution is in conditioned space only if none of the proposed home's distribution is in unconditioned space
            refDistrib.MeetsIECCreducedLeakage = proDistrib.MeetsIECCreducedLeakage
            proDistrib.EfficManuallySet = True                                                      ' Without this, the distribution efficiency would be recalculated later
            ' The home's own distribution efficiency is overwritten, so duct efficiency never
            ' counts toward the savings.
            proDistrib.SetEfficiency(refDistrib.Efficiency)
        Next
        ' COOLING SYSTEM
        proHm.CoolingSetpoint.SetpointTemp = Me.COOLING_SETPOINT     ' IECC rating specs a cooling setpoint of 78F
        ' The cooling setpoint and the no-setback setting match the reference home.
        proHm.CoolingSetpoint.Setback = Setpoint.SetbackExtent.None
        ' if there is no cooling system in the proposed home
        If Not proHm.CoolingSys.IsPresent Then
            ' assume the proposed house has a cooling system as described in the reference home
            proHm.CoolingSys = CType(refHm.CoolingSys.Clone, CoolingSystem)
        End If
        ' WATER HEATING SYSTEM
        ' If there is no DHW system in the existing home, the IECC compliance calculator requires
        ' that one be added with certain default characteristics
        If hm.DHWheaters(0).Fuel = HomeInputs.FuelType.None Then
            ' Tested on the input home's fuel. A home without a water heater gets a clone of the
            ' reference tank.
            proHm.DHWheaters(0) = CType(refHm.DHWheaters(0).Clone, DHWheater)
        End If
        ' Standard heating thermostat setpoint, no setback
        proHm.HtgSetpoint.SetpointTemp = Me.HEATING_SETPOINT
        proHm.HtgSetpoint.Setback = Setpoint.SetbackExtent.None
        ' The returned home shares its standardized settings with the reference home, so the
        ' remaining differences come from the home's own shell and equipment.
        Return proHm
    End Function
    ''' <summary>
    ''' Stores both homes' heating and cooling loads. It then builds the normalized proposed loads
    ''' by scaling each reference load by the ratio of the normalized proposed fuel use to the
    ''' reference fuel use.
    ''' </summary>
    Private Sub DetermineLoads(ByVal refCalc As EnergyCalc, ByVal proCalc As EnergyCalc)
        Dim A As Single      ' Normalizing coefficient
        Dim B As Single      ' Normalizing coefficient
        Dim eUeRp As Single
        Dim EUp As Single
        Dim eUeRr As Single
        Dim EUr As Single
        Dim load As Single
        ' The homes are read back from the calculators, so the efficiencies used below are the
        ' ones each calculation ran with.
        Dim refHm As HomeInputs = refCalc.Home
        Dim proHm As HomeInputs = proCalc.Home
        ' LOAD FOR: REFERENCE HOME WITH STANDARD EFFICIENCY EQUIPMENT
        Me.mTaxCrLoad.Item(TaxCrLoadType.Reference).Item(TaxCrEndUse.SpaceHeatingPrimary) = refCalc.HtgSysLoad.Item(SpaceHeaterList.HeaterUsage.Primary).TotalHourly / 1000000       ' total annual base loads
        Me.mTaxCrLoad.Item(TaxCrLoadType.Reference).Item(TaxCrEndUse.SpaceHeatingSecondary) = refCalc.HtgSysLoad.Item(SpaceHeaterList.HeaterUsage.Secondary).TotalHourly / 1000000
        Me.mTaxCrLoad.Item(TaxCrLoadType.Reference).Item(TaxCrEndUse.SpaceCooling) = refCalc.CoolingLoad.TotalHourly / 1000000
        ' LOAD FOR: QUALIFYING HOME WITH STANDARD EFFICIENCY EQUIPMENT
        Me.mTaxCrLoad.Item(TaxCrLoadType.Qualifying).Item(TaxCrEndUse.SpaceHeatingPrimary) = proCalc.HtgSysLoad.Item(SpaceHeaterList.HeaterUsage.Primary).TotalHourly / 1000000       ' total annual base loads
        Me.mTaxCrLoad.Item(TaxCrLoadType.Qualifying).Item(TaxCrEndUse.SpaceHeatingSecondary) = proCalc.HtgSysLoad.Item(SpaceHeaterList.HeaterUsage.Secondary).TotalHourly / 1000000
        Me.mTaxCrLoad.Item(TaxCrLoadType.Qualifying).Item(TaxCrEndUse.SpaceCooling) = proCalc.CoolingLoad.TotalHourly / 1000000
        ' LOAD FOR: QUALIFYING HOME WITH HIGH EFFICIENCY EQUIPMENT
        Dim s As Single ' normalizing load scaler
        ' A, B and the four efficiency and fuel terms carry over between iterations. Each Case
        ' assigns all of them before they are used.
        Dim ValueList As System.Array = System.Enum.GetValues(GetType(IECCrating.TaxCrEndUse))
        For Each endUse As TaxCrEndUse In ValueList
            Select Case endUse
                Case TaxCrEndUse.SpaceHeatingPrimary, TaxCrEndUse.SpaceHeatingSecondary
                    Dim level As SpaceHeaterList.HeaterUsage = IIf(endUse = TaxCrEndUse.SpaceHeatingPrimary, SpaceHeaterList.HeaterUsage.Primary, SpaceHeaterList.HeaterUsage.Secondary)
                    Dim proHeater As Heater = proHm.SpaceHeaters(level)
                    Dim refHeater As Heater = refHm.SpaceHeaters(level)
                    ' The coefficients follow the proposed heater's fuel, and the reference
                    ' heater's fuel is not consulted.
                    DetermineNormalizationCoefficients(endUse, proHeater.Fuel, A, B)
                    EUp = proCalc.SpaceFuelDetail(level).Sum
                    EUr = refCalc.SpaceFuelDetail(level).Sum
                    ' A None or Missing fuel sets both efficiency factors to 1, so no plant
                    ' efficiency is divided.
                    If Not (proHeater.Fuel = HomeInputs.FuelType.None) And Not (proHeater.Fuel = HomeInputs.FuelType.Missing) Then
                        eUeRp = 1 / proHeater.EfficiencyPlant
                        eUeRr = 1 / refHeater.EfficiencyPlant
                    Else
                        eUeRp = 1
                        eUeRr = 1
                    End If
                Case TaxCrEndUse.SpaceCooling
                    DetermineNormalizationCoefficients(endUse, HomeInputs.FuelType.Electric, A, B)
                    EUp = proCalc.CoolingFuel.Sum
                    EUr = refCalc.CoolingFuel.Sum
                    eUeRp = 1 / proHm.CoolingSys.EfficiencyPlant
                    eUeRr = 1 / refHm.CoolingSys.EfficiencyPlant
            End Select
            load = mTaxCrLoad.Item(TaxCrLoadType.Reference)(endUse)
            ' As a worked example, take a gas heater at 0.95 against a reference at 0.78 with EUp
            ' = 60. The factor A × eUeRp - B is 1.0943/0.95 - 0.403 = 0.749. The term EUp × eUeRr
            ' / eUeRp is 60 × 0.95/0.78 = 73.08. So s = 0.749 × 73.08, which is about 54.7.
            s = (A * eUeRp - B) * (EUp * eUeRr) / eUeRp            ' (A * eUeRp - B) is the multiplier to normalize the home's loads
            If EUr > 0 Then
                ' The reference load is scaled by fuel-use ratio. Continuing the example, a
                ' reference load of 50 with EUr = 80 gives 50 × 54.7/80, which is about 34.2.
                mTaxCrLoad.Item(TaxCrLoadType.QualifyingNormalized)(endUse) = load * (s / EUr)
            ElseIf s > 0 Then
                ' When the reference home used no fuel but s is positive, s is converted to a load
                ' with the reference distribution efficiency and the reference efficiency factor.
                mTaxCrLoad.Item(TaxCrLoadType.QualifyingNormalized)(endUse) = s * REF_DISTRIB_EFFIC / eUeRr
            Else
                ' Zero when neither home shows usable fuel use for this end use.
                mTaxCrLoad.Item(TaxCrLoadType.QualifyingNormalized)(endUse) = 0
            End If
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Returns A and B through ByRef. Any heating fuel not listed, including gas, oil, None and
    ''' Missing, falls to the Else values. Cooling ignores the fuel argument.
    ''' </summary>
    Private Sub DetermineNormalizationCoefficients(ByVal endUse As TaxCrEndUse, ByVal fuel As HomeInputs.FuelType, ByRef A As Single, ByRef B As Single)
        Select Case endUse
            Case TaxCrEndUse.SpaceHeatingPrimary, TaxCrEndUse.SpaceHeatingSecondary
                Select Case fuel
                    Case HomeInputs.FuelType.Electric, HomeInputs.FuelType.Special_Hydro   ' A and B terms for space heating
                        ' With B = 0, electric heating reduces to s = 2.2561 × EUp × eUeRr.
                        A = 2.2561   'Technical Backup: Calculations and Assumptions for the Determination of Achievable Residential Energy Efficiency and Energy Savings in Washington State, Appendix D, Exhibit D-17
                        B = 0
                    Case HomeInputs.FuelType.Birch, HomeInputs.FuelType.Spruce
                        A = 0.885
                        B = 0.4047
                    Case Else
                        A = 1.0943
                        B = 0.403
                End Select
            Case TaxCrEndUse.SpaceCooling
                ' A and B terms for a normalized cooling system
                A = 3.809  '  Technical Backup: Calculations and Assumptions for the Determination of Achievable Residential Energy Efficiency and Energy Savings in Washington State, Appendix D, Exhibit D-17
                ' Cooling likewise reduces to s = 3.809 × EUp × eUeRr.
                B = 0
        End Select
    End Sub
    ' write the homes to text files for debugging.
    Private Sub WriteDebugData(ByVal actualHm As HomeInputs, ByVal refHm As HomeInputs, ByVal proHm As HomeInputs)
        ' All three files are rewritten on every call to Rate, so only the latest rating's homes
        ' remain.
        WriteOneFile(actualHm, "ActualHome.txt")
        WriteOneFile(refHm, "ReferenceHome.txt")
        WriteOneFile(proHm, "ProposedHome.txt")
    End Sub
    ' write the contents of the home to file in the AkWarm install directory.
    ' file is overwritten if it already exists.
    ' uses StringBuilder.AppendLine which auto-adds crlf on the end of the string
    Private Sub WriteOneFile(ByVal hm As HomeInputs, ByVal fileName As String)
        Dim s As New StringBuilder
        ' do the actual work on a stringbuilder, then write the result
        s.AppendLine("Home Address: " & hm.HomeAddr)
        s.AppendLine("Home City: " & hm.HomeCity)
        s.AppendLine()  ' appends a single new line
        ' Numbers are concatenated with the current culture's formatting.
        s.AppendLine("Living Floor Area: " & hm.FloorArea.Value & " ft2")
        s.AppendLine("Condx Garage Floor Area: " & hm.GarageArea.Value & " ft2")
        s.AppendLine()
        ' Format "0" rounds the leakage to a whole number of cfm.
        s.AppendLine("50 Pa Air Leakage: " & Format(hm.CFM50, "0") & " cfm")
        ' The "G" format writes the enum member name rather than its number.
        s.AppendLine("Leakage Data Source: " & hm.EnBlowerTestOrEst.ToString("G"))
        s.AppendLine()
        s.AppendLine(hm.VentilationSys.Description)
        s.AppendLine("Setpoints")
        s.AppendLine("  Heating: " & hm.HtgSetpoint.SetpointTemp & " F")
        s.AppendLine("  Cooling: " & hm.CoolingSetpoint.SetpointTemp & " F")
        s.AppendLine()
        s.AppendLine("--Primary Heating System")
        s.AppendLine(hm.SpaceHeaters(0).Description)
        s.AppendLine("--Secondary Heating System")
        s.AppendLine(hm.SpaceHeaters(1).Description)
        s.AppendLine("--Cooling System")
        s.AppendLine(hm.CoolingSys.Description)
        s.AppendLine("--Domestic Hot Water Heater")
        s.AppendLine(hm.DHWheaters(0).Description)
        s.AppendLine("--Shell Components")
        ' The shell list is written last, after the systems.
        s.AppendLine(hm.ShellComponents.ListComponents)

        ' The StreamWriter path constructor replaces any existing file. Using closes the writer
        ' even if Write throws, and the exception still propagates out of Rate.
        Using sw As New StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, fileName))
            sw.Write(s.ToString)
        End Using
    End Sub
End Class
