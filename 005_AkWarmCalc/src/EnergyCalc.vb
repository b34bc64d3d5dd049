Imports AkWarmEnergyLibraryEntities
Imports AkWarmCalc.EnergyUtil


''' <summary>
''' Holds one home's calculation state in private fields. Calculate must run before any property,
''' CostByComponent, ShellLoss, EnergyCostPV or CO2lbs is read, because those only read the fields
''' Calculate fills. Weather, utility rate objects and fuel prices are kept between calls, and
''' weather and utilities are reloaded only when the city or utility ID changes, so one instance can
''' be reused for successive runs.
''' </summary>
Public Class EnergyCalc

#Region "  Constants  "
  Public Enum EndUses
    Total = 0
    Space_Heating = 1
    DHW = 2
    Lights_and_Appliances = 3
    Cooling = 4
  End Enum

  Public Enum LossType
    Floor = 0
    Wall_and_Door = 1
    Window = 2
    Ceiling = 3
    Air_Exchange = 4
    Heating_System = 5
    DHW = 6
    Lights_and_Appliances = 7
    Cooling = 8
  End Enum

  ''' <summary>
  ''' Base temperature in °F for the cooled (Cool) share of the home. It weights the indoor
  ''' temperature used for infiltration and is the indoor temperature in the Cool-space loss and
  ''' solar calculations.
  ''' </summary>
  Private Const DEG_COOL As Single = 55
  ''' <summary>
  ''' Scales the weather's wind values before they reach the shell UA summary and both solar-area
  ''' calls.
  ''' </summary>
  Private Const SITE_SURFACE_MULT As Single = 0.75
  ''' <summary>
  ''' Thermal mass per square foot of floor, used by both the setback and solar-lag calculations.
  ''' Any mass level other than Standard takes the heavy value.
  ''' </summary>
  Private Const MASS_FT2_STANDARD As Single = 3.5
  Private Const MASS_FT2_HEAVY As Single = 7.0

''' <summary>
''' Averages the monthly natural infiltration CFM that CalcNaturalInfil stored, so it only has
''' meaning after Calculate.
''' </summary>
Public Function NaturalCFM() As Single
  Return mNatInfil.AverageHourly()
End Function

''' <summary>
''' Converts average CFM to air changes per hour. For example, 82.5 CFM × 60 / 12,000 ft³ gives 0.41
''' ACH, which DetermineEnergyMessages flags as below 0.5.
''' </summary>
Public Function NaturalACH() As Single
  Return NaturalCFM() * 60 / Home.EnVolumeExpression.Value
End Function

#End Region

#Region "  Main Calc Procedure  "
  ''' <summary>
  ''' Runs the whole monthly energy balance, and each step fills fields the following steps read, so
  ''' the order below matters. IgnoreHRVfanHeat lowers HRV heat recovery and ReduceSetbackEffect
  ''' halves the setback credit. SkipHomeCalculate leaves hm's derived inputs as they are.
  ''' IECCmethod switches the ventilation rates, DHW assumptions and internal gains.
  ''' </summary>
  Public Sub Calculate(hm As HomeInputs, Optional IgnoreHRVfanHeat As Boolean = False,
                       Optional ReduceSetbackEffect As Boolean = False, Optional SkipHomeCalculate As Boolean = False,
                       Optional IECCmethod As Boolean = False)
    Dim heatingFrac, cooledFrac, indoorT As Single

    ' Stored first because Home is read later by IECCinternalGains, CostByComponent and
    ' DetermineEnergyMessages.
    mHome = hm
    If IECCmethod Then
      AssumptionSet = EnergyCalcAssumptionSet.IECC_2004
    Else
      AssumptionSet = EnergyCalcAssumptionSet.OriginalAkWarm
    End If

    ' These three accumulate with += across several routines, so they are cleared here. Without
    ' the reset, a second Calculate on the same instance would add onto the previous results.
    mIntGainGr.SetAllValues(0.0F)
    mFuel.SetAllValues(0.0F)
    mAppFuel.SetAllValues(0.0F)

    With hm
      ' compute dependent inputs if needed (interim measure)
      If Not SkipHomeCalculate Then .Calculate()

      ' Read weather
      GetWeather(.ReferenceCity)
      ' Sets mFuelPrice and the utility rate objects that CalcAnnualCost later prices fuel with.
      Call DetermineFuelPrices( .ReferenceCity, .UserFuelPr, .ElectricUtility, .GasUtility)

      ' Calculate coefficient to adjust energy use when this is a partially cooled home
      ' If not partially cooled, coefficient is 0
      cooledFrac = .ShellComponents.CoolAbAreaFrac()

      ' Compute wind multiplier based on site's wind shielding
      mWindMult = SiteWindMult(.WindShielding, .CeilingHeight)

      ' Compute appliance, people, hot water gains
      CalcPeopleGain( .Occupants)
      ' People, appliance and DHW gains must all be in mIntGainGr before CalcSetbackEffect reads
      ' it.
      CalcApplianceEnergy( .DryerFuel, .RangeFuel, .FloorArea.Value, .HouseType, .LivingUnits, .OtherUse)
      ' Only the first DHW heater, DHWheaters(0), is modeled.
      CalcDHWenergyUse( .DHWheaters(0), .Occupants, .HouseType, .Bedrooms, IECCmethod)

      ' Compute indoor temp. and infiltration
      indoorT = cooledFrac * DEG_COOL + (1 - cooledFrac) * .HtgSetpoint.SetpointTemp
      ' indoorT blends the cooled-space base with the heating setpoint by the cooled fraction.
      ' With cooledFrac 0.2 and a 68°F setpoint it is 0.2 × 55 + 0.8 × 68 = 65.4°F. It needs
      ' mWindMult from the lines above.
      CalcNaturalInfil(.EnACH, .EnVolumeExpression.Value, .CeilingHeight, indoorT)

      ' Runs after natural infiltration because ventilation CFM is the monthly shortfall of
      ' infiltration against the recommended airflow. 1 − cooledFrac is passed as both the living
      ' volume fraction and the living infiltration fraction.
      CalcMechVent(.EnVolumeExpression.Value, 1 - cooledFrac, (1 - cooledFrac), .Bedrooms,
             .FloorArea.Value + .GarageArea.Value, .VentilationSys, IgnoreHRVfanHeat, IECCmethod)

      ' Compute averge air htg/cool UA
      CalcAirUA(cooledFrac, mWx.AirHtCap)

      ' Compute average shell component heating/cooling UAs
      mUAShell = .ShellComponents.UAsummary(mWx.LossWind * mWindMult * SITE_SURFACE_MULT)

      ' Compute setback effect
      CalcSetbackEffect( .HtgSetpoint, .Mass, .FloorArea.Value, ReduceSetbackEffect)

      'Compute gross heat loss
      CalcLossGr( .HtgSetpoint.SetpointTemp)

      ' Compute average solar gain
      mSolarArea = .ShellComponents.SolarArea(mWx.SolarWind * mWindMult * SITE_SURFACE_MULT,
                                              ShellComponentList.Season.Heating)
      ' Uses mSolarArea from the heating-season SolarArea call just above. Setback and gross loss
      ' were already computed, so under IECCmethod they used the people, appliance and DHW gains
      ' that IECCinternalGains replaces next.
      CalcGrossSolarGain()
      If IECCmethod Then
        ' Substitutes IECC internal gain estimates for those of normal AkWarm
        IECCinternalGains()
      End If

      ' Convert Gross IntGain to Net
      CalcUseableIntGain()

      ' Calculate solar utilitization
      heatingFrac = ThermalMass( .Mass, .FloorArea.Value)
      ' heatingFrac receives the living-space thermal mass here. CalcUseableSolar uses it to pick
      ' its solar lag curve.
      CalcUseableSolar( heatingFrac)

      ' Subtract net solar gains to determine "Net Heating Load",
      CalcNetHeatLoad()

      ' Calculate portion of Net Heating Load reuired by primary and secondary heating systems
      CalcHtgSysLoad( .SpaceHeaters(1))

      'Are both exisit; figure out fuel splits and amounts
      CalcHtgSysUse( .SpaceHeaters)

     ' Runs after heating, so its electric rate is added on top of heating in mFuel. It runs
     ' before CalcTotalFuel, which reads mCoolingFuel.
     CalcCoolingLoadAndFuel()

     ' All annual end-use dictionaries must be final here, since mTotFuel is rebuilt from them.
     CalcTotalFuel()

      ' Needs mTotFuel to skip unused fuels and mFuel for the monthly quantities.
      CalcAnnualCost()
    End With

    ' Relies on mNatInfil and Home as set earlier in this call.
    DetermineEnergyMessages()

  End Sub
#End Region

#Region "  Common calcs  "

  Private Sub GetWeather(CityID As Integer)
    ' mWxCityID starts at -99, so the first call always loads weather. Later calls with the same
    ' city reuse the existing Weather object.
    If CityID <> mWxCityID Then
      mWx = New Weather(CityID)
      mWxCityID = CityID
    End If
  End Sub

  Private Sub DetermineFuelPrices(CityID As Integer, userPrices As UserFuelPrice,
                                  elecUtilityID As Integer, gasUtilityID As Integer)
    Dim prices As SingleDictionary(Of HomeInputs.FuelType)
    Dim userPriceDict As SingleDictionary(Of HomeInputs.FuelType)
    Dim Fuel As HomeInputs.FuelType

    ' Library prices come first. A price of -99 marks a fuel with no library price, and only then
    ' is the user's price used, and only when the user prices were entered for this same city.
    prices = FuelPrices(CityID)
    If userPrices.CityID = CityID Then
      userPriceDict = userPrices.FuelPriceDictionary()
      For Each fuel In userPriceDict.Keys
        If prices(fuel) = -99 Then
          '' use user price
          prices(fuel) = userPriceDict(fuel)
        End If
      Next
    End If
    mFuelPrice = prices

    ' Rate objects are rebuilt only when the utility ID changes. The -99 starting IDs force a load
    ' on the first call.
    If elecUtilityID <> mElecUtilID Then
      mElectricUtility = UtilityCalced(elecUtilityID)
      mElecUtilID = elecUtilityID
    End If
    If gasUtilityID <> mGasUtilID Then
      mGasUtility = UtilityCalced(gasUtilityID)
      mGasUtilID = gasUtilityID
    End If
    ' Escalation records are reloaded on every call and are read only by EnergyCostPV.
    mPVfactors = EnergyLibrary().GetEnergyLibraryObjectAll(Of AkWarmEnergyLibraryEntities.FuelEscalation)()
  End Sub

#End Region

#Region "  Site Wind Speed  "

  ''' <summary>
  ''' Scales site wind by house height relative to 32.8 with a power law whose coefficient and
  ''' exponent depend on shielding. For a 16.4 ft Average site the result is 0.678 × 0.5^0.2 ≈ 0.59.
  ''' A shielding value outside the three cases returns 0, which removes wind from the infiltration,
  ''' UA and solar-area terms.
  ''' </summary>
  Private Function SiteWindMult(WindShieldID As HomeInputs.WindShield, HouseHt As Single) As Single
    Select Case WindShieldID
      Case HomeInputs.WindShield.Shielded
        Return 0.412F * Math.Pow(HouseHt / 32.8F, 0.25F)
      Case HomeInputs.WindShield.Average
        Return 0.678F * Math.Pow(HouseHt / 32.8F, 0.2F)
      Case HomeInputs.WindShield.Exposed
        Return 0.805F * Math.Pow(HouseHt / 32.8F, 0.2F)
    End Select
  End Function

#End Region

#Region "  People and Appliance Energy Generation  "

  Private Sub CalcPeopleGain(Occupants As Single)
    Dim mo As Integer
    Dim gainPeople As Single   ' Btu per hour

    ' Adds the same per-occupant gain to every month: 2.5 occupants give 435 Btu/hr.
    gainPeople = Occupants * 174    ' BTU/hr used in AkWarm
    For mo = 1 To 12
      mIntGainGr(mo) += gainPeople
    Next mo
  End Sub

  ''' <summary>
  ''' Books appliance fuel two ways: as annual MMBtu in mAppFuel and as monthly average Btu/hr rates
  ''' in mFuel. The indoor share goes to gross internal gains. The dryerMMbtuPerHr and
  ''' rangeMMbtuPerHr values are Btu/hr fuel rates, while the PropPerHr values are the parts
  ''' released indoors as gains. Gas and propane share one set of values.
  ''' </summary>
  Private Sub CalcApplianceEnergy(DryerFuelID As HomeInputs.FuelType, RangeFuelID As HomeInputs.FuelType,
                                  FloorArea As Single, HouseType As HomeInputs.HomeType,
                                  LivingUnits As Short, OtherUseID As HomeInputs.OtherUseLevel)
    Dim MMbtuPerHour, numLivingUnits As Single
    Dim resAppElecTotal, resAppElecHeatGains As Single
    Dim resAppMMbtuElec As Single
    Dim dryerMMbtuPerHr, rangeMMbtuPerHr, dryerPropPerHr, rangePropPerHr As Single

    'Appliance values taken from REMRATE for indoor room temperature
    Select Case DryerFuelID
      ' A fuel other than None, Electric, Natural_Gas or Propane matches no case and leaves both
      ' dryer rates at 0. The range works the same way below.
      Case HomeInputs.FuelType.None
        dryerMMbtuPerHr = 0
        dryerPropPerHr = 0
      Case HomeInputs.FuelType.Electric
        dryerMMbtuPerHr = 425
        dryerPropPerHr = 127
      Case HomeInputs.FuelType.Natural_Gas, HomeInputs.FuelType.Propane
        dryerMMbtuPerHr = 585
        dryerPropPerHr = 116
    End Select

    Select Case RangeFuelID
      Case HomeInputs.FuelType.None
        rangeMMbtuPerHr = 0
        rangePropPerHr = 0
      Case HomeInputs.FuelType.Electric
        rangeMMbtuPerHr = 294
        rangePropPerHr = 238
      Case HomeInputs.FuelType.Natural_Gas, HomeInputs.FuelType.Propane
        rangeMMbtuPerHr = 585
        rangePropPerHr = 421
    End Select

    ' getting "per household units
    If HouseType <> HomeInputs.HomeType.Multi_Family_Whole_Building Then
      ' All but whole-building multifamily homes use the full floor area. Whole buildings use the
      ' area per living unit, so LivingUnits must be nonzero there.
      numLivingUnits = FloorArea
    Else
      numLivingUnits = FloorArea / LivingUnits
    End If

    ' Per household units (BTU/hr)
    resAppElecTotal = 0.8F * (1354 + 0.7784F * numLivingUnits)
    Select Case OtherUseID
      Case HomeInputs.OtherUseLevel.Low
        resAppElecTotal *= 0.65F
      Case HomeInputs.OtherUseLevel.Average
        ' do not adjust
      Case HomeInputs.OtherUseLevel.High
        resAppElecTotal *= 1.35F
    End Select
    resAppElecHeatGains = resAppElecTotal * 0.95F

    ' total units (needed for multi-family built which) times number of living units
    If (HouseType = HomeInputs.HomeType.Multi_Family_Whole_Building) Then
      ' Per-unit values are scaled back up to the whole building, since the formula above used the
      ' area per unit.
      dryerMMbtuPerHr *= (LivingUnits)
      dryerPropPerHr *= (LivingUnits)
      rangeMMbtuPerHr *= (LivingUnits)
      rangePropPerHr *= (LivingUnits)
      resAppElecTotal *= (LivingUnits)
      resAppElecHeatGains *= (LivingUnits)
    End If

    ' Convert to MMBtu/year
    MMbtuPerHour = MonthArray.HoursInMonth(0) / 1000000.0F
    ' Fuel None is excluded so nothing is booked under a None key.
    If DryerFuelID <> HomeInputs.FuelType.None Then
      mAppFuel(DryerFuelID) += (MMbtuPerHour * dryerMMbtuPerHr)
    End If
    If RangeFuelID <> HomeInputs.FuelType.None Then
      mAppFuel(RangeFuelID) += (MMbtuPerHour * rangeMMbtuPerHr)
    End If
    ' Lights and miscellaneous use is always electric, whatever the dryer and range fuels are.
    mAppFuel(HomeInputs.FuelType.Electric) += (MMbtuPerHour * (resAppElecTotal))

    ' Internal gains from dryer and range
    resAppMMbtuElec = dryerPropPerHr + rangePropPerHr

    For mo As Integer = 1 To 12
      If (DryerFuelID <> HomeInputs.FuelType.None) Then
        mFuel(DryerFuelID)(mo) += dryerMMbtuPerHr
      End If
      If (RangeFuelID <> HomeInputs.FuelType.None) Then
        mFuel(RangeFuelID)(mo) += rangeMMbtuPerHr
      End If
      ' mLtAppAlloc holds a monthly multiplier indexed by month number, and indexes 1 to 12 are
      ' read. Its twelve values average exactly 1, so monthly lights use rises in winter and falls
      ' in summer while the annual total still matches mAppFuel. Dryer and range rates stay flat
      ' every month.
      mFuel(HomeInputs.FuelType.Electric)(mo) += resAppElecTotal * mLtAppAlloc(mo)

      ' Dryer and range add only their fixed indoor shares. The 95% lights-and-misc gain follows
      ' the same monthly multiplier as its fuel.
      mIntGainGr(mo) += (resAppMMbtuElec + resAppElecHeatGains * mLtAppAlloc(mo))
    Next mo

  End Sub

#End Region

#Region "  DHW Energy Use  "
  Private Sub CalcDHWenergyUse(dhw As DHWheater, Occupants As Single, HouseType As HomeInputs.HomeType,
                               NumBedrooms As Integer, IECCassumptions As Boolean)
    Dim fuelUse As Single
    Dim dwhInternalGains As Single
    Dim mo As Integer

    ' Heater-specific use comes back through the fuelUse and dwhInternalGains arguments as Btu/hr
    ' rates, applied equally to every month.
    dhw.CalcEnergyUse( Occupants, HouseType, NumBedrooms, IECCassumptions, fuelUse, dwhInternalGains)

    ' Put fuel use into state data
    mDHWFuel.SetAllValues(0)
    mDHWFuel(dhw.Fuel) = (fuelUse * 0.008766F)

    For mo = 1 To 12
      ' As with appliances, mFuel accumulates the constant rate, and the DHW gain adds to the
      ' people and appliance gains.
      mFuel(dhw.Fuel)(mo) += fuelUse
      mIntGainGr(mo) += dwhInternalGains
    Next mo

  End Sub
#End Region

#Region "  Infiltration & Ventilation  "

  ''' <summary>
  ''' Turns blower-door ACH50 into monthly natural CFM with a stack-plus-wind model. Both
  ''' coefficients scale with CFM50 squared, so the square root makes infiltration proportional to
  ''' CFM50. Example: ACH50 6 in 12,000 ft³ gives 1,200 CFM50. With an 8 ft stack, a 60°F
  ''' difference, wind 10 and mWindMult 0.59, the stack term is about 3,442 and the wind term about
  ''' 3,369, so infiltration is √6,811 ≈ 82.5 CFM.
  ''' </summary>
  Private Sub CalcNaturalInfil(ACH50 As Single, Volume As Single, StackHt As Single, IndoorT As Single)
    Dim CFM As Single
    Dim Effect As Single
    Dim mo As Integer
    Dim effectTemp, effectWind As Single

    CFM = ACH50 * Volume / 60
    Effect = CFM * CFM
    effectTemp = 0.00000497899F * Effect * StackHt
    effectWind = 0.000067228F * Effect * mWindMult * mWindMult
    For mo = 1 To 12
      ' Abs lets a month warmer than indoors still drive stack flow.
      mNatInfil(mo) = Math.Sqrt(effectTemp * Math.Abs(IndoorT - mWx.DBTemp(mo)) + effectWind * mWx.Wind(mo) * mWx.Wind(mo))
    Next mo

  End Sub

  ''' <summary>
  ''' Sets three things for each month: the mechanical ventilation CFM needed beyond natural
  ''' infiltration, the heat recovery fraction that CalcAirUA applies, and the fan electricity.
  ''' Under IECCmethod the full volume and infiltration count as living space; otherwise only the
  ''' living fractions do.
  ''' </summary>
  Private Sub CalcMechVent(Volume As Single, LivingVolFrac As Single, LivingInfilFrac As Single,
                           NumBedrooms As Integer, CondxFloorArea As Single, VentSystem As VentilationSystem,
                           IgnoreFanHeat As Boolean, IECCmethod As Boolean)
    Dim CFM As Single
    Dim ElecUsePerCFM As Single
    Dim ElecUse, LivingIntoVent As Single
    Dim mo As Integer
    Dim TotalElecUse As Single
    Dim CFMtoHRV As Single
    Dim recommendedVenAirflow As Single

    LivingIntoVent = IIf(IECCmethod, Volume, Volume * LivingVolFrac)

    If IECCmethod Then
      Select Case VentSystem.VentType
        Case VentilationSystem.VentilationType.None
          recommendedVenAirflow = LivingIntoVent * 0.35F / 60
        Case Else
          ' For example, 2,000 ft² and 3 bedrooms give 0.01 × 2,000 + 7.5 × 4 = 50 CFM. With no
          ' system, the IECC target is 0.35 air changes per hour of the volume.
          recommendedVenAirflow = (CondxFloorArea * 0.01) + 7.5 * (NumBedrooms + 1)
      End Select
    Else
      Select Case VentSystem.VentType
        Case VentilationSystem.VentilationType.None
          ' Without a system the non-IECC target is 0.29 ACH, so 12,000 ft³ gives 58 CFM.
          ' Mechanical systems and HRVs use 0.25 ACH, and any other VentType leaves the target at
          ' 0.
          recommendedVenAirflow = LivingIntoVent * 0.29F / 60
        Case VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery,
             VentilationSystem.VentilationType.IECC_Ref_Mech
          ' Computing airflow before possible modification due to control system
          recommendedVenAirflow = LivingIntoVent * 0.25F / 60
        Case VentilationSystem.VentilationType.HRV
          recommendedVenAirflow = LivingIntoVent * 0.25F / 60
      End Select
    End If

    ' Determine heat recovery fraction and fan electric use per CFM
    Select Case VentSystem.VentType
      Case VentilationSystem.VentilationType.None
        CFMtoHRV = 0
        ElecUsePerCFM = 0.0
      Case VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery,
             VentilationSystem.VentilationType.IECC_Ref_Mech
        CFMtoHRV = 0
        ElecUsePerCFM = 2.08
      ' HRV recovery drops from 0.7 to 0.59 when fan heat is ignored. ElecUsePerCFM is a Btu/hr
      ' rate per CFM, since it is multiplied by CFM into mFuel.
      Case VentilationSystem.VentilationType.HRV
        If (IgnoreFanHeat) Then
          CFMtoHRV = 0.59
        Else
          CFMtoHRV = 0.7
        End If
        ElecUsePerCFM = 3.58

    End Select

    For mo = 1 To 12
      ' CFM is computed afresh for each month, because circ fans may impose a minimum airflow
      ' that overrides recommended vent.
      CFM = mNatInfil(mo) * IIf(IECCmethod, 1.0, LivingInfilFrac)

      ' With no system or a controllable one, ventilation fills only the gap. If infiltration is
      ' 40 CFM against a 58 CFM target, 18 CFM is added; if infiltration already meets the target,
      ' ventilation is 0.
      If VentSystem.VentType = VentilationSystem.VentilationType.None _
            Or VentSystem.IsControllable Then
        'No vent system or a controllable system
        If CFM < recommendedVenAirflow Then
          mVentCfm(mo) = recommendedVenAirflow - CFM
        Else
          mVentCfm(mo) = 0.0
        End If
      Else
        ' Modify airflow to consider the use of controls on vent system
        Dim adjVentFlow = VentSystem.CombinedAirFlow(CFM)
        If adjVentFlow < recommendedVenAirflow Then
          mVentCfm(mo) = recommendedVenAirflow - CFM
        Else
          mVentCfm(mo) = adjVentFlow - CFM
        End If
      End If
    Next mo

     'setting the value for HRV fan heat
    For mo = 1 To 12
      ' The same recovery fraction applies in every month. CalcAirUA removes this share of vent
      ' flow from the air load.
      mVentASE(mo) = CFMtoHRV
    Next mo

    'Computing Electric Use for Ventilation Fan Power
    If ElecUsePerCFM > 0 Then
      ' ElecUse is the per-CFM rate divided by a million, so multiplying by monthly CFM and hours
      ' sums annual fan MMBtu. mFuel receives the Btu/hr rate instead.
      ElecUse = ElecUsePerCFM / 1000000.0F
      TotalElecUse = 0
      For mo = 1 To 12
        mFuel(HomeInputs.FuelType.Electric)(mo) += ElecUsePerCFM * mVentCfm(mo)
        TotalElecUse += ElecUse * mVentCfm(mo) * MonthArray.HoursInMonth(mo)

      Next mo
      ' For the IECC reference system, only the annual figure is replaced by a formula on floor
      ' area and bedrooms. For 2,000 ft² and 3 bedrooms it gives (78.84 + 118.26) × 0.003413 ≈
      ' 0.67. The monthly mFuel rates added above are kept.
      If VentSystem.VentType = VentilationSystem.VentilationType.IECC_Ref_Mech Then
        TotalElecUse = (0.03942 * CondxFloorArea + 29.565 * (NumBedrooms + 1)) * 0.003413
      End If
      mAppFuel(HomeInputs.FuelType.Electric) += TotalElecUse

    End If

  End Sub

#End Region

#Region "  UA of Air  "
  ''' <summary>
  ''' Air UA is heat capacity times flow. For the living space it counts its infiltration share plus
  ''' the vent flow not recovered, so an HRV at 0.7 leaves only 30% of vent CFM as load. The cooled
  ''' share gets only its infiltration.
  ''' </summary>
  Private Sub CalcAirUA(CoolFrac As Single, AirHtCap As Single)
    Dim mo As Integer
    Dim hrlyFactor As Single

    ' The factor of 60 turns per-minute CFM into hourly flow, so UA comes out per hour.
    hrlyFactor = 60 * AirHtCap  ' for BTU/(hr-F)
    For mo = 1 To 12
      ' Living space
      mUAAir(ShellComponent.IndoorTemp.Living_Space)(mo) =
            hrlyFactor * (mNatInfil(mo) * (1 - CoolFrac) + mVentCfm(mo) * (1 - mVentASE(mo)))
      ' Cooling
      mUAAir(ShellComponent.IndoorTemp.Cool)(mo) =
            hrlyFactor * mNatInfil(mo) * CoolFrac
    Next mo
  End Sub
#End Region

#Region "  Setback  "
  ''' <summary>
  ''' Converts a thermostat setback into a monthly drop in effective indoor temperature, using a
  ''' fixed 5°F setback for 8 hours. It reads mUAShell, mUAAir and the gross gains, so it must
  ''' follow CalcAirUA and the gains steps. CalcLossGr then subtracts the result from the setpoint.
  ''' </summary>
  Private Sub CalcSetbackEffect(HtgSetpoint As Setpoint, ThermalMass As HomeInputs.ThermalMass,
                                FloorArea As Single, ReduceSetbackEffect As Boolean)
    Dim mo As Integer
    Dim effectiveUA, dhwIntGain, diffInThOut As Single
    Dim ThMass As Single

    If (HtgSetpoint.Setback = Setpoint.SetbackExtent.None) Then
      mSetbackEffect.SetAllValues(0)
    Else
      ' ThMass equals what ThermalMass returns for the same inputs.
      ThMass = FloorArea * IIf(ThermalMass = HomeInputs.ThermalMass.Standard, MASS_FT2_STANDARD, MASS_FT2_HEAVY)
      For mo = 1 To 12
        ' Need total UA; we've been using living space UA
        effectiveUA = mUAShell(ShellComponent.IndoorTemp.Living_Space).Sum() +
                      mUAAir(ShellComponent.IndoorTemp.Living_Space)(mo)
        ' Only 60% of gross gains counts, and the outdoor temperature is lowered by 4.5°F. Both
        ' shrink the gap that drives the setback saving.
        dhwIntGain = mIntGainGr(mo) * 0.6F   'Btus/hr
        diffInThOut = (mWx.DBTemp(mo) - 4.5F)       'This will penalize the setback lovers
        mSetbackEffect(mo) = SetbackDeltaT(5, 8, HtgSetpoint.SetpointTemp, diffInThOut, dhwIntGain, effectiveUA, ThMass)
        ' A half-of-home setback keeps 40% of the effect, and ReduceSetbackEffect halves whatever
        ' remains, so both together leave 20%.
        If HtgSetpoint.Setback = Setpoint.SetbackExtent.Half_of_Home Then
          mSetbackEffect(mo) *= 0.4F
        End If
        If ReduceSetbackEffect Then
          mSetbackEffect(mo) *= 0.5F
        End If
      Next mo

    End If

  End Sub


  'Calculates the Setback Delta T
  Private Function SetbackDeltaT(SetBackT As Single, SetBackHrs As Single, DayInT As Single,
                           OutT As Single, gains As Single, UA As Single, Mass As Single) As Single
    ' Treats the house as one time constant, Tau = Mass/UA hours, decaying toward the free-float
    ' temperature OutT + gains/UA. SetBackDuration is how long it coasts to reach the setback, and
    ' X is the degree-hours saved, spread over 24 hours. Example: mass 5,250, UA 500, 68°F day,
    ' 15.5°F outdoor and 1,800 gains give Tau 10.5, TempDiff 48.9, a coast of 1.13 h, X ≈ 37.2 and
    ' a result of ≈ 1.55°F.
    Dim SetBackDuration As Single
    Dim TempDiff As Single
    Dim Tau As Single
    Dim X As Single

    'Calculation of Delta T during setback. We assume a decay of heat and then a recovery period.
    'Setback Duration
    Tau = Mass / UA
    TempDiff = DayInT - (OutT + gains / UA)
    ' A free-float temperature above the setpoint means no heating would be saved.
    If TempDiff < 0 Then
      'if we have net gains then we have no setback effect
      Return 0.0
    Else
      ' Capping at 99% of TempDiff keeps the logarithm's argument positive. A setback larger than
      ' the gap would otherwise take the log of zero or a negative number.
      If SetBackT > 0.99F * TempDiff Then SetBackT = 0.99F * TempDiff
      SetBackDuration = CSng(-Tau * Math.Log(1 - (SetBackT / TempDiff)))
      ' If the house reaches the setback within the setback hours, it holds there for the rest.
      ' Otherwise it coasts the whole period and the exponential decay gives the degree-hours.
      If SetBackDuration <= SetBackHrs Then
        X = SetBackT * (SetBackHrs - SetBackDuration - Tau) + SetBackDuration * TempDiff
      Else
        X = CSng(TempDiff * (SetBackHrs + Tau * (Math.Exp(CDbl(-SetBackHrs / Tau)) - 1.0)))
      End If

    End If

    Return X / 24  'turning X into Delta T over 24 hours

  End Function

#End Region


#Region "  Gross Heat Loss  "

  ''' <summary>
  ''' Gross heat loss per month is UA times the gap between effective indoor and effective outdoor
  ''' temperature, for the living space and the cooled share. The living space uses the setpoint
  ''' minus the setback effect, and the cooled share uses DEG_COOL.
  ''' </summary>
  Private Sub CalcLossGr(HtgSetpoint As Single)
    Dim mo As Integer
    Dim RevisedTemperature, deltaT, sumUA As Single

    ' For heating:
    For mo = 1 To 12
      ' Adjusts indoor temperature for temperature swing
      deltaT = HtgSetpoint - mSetbackEffect(mo)
      ' RevisedTemp lowers the outdoor temperature to reflect daily swings, so a month averaging
      ' near the indoor base still shows some loss.
      RevisedTemperature = RevisedTemp(mWx.DBTemp(mo), deltaT, mWx.DBTempStd(mo), mo)

      'Account for shell, floor, conditioned attic, and vent/inflitration air heat transfer
      ' Compute heat loss assuming setback equal days temp - setback value
      ' Living space
      sumUA = mUAShell(ShellComponent.IndoorTemp.Living_Space).Sum() +
                mUAAir(ShellComponent.IndoorTemp.Living_Space)(mo)
      mLossGr(ShellComponent.IndoorTemp.Living_Space)(mo) = sumUA * (deltaT - RevisedTemperature)

      ' For cooling:
      ' Compute heat gain if cooled space
      ' Cooled space
      sumUA = mUAShell(ShellComponent.IndoorTemp.Cool).Sum() +
                mUAAir(ShellComponent.IndoorTemp.Cool)(mo)
      ' A home with no cooled share has zero UA there, so its Cool loss is set to 0 rather than
      ' computed.
      If sumUA > 0 Then
        RevisedTemperature = RevisedTemp(mWx.DBTemp(mo), DEG_COOL, mWx.DBTempStd(mo), mo)
        mLossGr(ShellComponent.IndoorTemp.Cool)(mo) = sumUA * (DEG_COOL - RevisedTemperature)
      Else
        mLossGr(ShellComponent.IndoorTemp.Cool)(mo) = 0
      End If
    Next mo

  End Sub

  Private Function RevisedTemp(AvgTemp As Single, BaseTemp As Single, MoStd As Single, MoNum As Integer) As Single
    ' Returns an effective outdoor temperature from the monthly average, the base temperature and
    ' the monthly standard deviation, with month length picking the factor. Example: January with
    ' base 65, average 60 and std 4 gives DegEffect 22.28, ratio 0.224, k ≈ 1.074 and a result of
    ' ≈ 57.5°F. The loss then uses a 7.5°F difference instead of 5°F.
    Dim TempRatio As Single
    Dim DegEffect As Single
    Dim value As Single
    Dim k As Single

    'Returns the revised temperature for an air temperature swing
    'This is based on research performed by the state of Maine in the 80's and follows
    '  the same procedures used by REMRATE/ASEAM.  We base our equation here on dT
    '  below base temp.

    Select Case MoNum
      'Note - NOT quite the actual day temp variation in winter months since 12 deg is the
      '  value for a temperature swing of 0.  The factor below maintains a reasonable
      '  variation at 0 swing.
      Case 1, 3, 5, 7, 8, 10, 12
        DegEffect = MoStd * 5.57F
      Case 4, 6, 9, 11
        DegEffect = MoStd * 5.48F
      Case 2
        DegEffect = MoStd * 5.32F
    End Select

    ' A ratio above 1.2 (average well below base) returns the average unchanged, 0.6 to 1.2
    ' applies a linear correction, and below 0.6 uses a log-cosh curve. The two lower branches
    ' agree at 0.6, both giving AvgTemp − 0.0361 × DegEffect, and the linear branch meets AvgTemp
    ' at 1.2.
    TempRatio = (BaseTemp - AvgTemp) / DegEffect

    value = TempRatio
    Select Case value
      Case Is > 1.2F 'high winter temps
        Return AvgTemp

      Case 0.6F To 1.2F
        Return AvgTemp - DegEffect * 0.06012F * (1.2F - TempRatio)

      Case Is < 0.6F 'low winter temps
        k = CSng((Math.Exp(1.698F * TempRatio) + Math.Exp(-1.698F * TempRatio)) / 2.0)
        Return CSng(BaseTemp - DegEffect * (TempRatio / 2.0F + Math.Log(k) / 3.3959999084472656 +
                                      0.20409999787807465))
    End Select

  End Function


#End Region

#Region "  Useable Internal and Solar Gains  "

  Private Sub CalcGrossSolarGain()
    Dim mo As Integer
    Dim dir As Sh_Window.SurfaceOrientation

    ' Gross solar for each orientation is the combined window and wall/door solar area times that
    ' orientation's monthly solar value.
    For mo = 1 To 12
      For Each dir In [Enum].GetValues(GetType( Sh_Window.SurfaceOrientation))
        mSolarGr(dir)(mo) = (mSolarArea(ShellComponentList.SolarSource.Window)(dir) +
                             mSolarArea(ShellComponentList.SolarSource.WallDoor)(dir)) * mWx.Solar(dir)(mo)
      Next
    Next mo

  End Sub

  'IECC substitutes constant internal gain values for those computed above
  Private Sub IECCinternalGains()
    ' Replaces, rather than adds to, the people, appliance and DHW gains, with garage area counted
    ' as floor area. 2,000 ft² and 3 bedrooms give (17,900 + 47,600 + 12,312) / 24 ≈ 3,242 Btu/hr
    ' in every month.
    Dim floorarea As Single = Home.FloorArea.Value + Home.GarageArea.Value

    For mo As Integer = 1 To 12
      mIntGainGr(mo) = CSng((17900.0 + (23.8 * floorarea) + (4104.0 * Home.Bedrooms)) / 24.0)
    Next mo
  End Sub

  ''' <summary>
  ''' Limits internal gains to what offsets loss. Load is gains over 95% of total gross loss. Up to
  ''' 0.5 all gains count, from 0.5 to 5 a fitted curve scales them, and above that net gain equals
  ''' the whole loss. Example: 6,000 Btu/hr of gains against 8,000 of loss gives Load 0.789, Highset
  ''' ≈ 0.873 and a net gain ≈ 5,512.
  ''' </summary>
  Private Sub CalcUseableIntGain()
    Dim Load As Single ' Gains over gross heating load
    Dim Highset As Single
    Dim HLtotal As MonthArray

    HLtotal = mLossGr.Total()
    For mo As Integer = 1 To 12
      ' A month with zero total loss and positive gains gives an infinite Load, which lands in
      ' Case Else and sets the net gain to that zero loss.
      Load = mIntGainGr(mo) / HLtotal(mo) / 0.95F
      Select Case Load
        Case Is <= 0.5
          mIntGainNet(mo) = mIntGainGr(mo)
        Case Is < 5.0
          Highset = CSng((0.19999660551548004 + 2.6746339797973633 * Math.Pow(Load, 0.9047616720199585)) /
                         (1 + 2.6746339797973633 * Math.Pow(Load, 1.9047616720199585)))
          mIntGainNet(mo) = mIntGainGr(mo) / 0.95F * Highset
        Case Else
          mIntGainNet(mo) = HLtotal(mo)
      End Select
    Next mo

  End Sub

  'Return Thermal mass of the living space portion of house
  Private Function ThermalMass(MassLevel As HomeInputs.ThermalMass, LivingFloorArea As Single) As Single
    If MassLevel = HomeInputs.ThermalMass.Standard Then
      ' Mass is the per-square-foot value times living floor area, and any level but Standard uses
      ' the heavy value.
      Return LivingFloorArea * MASS_FT2_STANDARD
    Else
      Return LivingFloorArea * MASS_FT2_HEAVY
    End If
  End Function

  ''' <summary>
  ''' Finds usable solar per month from SolPerLoad, the ratio of gross solar to the living-space
  ''' load left after internal gains. Below 3, a rational curve gives utilization, with coefficients
  ''' chosen by solLag, the thermal mass per unit of solar gain. At 3 or more, or with no load left,
  ''' utilization is set so net solar equals that remaining load exactly.
  ''' </summary>
  Private Sub CalcUseableSolar(LivingThMass As Single)
    ' Compute useable solar gain
    Dim A, B, C, D As Single ' Variables to define curves
    Dim LoadFraction, SolPerLoad, solLag As Single
    Dim HLTotal As MonthArray
    Dim solarGainTotal As MonthArray
    Dim mo As Integer

    HLTotal = mLossGr.Total()
    solarGainTotal = mSolarGr.Total()
    For mo = 1 To 12
      ' LoadFraction uses the total loss of both spaces, but the load it scales is the
      ' living-space loss only.
      LoadFraction = (HLTotal(mo) - mIntGainNet(mo)) / HLTotal(mo)
      If (LoadFraction * mLossGr(ShellComponent.IndoorTemp.Living_Space)(mo)) > 0 Then
        SolPerLoad = solarGainTotal(mo) / (LoadFraction * mLossGr(ShellComponent.IndoorTemp.Living_Space)(mo))
      Else
        ' With no remaining load, SolPerLoad is pushed to 10,000, which takes the no-usable-solar
        ' branch.
        SolPerLoad = 10000
      End If
      If SolPerLoad < 3 Then
        ' We do have useable solar gain
        ' Determine thermal lag
        If (solarGainTotal(mo) > 0) Then
          solLag = LivingThMass / solarGainTotal(mo)
        Else
          ' No solar gain sets a lag of 100, which falls to the last curve.
          solLag = 100
        End If

        Select Case solLag
          Case Is <= 1.2F
            A = 1.112 : B = -0.2334 : C = 0.866 : D = -0.2611
          Case Is <= 2.722F
            A = 1.01 : B = 0.4038 : C = 0.5574 : D = 0.4394
          Case Is <= 6
            A = 0.995 : B = 0.0822 : C = 0.04319 : D = 0.3084
          Case Else
            A = 0.9863 : B = 0.07736 : C = -0.05354 : D = 0.3437
        End Select

        ' Example: SolPerLoad 0.5 with lag 2 uses the second curve, (1.01 + 0.2019) / (1 + 0.2787
        ' + 0.1099) ≈ 0.873.
        mSolarUtiliz(mo) = (A + B * SolPerLoad) / (1 + C * SolPerLoad + D * SolPerLoad * SolPerLoad)
        If mSolarUtiliz(mo) > 1 Then mSolarUtiliz(mo) = 1
        ' Capping at 1/SolPerLoad keeps net solar from exceeding the remaining living load, since
        ' solar × (1/SolPerLoad) equals that load.
        If (SolPerLoad > 0) AndAlso (mSolarUtiliz(mo) > (1 / SolPerLoad)) Then mSolarUtiliz(mo) = 1 / SolPerLoad
        mSolarNet(mo) = solarGainTotal(mo) * mSolarUtiliz(mo)
      Else
        ' No useable solar gain
        mSolarUtiliz(mo) = 1 / SolPerLoad
        ' Gives the same result as solar × (1/SolPerLoad) whenever the remaining load is positive.
        mSolarNet(mo) = LoadFraction * mLossGr(ShellComponent.IndoorTemp.Living_Space)(mo)
      End If
    Next mo

  End Sub
#End Region

#Region "Total Heat Use Calculation"
  Private Sub CalcNetHeatLoad()
    Dim hltotal As MonthArray

    hltotal = mLossGr.Total()
    For mo As Integer = 1 To 12
      ' Net load is total gross loss less the usable gains found above. It is the average Btu/hr
      ' the heaters must supply.
      mHeatLoadNet(mo) = hltotal(mo) - mIntGainNet(mo) - mSolarNet(mo)
    Next mo
  End Sub

  ''' <summary>
  ''' Splits the net heating load between the primary and secondary heaters by a fixed share for the
  ''' secondary's use level: Some gives 25% to the secondary and 75% to the primary. A secondary
  ''' with no fuel, or with an unlisted use level, takes nothing.
  ''' </summary>
  Private Sub CalcHtgSysLoad(htrSecondary As Heater)
    Dim primeFrac, secFrac As Single

    If htrSecondary.Fuel = HomeInputs.FuelType.None Then
      secFrac = 0.0
    Else
      Select Case htrSecondary.Use
        Case Heater.HeaterUse.Low
          secFrac = 0.1
        Case Heater.HeaterUse.Some
          secFrac = 0.25
        Case Heater.HeaterUse.Moderate
          secFrac = 0.4
      End Select
    End If

    primeFrac = 1 - secFrac
    For mo As Integer = 1 To 12
      mHtgSysLoad(SpaceHeaterList.HeaterUsage.Primary)(mo) = mHeatLoadNet(mo) * (primeFrac)
      mHtgSysLoad(SpaceHeaterList.HeaterUsage.Secondary)(mo) = mHeatLoadNet(mo) * secFrac
    Next mo

  End Sub

  ''' <summary>
  ''' For each heater, works back from the delivered load to fuel through distribution and plant
  ''' efficiencies, booking auxiliary electricity separately. Example: a 20,000 Btu/hr load with 90%
  ''' distribution, 80% plant and 2% aux gives a distribution loss of 2,222. The plant delivers
  ''' 22,222, of which 444 is electric, and its loss is 21,778 × 0.25 = 5,444, so fuel is 27,222
  ''' Btu/hr. Efficiencies must be above zero.
  ''' </summary>
  Private Sub CalcHtgSysUse( heaters As SpaceHeaterList)
    Dim parasiticFraction As Single
    Dim plantEff, electricDistEff As Single
    Dim electricUseToDist As Single
    Dim electricUseOfDist As Single
    Dim plantElectricUse As Single
    Dim plantLoss, fuelUse As Single
    Dim htr As Heater
    Dim electMMbtu, heatingMMbtu As Single


    ' Set all heating system use and loss to 0
    mHtgSysLoss.SetAllValues(0.0F)
    mSpaceFuel.SetAllValues(0)
    mSpaceFuelDetail.SetAllValues(0)
    mSpaceAuxFuel = 0

    ' for each heating system
    For Each system As SpaceHeaterList.HeaterUsage In [Enum].GetValues(GetType( SpaceHeaterList.HeaterUsage))
      ' Get heating system data
      htr = heaters(system)

      ' Mark efficiencies as not present
      mHtgEffic(Heater.HeatingEffic.Plant)(system) = -99
      ' -99 marks an absent heater for reports and is overwritten below only for heaters with
      ' fuel. The first heater with fuel None ends the loop, so heaters after it are neither
      ' marked nor calculated.
      mHtgEffic(Heater.HeatingEffic.Distribution)(system) = -99

      ' If this is not a heating system, stop
      If htr.Fuel = HomeInputs.FuelType.None Then Exit For

      'keep efficiencies
      mHtgEffic(Heater.HeatingEffic.Plant)(system) = htr.EfficiencyPlant
      mHtgEffic(Heater.HeatingEffic.Distribution)(system) = htr.Distribution.Efficiency
      ' 1/eff − 1 is the loss per unit delivered: 0.9 gives 0.111 and 0.8 gives 0.25.
      electricDistEff = 1 / mHtgEffic(Heater.HeatingEffic.Distribution)(system) - 1
      plantEff = 1 / mHtgEffic(Heater.HeatingEffic.Plant)(system) - 1

      parasiticFraction = htr.AuxPowerPct / 100

      heatingMMbtu = 0
      electMMbtu = 0
      For mo As Integer = 1 To 12
        ' First figure out distribution system heat loss
        electricUseToDist = mHtgSysLoad(system)(mo) * electricDistEff
        ' Heat the plant must deliver, of which a share is auxiliary electric power
        plantElectricUse = (mHtgSysLoad(system)(mo) + electricUseToDist)
        ' Auxiliary power supplies part of the plant's heat output, so it is taken out before
        ' plant losses and fuel are figured.
        electricUseOfDist = plantElectricUse * parasiticFraction
        plantElectricUse = plantElectricUse - electricUseOfDist
        ' The plant also has its own losses of heat, so fuel use is
        ' heat produced + plant losses.
        plantLoss = plantElectricUse * plantEff
        fuelUse = plantElectricUse + plantLoss

        ' System loss keeps only distribution and plant losses. CostByComponent prices these as
        ' the heating-system cost.
        mHtgSysLoss(system)(mo) = electricUseToDist + plantLoss
        mFuel(htr.Fuel)(mo) += fuelUse
        mFuel(HomeInputs.FuelType.Electric)(mo) += electricUseOfDist
        Dim hours As Single = MonthArray.HoursInMonth(mo)
        heatingMMbtu += fuelUse * hours

        electMMbtu += (electricUseOfDist * hours)
      Next mo

      ' Hourly rates times month hours give Btu, and dividing by a million gives the annual MMBtu
      ' kept in mSpaceFuel, in mSpaceFuelDetail per heater and, for aux electric, in
      ' mSpaceAuxFuel.
      mSpaceFuel(htr.Fuel) += heatingMMbtu / 1000000.0F
      mSpaceFuel(HomeInputs.FuelType.Electric) += electMMbtu / 1000000.0F
      ' Spaceheating Fuel by Heater Type (Primary or Secondary)
      mSpaceFuelDetail(system)(htr.Fuel) += (heatingMMbtu / 1000000.0F)
      mSpaceFuelDetail(system)(HomeInputs.FuelType.Electric) += (electMMbtu / 1000000.0F)

      mSpaceAuxFuel += (electMMbtu / 1000000.0F)

    Next system
  End Sub

    ''' <summary>
    ''' Estimates cooling with temperature bins. For each bin at or above setpoint − 5°F, hourly
    ''' gain is conduction plus gross internal gains plus cooling-season solar scaled by the bin's
    ''' solar ratio; it is summed only when positive and weighted by bin hours. Example: UA 500, an
    ''' 80°F bin at a 75°F setpoint, 3,000 of gains and 2,000 of solar give 7,500 Btu/hr. Over 40
    ''' bin hours in a 720-hour month, the average load is about 417 Btu/hr.
    ''' </summary>
    Private Sub CalcCoolingLoadAndFuel()
        mCoolingLoad.SetAllValues( 0.0F)
        mCoolingFuel.SetAllValues( 0)

        ' With no cooling system, the load and fuel stay at the zeros set above.
        If Not mHome.CoolingSys.IsPresent Then Exit Sub

        Dim coolingSolarArea = mHome.ShellComponents.SolarArea(mWx.SolarWind*mWindMult*SITE_SURFACE_MULT, ShellComponentList.Season.Cooling)
        Dim coolSetpoint As Single = mHome.CoolingSetpoint.SetpointTemp
        Dim coolingSystemEfic = mHome.CoolingSys.EfficiencyTotal
        Dim mo As Int32

        For mo = 1 To 12
            ' First find the solar gain for the month.
            ' Then, for each temperature bin at or above coolSetpoint - 5F, sum the hourly cooling gains
            Dim solarGain As Single = 0
            For Each dir As Sh_Window.SurfaceOrientation In [Enum].GetValues(GetType( Sh_Window.SurfaceOrientation))
                solarGain += (coolingSolarArea(ShellComponentList.SolarSource.Window)(dir) +
                            coolingSolarArea(ShellComponentList.SolarSource.WallDoor)(dir))*mWx.Solar(dir)(mo)
            Next
            ' Conduction uses the full living-space UA regardless of the cooled fraction.
            Dim UA = mUAShell(ShellComponent.IndoorTemp.Living_Space).Sum + mUAAir(ShellComponent.IndoorTemp.Living_Space)(mo)
            Dim sumHourlyCoolGains As Single = 0
            For Each binData In mWx.BinData(mo)
                If binData.Temperature >= coolSetpoint - 5 Then
                    Dim hourlyCoolGain = UA*(binData.Temperature - coolSetpoint) + mIntGainGr(mo) +
                                         solarGain*binData.SolarRatio
                    If hourlyCoolGain > 0 Then sumHourlyCoolGains += hourlyCoolGain*binData.HourCount
                End If
            Next
            ' Average hourly cooling load for this month in BTU/hr; divide by efficiency for electric use
            Dim hours As Single = MonthArray.HoursInMonth(mo)
            Dim monthlyCoolingLoad As Single = sumHourlyCoolGains/hours
            ' Dividing the average load by the system efficiency gives an electric rate. It is
            ' added to monthly electric fuel, and its value times hours over a million goes to
            ' annual cooling MMBtu.
            Dim KWhAux = monthlyCoolingLoad/coolingSystemEfic
            mCoolingLoad(mo) = monthlyCoolingLoad ' average load in BTU/hr
            mFuel(HomeInputs.FuelType.Electric)(mo) += KWhAux
            mCoolingFuel(HomeInputs.FuelType.Electric) += KWhAux*hours/1000000.0F
        Next
    End Sub

  Private Sub CalcTotalFuel()
      ' mTotFuel is cleared and rebuilt as the sum of the four annual MMBtu end-use dictionaries,
      ' so it must run after all of them are final.
      mTotFuel.SetAllValues( 0)

    'Separate the total fuel into space heating, water heating, and appliances
    mTotFuel.AddDictionary( mSpaceFuel)
    mTotFuel.AddDictionary( mDHWFuel)
    mTotFuel.AddDictionary( mAppFuel)

      ' Add Cooling
      mTotFuel.AddDictionary( mCoolingFuel)
  End Sub

  ''' <summary>
  ''' Prices each fuel month by month: the monthly average rate times hours gives Btu, divided by
  ''' BtuPerUnit for fuel units. Electric and gas go through their utility rate objects one month at
  ''' a time, and other fuels use a flat price per unit. Example: 3,000 Btu/hr over 720 hours is
  ''' 2,160,000 Btu before dividing by BtuPerUnit.
  ''' </summary>
  Private Sub CalcAnnualCost()
    Dim totCost, fuelUsed, fcost As Single
    Dim mo As Integer
    Dim fuelObj As FuelDataStruct
    Dim Fuel As HomeInputs.FuelType

      mTotCost.SetAllValues(0F)
      ' fuel is in M, Btus
      For Each Fuel In mTotCost.KeyArray()
          totCost = 0
          fuelObj = FuelData(Fuel)
          ' Fuels with no annual use keep a cost of 0 and never reach the utility charges.
          If mTotFuel(Fuel) > 0 Then
              For mo = 1 To 12
                  ' translate to "per Fuel Units"
                  fuelUsed = mFuel(Fuel)(mo) * MonthArray.HoursInMonth(mo) / fuelObj.BtuPerUnit
                  Select Case Fuel
                      Case HomeInputs.FuelType.Electric
                          fcost = CSng(mElectricUtility.Cost(fuelUsed))
                      Case HomeInputs.FuelType.Natural_Gas
                          fcost = CSng(mGasUtility.Cost(fuelUsed))
                      Case Else
                          fcost = (fuelUsed * mFuelPrice(Fuel))
                  End Select
                  totCost += fcost
              Next mo
          End If
          mTotCost(Fuel) = totCost
      Next Fuel

  End Sub

#End Region

#Region "Cost Apportionment by Loss Type"
   ''' <summary>
   ''' Splits annual cost by loss type. Heating-system losses and aux electricity are priced at each
   ''' fuel's average unit cost, TotalCost ÷ TotalFuel, so 10 MMBtu of gas losses when 100 MMBtu
   ''' costs $1,500 gives $150. The rest of space-heating cost is shared among the five shell and
   ''' air parts in proportion to ShellLoss. DHW, appliances and cooling take their end-use costs
   ''' directly.
   ''' </summary>
   Public Function CostByComponent() As SummaryByLoss
    Dim totalSystemAnnualHeatCost, heatingCounter, annualNonSystem As Single
      Dim summaryLoss As SummaryByLoss
      Dim shellLosses As SummaryByLoss
      Dim totLoss As Single
      Dim totSpaceHtgCost As Single

    totalSystemAnnualHeatCost = 0.0
      summaryLoss = New SummaryByLoss()

      '---------------------------------------------------------------------
      ' Apportion costs for each heating system (primary, secondary).
      ' This only figures the cost for the Heating System, not rolled into the Walls, windows etc. yet.
      '---------------------------------------------------------------------
      For Each heaterUsage In [Enum].GetValues(GetType( SpaceHeaterList.HeaterUsage))
          heatingCounter = 0.0
          Dim heatingFuelType = Home.SpaceHeaters(heaterUsage).Fuel
          If heatingFuelType <> HomeInputs.FuelType.None Then
              ' The heater's monthly loss rates are summed to an annual total and divided by a
              ' million to match TotalFuel's MMBtu.
              heatingCounter += mHtgSysLoss(heaterUsage).TotalHourly()
          End If
          ' A heater with no fuel or no loss adds nothing, which also avoids dividing by zero
          ' fuel.
          If heatingCounter <> 0 Then
              totalSystemAnnualHeatCost += heatingCounter/1000000.0F/TotalFuel.Item(heatingFuelType)*
                                           TotalCost.Item(heatingFuelType)
          End If
      Next
      'Put Aux cost in Heating System Cost
      totalSystemAnnualHeatCost +=
          mSpaceAuxFuel/TotalFuel(HomeInputs.FuelType.Electric)*TotalCost(HomeInputs.FuelType.Electric)

      summaryLoss.HeatingSystem = totalSystemAnnualHeatCost

      '-------------------------------------------------------------------------------------------
      ' ShellLoss gives the costs for: Air,Shell Floor, Wall, Window, Ceiling.
      ' The space heating cost less the heating system cost is apportioned to each
      '  loss component.  Note that internal and solar gains were already subtracted
      '  out while computing ShellLoss.
      '-------------------------------------------------------------------------------------------
      totSpaceHtgCost = CostForEndUse( EndUses.Space_Heating)
      annualNonSystem = totSpaceHtgCost -totalSystemAnnualHeatCost
      shellLosses = ShellLoss()
      totLoss = shellLosses.Floor + shellLosses.WallDoor + shellLosses.Window +
                shellLosses.Ceiling + shellLosses.Air
      ' With no shell loss, the five shell shares keep their defaults.
      If totLoss <> 0 Then
          '-------------------------------------------------------------------------------------
          ' Shell Losses allotted to each type of loss, respectively
          '-------------------------------------------------------------------------------------
          summaryLoss.Floor = shellLosses.Floor/totLoss*annualNonSystem
          summaryLoss.WallDoor = shellLosses.WallDoor/totLoss*annualNonSystem
          summaryLoss.Window = shellLosses.Window/totLoss*annualNonSystem
          summaryLoss.Ceiling = shellLosses.Ceiling/totLoss*annualNonSystem
          summaryLoss.Air = shellLosses.Air/totLoss*annualNonSystem
      End If

      '-------------------------------------------------------------------------------------
      ' Costs for DHW, Lights and Appliances, and Cooling
      '-------------------------------------------------------------------------------------

      summaryLoss.DHW = CostForEndUse( EndUses.DHW)
      summaryLoss.Appliances = CostForEndUse( EndUses.Lights_and_Appliances)
      summaryLoss.Cooling = CostForEndUse( EndUses.Cooling)
      Return summaryLoss
  End Function

  ''' <summary>
  ''' Returns annual MMBtu of net heating loss by component in four steps. Each space's monthly
  ''' gross loss is split into air and shell by the air share of UA, and the shell part is allocated
  ''' to categories by UA share. Usable solar is then subtracted from windows and walls/doors, and
  ''' all five parts are scaled down together by net internal gains. Example: floor 10, wall 20,
  ''' window 20, ceiling 15 and air 30 (95 total) with 19 of gains are each multiplied by 0.8.
  ''' </summary>
  Public Function ShellLoss() As SummaryByLoss
    Dim ProportionAir As Single
    Dim AirLoss As SingleDictionary(Of ShellComponent.IndoorTemp)
    Dim shellPart As SingleDictionary(Of ShellComponent.IndoorTemp)
    Dim lossPerBtu As Single
    Dim lossTotDegDays, dirArea As Single
    Dim netLossReducer As Single
    Dim Gains As Single
    Dim mo As Integer
    Dim ordained, solarWindow, solarWallDoor As Single
    Dim dir As Sh_Window.SurfaceOrientation
    Dim space As ShellComponent.IndoorTemp
    Dim spaces() As ShellComponent.IndoorTemp
    Dim net As Single
      Dim summaryLoss As SummaryByLoss

    summaryLoss = New SummaryByLoss()
    AirLoss = New SingleDictionary(Of ShellComponent.IndoorTemp)()
    shellPart = New SingleDictionary(Of ShellComponent.IndoorTemp)()
    spaces = New ShellComponent.IndoorTemp() {ShellComponent.IndoorTemp.Living_Space, ShellComponent.IndoorTemp.Cool}
    ' here we are splitting each space's loss into the portions due to air exchange and shell,
    ' based on the monthly air and shell UAs
    For mo = 1 To 12
      For Each space In spaces
        ' A space with no UA gets no air share, avoiding a division by zero.
        If (mUAAir(space)(mo) + mUAShell(space).Sum) <> 0 Then
          ProportionAir = mUAAir(space)(mo)/ (mUAAir(space)(mo) +
                                              mUAShell(space).Sum)
        Else
          ProportionAir = 0
        End If

        AirLoss(space) += mLossGr(space)(mo)*ProportionAir*
                          MonthArray.HoursInMonth(mo)/1000000.0F
        shellPart(space) += mLossGr(space)(mo)*(1 - ProportionAir)*
                            MonthArray.HoursInMonth(mo)/1000000.0F
      Next
    Next mo
    summaryLoss.Air = AirLoss.Sum()

    'Allocates shell loss to the shell component categories by their share of the shell UA.
    For Each comp As ShellComponentList.UAcategory In mUAShell(ShellComponent.IndoorTemp.Living_Space).Keys
      net = 0.0
      For Each space In spaces
        If mUAShell(space).Sum <> 0 Then
          lossPerBtu = mUAShell(space)(comp)/ mUAShell(space).Sum()
          net += shellPart(space)*lossPerBtu
        End If
      Next
      Select Case comp
        Case ShellComponentList.UAcategory.Floor
          summaryLoss.Floor = net
        Case ShellComponentList.UAcategory.WallDoor
          summaryLoss.WallDoor = net
        Case ShellComponentList.UAcategory.Window
          summaryLoss.Window = net
        Case ShellComponentList.UAcategory.Ceiling
          summaryLoss.Ceiling = net
      End Select
    Next comp

    ' Useable solar gain through windows and walls/doors
    For mo = 1 To 12
      ordained = 0.0
      net = 0.0

      ' Each orientation's gross solar is split by area: the window share goes to windows and the
      ' rest to walls/doors. Both are then scaled by that month's utilization.
      For Each dir In mSolarArea(ShellComponentList.SolarSource.Window).Keys
        dirArea = mSolarArea(ShellComponentList.SolarSource.Window)(dir) +
                  mSolarArea(ShellComponentList.SolarSource.WallDoor)(dir)
        If dirArea <> 0 Then
          ordained += mSolarGr(dir)(mo)*mSolarArea(ShellComponentList.SolarSource.Window)(dir)/dirArea
        End If
        net += mSolarGr(dir)(mo)
      Next dir
      solarWindow += (ordained*mSolarUtiliz(mo)*
                      MonthArray.HoursInMonth(mo)/1000000.0F)
      solarWallDoor += ((net - ordained)*
                        mSolarUtiliz(mo)*MonthArray.HoursInMonth(mo)/1000000.0F)
    Next mo
    summaryLoss.Window -= solarWindow
    summaryLoss.WallDoor -= solarWallDoor

    'Account for Internal gains; we take out gains from all components
    netLossReducer = mIntGainNet.TotalHourly()/ 1000000.0F
    ' proportionately
    lossTotDegDays = summaryLoss.Floor + summaryLoss.WallDoor + summaryLoss.Window + summaryLoss.Ceiling +
                     summaryLoss.Air
    ' Gains is the fraction of loss left after internal gains. With a zero total, the components
    ' stay unchanged.
    If lossTotDegDays <> 0 Then
      Gains = 1 - netLossReducer/lossTotDegDays
    Else
      Gains = 1
    End If

    summaryLoss.Floor = summaryLoss.Floor*Gains
    summaryLoss.WallDoor = summaryLoss.WallDoor*Gains
    summaryLoss.Window = summaryLoss.Window*Gains
    summaryLoss.Ceiling = summaryLoss.Ceiling*Gains
    summaryLoss.Air = summaryLoss.Air*Gains
    Return summaryLoss
  End Function

  ''' <summary>
  ''' Writes annual totals, April (month 4) rates and the price, fuel and cost dictionaries to the
  ''' console.
  ''' </summary>
  Public Sub DebugOutput()
    Console.WriteLine("Total Annual Fuel Cost: {0:$#,##0}", mTotCost.Sum)
    Console.WriteLine("Gross Loss: {0:0.0} MMBtu/year", mLossGr.TotalHourly()/ 1000000.0F)
    Console.WriteLine("Gross Internal Gains: {0:0.0} MMBtu/year", mIntGainGr.TotalHourly()/ 1000000.0)
    Console.WriteLine("Gross Solar Gains: {0:0.0} MMBtu/year", mSolarGr.TotalHourly()/ 1000000.0F)
    Console.WriteLine("")

    Console.WriteLine("April Energy Flows")
    Console.WriteLine("Gross Loss: {0:#,##0} Btu/hour", mLossGr(ShellComponent.IndoorTemp.Living_Space)(4) +
                      mLossGr(ShellComponent.IndoorTemp.Cool)(4))
    Console.WriteLine("Gross Internal Gains: {0:#,##0} Btu/hour", mIntGainGr(4))
    Console.WriteLine("Gross Solar Gains: {0:#,##0} Btu/hour", mSolarGr(Sh_Window.SurfaceOrientation.Horizontal)(4) +
                      mSolarGr(Sh_Window.SurfaceOrientation.Not_South)(4) +
                      mSolarGr(Sh_Window.SurfaceOrientation.South)(4))
    Console.WriteLine("Fuel Prices:")
    Console.WriteLine(mFuelPrice)
    Console.WriteLine("Total Fuel Use:")
    Console.WriteLine(mTotFuel)
    Console.WriteLine("Total Fuel Cost:")
    Console.WriteLine(mTotCost)
  End Sub

#End Region


#Region "Calculation State"

  'Infiltration
  Dim mNatInfil As New MonthArray

  'Ventilation and indoor Air
  Dim mVentCfm, mVentASE As New MonthArray


  ''' <summary>
  ''' Monthly air UA in Btu/hr·°F for the living space and the cooled share, filled by CalcAirUA.
  ''' </summary>
  Dim mUAAir As New MonthArrayDictionary(Of ShellComponent.IndoorTemp)
  ''' <summary>
  ''' Shell UA by space and category, replaced on each Calculate from UAsummary. It is Nothing until
  ''' the first run.
  ''' </summary>
  Dim mUAShell As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.UAcategory)

  'Solar Gain
  Dim mSolarArea As New SingleDictionary2Key(Of ShellComponentList.SolarSource, Sh_Window.SurfaceOrientation)

  'HEATING SYSTEM
  Dim mHtgEffic As New SingleDictionary2Key(Of Heater.HeatingEffic, SpaceHeaterList.HeaterUsage) 'efficenecies are stored so that users can see them in the report
  ''' <summary>
  ''' Monthly °F drop in effective indoor temperature from setback.
  ''' </summary>
  Dim mSetbackEffect As New MonthArray
  ''' <summary>
  ''' Monthly average gross loss in Btu/hr for each space.
  ''' </summary>
  Dim mLossGr As New MonthArrayDictionary(Of ShellComponent.IndoorTemp)
  Dim mSolarGr As New MonthArrayDictionary(Of Sh_Window.SurfaceOrientation)
  ''' <summary>
  ''' Utilization fraction and usable solar in Btu/hr, by month.
  ''' </summary>
  Dim mSolarUtiliz, mSolarNet As New MonthArray
  Dim mIntGainGr, mIntGainNet As New MonthArray
  Dim mHeatLoadNet As New MonthArray 'Net Heating load
  ''' <summary>
  ''' The net load assigned to each heater and that heater's losses, in Btu/hr by month.
  ''' </summary>
  Dim mHtgSysLoad, mHtgSysLoss As New MonthArrayDictionary(Of SpaceHeaterList.HeaterUsage)
  ''' <summary>
  ''' Average monthly cooling load in Btu/hr.
  ''' </summary>
  Dim mCoolingLoad As New MonthArray

  ' Total Home Fuel
  Private mFuel As New MonthArrayDictionary(Of HomeInputs.FuelType)

  ''' <summary>
  ''' Annual MMBtu by fuel. mFuel just above instead holds monthly average Btu/hr rates per fuel,
  ''' which CalcAnnualCost prices.
  ''' </summary>
  Private mSpaceFuel As New SingleDictionary(Of HomeInputs.FuelType)
  Dim mSpaceFuelDetail As New SingleDictionary2Key(Of SpaceHeaterList.HeaterUsage, HomeInputs.FuelType)
  Dim mDHWFuel As New SingleDictionary(Of HomeInputs.FuelType)
  Dim mAppFuel As New SingleDictionary(Of HomeInputs.FuelType)
  Dim mCoolingFuel As New SingleDictionary(Of HomeInputs.FuelType)
  Private mTotFuel As New SingleDictionary(Of HomeInputs.FuelType)

  ''' <summary>
  ''' Annual cost by fuel from CalcAnnualCost.
  ''' </summary>
  Dim mTotCost As New SingleDictionary(Of HomeInputs.FuelType)

  ''' <summary>
  ''' Annual MMBtu of heater auxiliary electricity, priced into the heating-system cost.
  ''' </summary>
  Private mSpaceAuxFuel As Single

#End Region
  ''' <summary>
  ''' Inputs of the most recent Calculate.
  ''' </summary>
  Private mHome As HomeInputs

  'Environment data kept here
  Private mWxCityID As Integer = -99
  Private mWx As Weather
  ''' <summary>
  ''' Site wind multiplier from SiteWindMult, used by infiltration, UA and both solar-area calls.
  ''' </summary>
  Private mWindMult As Single

  'Fuel price data
  Private mFuelPrice As SingleDictionary(Of HomeInputs.FuelType)
  ''' <summary>
  ''' The -99 starting IDs make the first Calculate load the rate objects.
  ''' </summary>
  Private mElecUtilID As Integer = -99
  Private mElectricUtility As Utility
  Private mGasUtilID As Integer = -99
  Private mGasUtility As Utility
  ''' <summary>
  ''' Escalation records searched by year in EnergyCostPV.
  ''' </summary>
  Private mPVfactors As List(Of AkWarmEnergyLibraryEntities.FuelEscalation)


  'Appliance allocation
  Private Shared mLtAppAlloc() As Single = New Single() {0, 1.13, 1.075, 1, 0.925, 0.87, 0.85, 0.87, 0.925, 1, 1.075, _
                                                         1.13, 1.15}

  'Makes public entities from private data

  Public ReadOnly Property Home() As HomeInputs
    Get
      Return mHome
    End Get
  End Property

  Public ReadOnly Property Wx() As Weather
    Get
      Return mWx
    End Get
  End Property

  Public ReadOnly Property NatInfil() As MonthArray
    Get
      Return mNatInfil
    End Get
  End Property

  Public ReadOnly Property UAAir() As MonthArrayDictionary(Of ShellComponent.IndoorTemp)
    Get
      Return mUAAir
    End Get
  End Property

  Public ReadOnly Property UAShell() As SingleDictionary2Key(Of ShellComponent.IndoorTemp, 
                                                             ShellComponentList.UAcategory)
    Get
      Return mUAShell
    End Get
  End Property

  Public ReadOnly Property LossGr() As MonthArrayDictionary(Of ShellComponent.IndoorTemp)
    Get
      Return mLossGr
    End Get
  End Property

  Public ReadOnly Property SolarGr() As MonthArrayDictionary(Of Sh_Window.SurfaceOrientation)
    Get
      Return mSolarGr
    End Get
  End Property

  Public ReadOnly Property SolarNet() As MonthArray
    Get
      Return mSolarNet
    End Get
  End Property

  Public ReadOnly Property IntGainGr() As MonthArray
    Get
      Return mIntGainGr
    End Get
  End Property

  Public ReadOnly Property IntGainNet() As MonthArray
    Get
      Return mIntGainNet
    End Get
  End Property

  Public ReadOnly Property HtgSysLoad() As MonthArrayDictionary(Of SpaceHeaterList.HeaterUsage)
    Get
      Return mHtgSysLoad
    End Get
  End Property

  Public ReadOnly Property CoolingLoad() As MonthArray
         Get
             Return mCoolingLoad
         End Get
     End Property

  Public ReadOnly Property SpaceFuel() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mSpaceFuel
    End Get
  End Property

  Public ReadOnly Property SpaceFuelDetail() As SingleDictionary2Key(Of SpaceHeaterList.HeaterUsage, 
                                                                     HomeInputs.FuelType)
    Get
      Return mSpaceFuelDetail
    End Get
  End Property

  Public ReadOnly Property DHWFuel() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mDHWFuel
    End Get
  End Property

  Public ReadOnly Property AppFuel() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mAppFuel
    End Get
  End Property

  Public ReadOnly Property CoolingFuel() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mCoolingFuel
    End Get
  End Property

  Public ReadOnly Property TotalFuel() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mTotFuel
    End Get
  End Property

  ''' <summary>
  ''' Total and any unlisted end use both return the whole-home totals.
  ''' </summary>
  Public Function FuelForEndUse(endUse As EndUses) As SingleDictionary(Of HomeInputs.FuelType)
    Select Case endUse
      Case EnergyCalc.EndUses.DHW
        Return DHWFuel
      Case EnergyCalc.EndUses.Lights_and_Appliances
        Return AppFuel
      Case EnergyCalc.EndUses.Space_Heating
        Return SpaceFuel
      Case EnergyCalc.EndUses.Cooling
        Return CoolingFuel
      Case EnergyCalc.EndUses.Total
        Return TotalFuel
      Case Else
        Return TotalFuel
    End Select
  End Function

  Public ReadOnly Property TotalCost() As SingleDictionary(Of HomeInputs.FuelType)
    Get
      Return mTotCost
    End Get
  End Property

  ''' <summary>
  ''' An end use's cost is its annual fuel priced at each fuel's average unit cost, so 20 of 100
  ''' MMBtu of gas costing $1,500 gives $300. Fuels with no use for that end use are skipped.
  ''' </summary>
  Public Function CostForEndUse(endUse As EndUses) As Single
    Dim fuelDict As SingleDictionary(Of HomeInputs.FuelType)
    Dim fuel As HomeInputs.FuelType

    fuelDict = FuelForEndUse(endUse)
    Dim retVal As Single = 0
      For Each fuel In fuelDict.Keys
          If fuelDict(fuel) > 0 Then
              retVal += (fuelDict(fuel)/TotalFuel(fuel)*TotalCost(fuel))
          End If
      Next


    Return retVal
  End Function


  ''' <summary>
  ''' Finds the first escalation record whose Year equals period; records without a Year never
  ''' match. Each fuel's annual cost is then weighted by that fuel's present-value factor, and only
  ''' fuels with positive cost count.
  ''' </summary>
  Public Function EnergyCostPV(period As Integer)
    Dim cost As Single
    Dim retVal As Single
      Dim factors = mPVfactors.Find( _
                                 Function(rec)
                                   Return IIf(Not rec.Year.HasValue, False, rec.Year = period)
                                 End Function)


    retVal = 0
    For Each fuel In mTotCost.Keys
      cost = mTotCost(fuel)
      If cost > 0 Then
        Select Case fuel
          Case HomeInputs.FuelType.Electric
            retVal += cost * factors.PVElectric
          Case HomeInputs.FuelType.Natural_Gas
            retVal += cost * factors.PVGas
          Case HomeInputs.FuelType.Propane
            retVal += cost * factors.PVPropane
          Case HomeInputs.FuelType.Oil_No_1
            retVal += cost * factors.PVOil1
          Case HomeInputs.FuelType.Oil_No_2
            retVal += cost * factors.PVOil2
          Case HomeInputs.FuelType.Birch
            retVal += cost * factors.PVBirch
          Case HomeInputs.FuelType.Coal
            retVal += cost * factors.PVCoal
          Case HomeInputs.FuelType.Spruce
            retVal += cost * factors.PVSpruce
        End Select
      End If
    Next

    Return retVal

  End Function

  ''' <summary>
  ''' Electric CO2 converts MMBtu back to fuel units through BtuPerUnit and multiplies by the
  ''' utility's CO2 per unit, with 2.8 passed to ChgNull as the fallback. Other fuels use MMBtu
  ''' times their CO2 per MMBtu.
  ''' </summary>
  Public ReadOnly Property CO2lbs() As Single
    Get
      ' Compute lbs CO2 per year
      '-------------------------------------------------------
      Dim TotalCO2 As Single
      TotalCO2 = 0
      For Each fuelItem In TotalFuel.Keys
        Dim fuelObj = FuelData(fuelItem)

        Select Case fuelItem
          Case HomeInputs.FuelType.Electric
            'Electric has variable co2 based on the utility. 
            TotalCO2 += ((mTotFuel(fuelItem) * 1000000.0F / fuelObj.BtuPerUnit) * ChgNull(  mElectricUtility.CO2, 2.8F  ))
          Case Else
            TotalCO2 += mTotFuel(fuelItem) * fuelObj.CO2perMMBtu
        End Select
      Next fuelItem

      Return TotalCO2
    End Get
  End Property

#Region "  Messages  "
  ''' <summary>
  ''' Result of DetermineEnergyMessages: the message text and whether the ventilation warning was
  ''' given.
  ''' </summary>
  Public Structure Messages
    Dim Message As String
    Dim VengMsgGiven As Boolean
  End Structure

  Private mEnergyMessages As Messages

  Public ReadOnly Property EnergyMessages() As Messages
    Get
      Return mEnergyMessages
    End Get
  End Property

  ''' <summary>
  ''' Rebuilt on every Calculate. Natural infiltration under 0.5 ACH adds the ventilation warning;
  ''' otherwise the message is empty and the flag is false.
  ''' </summary>
  Public Sub DetermineEnergyMessages()
    Dim s As New Text.StringBuilder(700)

    If (NaturalACH() < 0.5) Then
      mEnergyMessages.VengMsgGiven = True
      s.Append(My.Resources.vent_warning)
    Else
      mEnergyMessages.VengMsgGiven = False
    End If

    mEnergyMessages.Message = s.ToString().Trim

  End Sub
#End Region

End Class
