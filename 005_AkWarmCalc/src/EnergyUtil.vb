''' <summary>
''' Shared helpers that turn energy-library records into thermal and cost values: air-gap,
''' insulation, framing, door and masonry R-values, window U-values and SHGCs, city fuel prices,
''' electric tariffs and fixed fuel properties. Most lookups read the shared library, so
''' SetEnergyLibrary must run before them. An ID or result of -99 stands for a missing value
''' throughout.
''' </summary>
Public Class EnergyUtil

    ''' <summary>
    ''' Direction of heat flow through a layer; it picks the still-air film resistance and the
    ''' air-gap table column.
    ''' </summary>
    Public Enum FlowDir
        Horizontal = 0
        Up = 1
        Down = 2
        Up45 = 3
        Down45 = 4
    End Enum
    Public Const R_LOG As Single = 1.25
    Public Const R_SHEETROCK As Single = 0.9
    ''' <summary>
    ''' Used as a per-inch value: FrameCavity.FrameR multiplies it by the framing width.
    ''' </summary>
    Public Const R_FRAME As Single = 1.25
    Public Const R_PLYWOOD As Single = 1.25
    Public Const R_SIDING As Single = 0.7
    Public Const R_CARPET_AND_PAD As Single = 1.23
    Public Const R_SHINGLES As Single = 0.44
    Public Const R_ROLL_ROOFING As Single = 0.15 'from 2001 Handbook of Fundamentals, page 25.6
    Public Const GARAGE_BLANKET_R As Single = 3.5
    Public Const R_FIBERGLASS As Single = 3.14
    Public Const R_SLAB As Double = 0.3
    ''' <summary>
    ''' Also the multiplier td in OpaqueSHGC under the OriginalAkWarm assumption set, 0.4 against
    ''' 0.75 for IECC_2004.
    ''' </summary>
    Public Const TJI_THICKNESS As Double = 0.4
    Public Const LOG_THICK_TO_DIA_RATIO As Single = 0.9
    Public Const WALL_SHEETROCK_THICK As Single = 0.5
    Public Const WALL_PLYWOOD_THICK As Single = 0.5
    Public Const HEADER_THICK As Single = 3
    Public Const HEADER_FRAC As Single = 0.03

    Public Enum EnergyCalcAssumptionSet
        OriginalAkWarm
        IECC_2004
    End Enum

    ''' <summary>
    ''' Shared, so the chosen set applies to every later calculation in the process, not to one
    ''' home.
    ''' </summary>
    Private Shared mAssumptionSet As EnergyCalcAssumptionSet = EnergyCalcAssumptionSet.OriginalAkWarm

    Public Shared Property AssumptionSet() As EnergyCalcAssumptionSet
        Get
            Return mAssumptionSet
        End Get
        Set(ByVal value As EnergyCalcAssumptionSet)
            mAssumptionSet = value
        End Set
    End Property


    ''' <summary>
    ''' Nothing until SetEnergyLibrary is called; every lookup below dereferences it.
    ''' </summary>
    Private Shared mEnergyLib As AkWarmEnergyLibrary.EnergyLibrary

    Public Shared Sub SetEnergyLibrary(ByVal ELib As AkWarmEnergyLibrary.EnergyLibrary)
        mEnergyLib = ELib
    End Sub

    Public Shared Function EnergyLibrary() As AkWarmEnergyLibrary.EnergyLibrary
        Return mEnergyLib
    End Function

    ''' <summary>
    ''' Reads the date from the library file's info; with no library loaded it returns New Date,
    ''' which is Date.MinValue.
    ''' </summary>
    Public Shared Function EnergyLibraryVersion() As Date
        If EnergyLibrary Is Nothing = False Then
            Dim EL As New LibraryUtil.EnergyLibraryInfo(EnergyLibrary.FileName)
            Return EL.LibDate
        Else
            Return New Date
        End If
    End Function

    ''' <summary>
    ''' True when the loaded library's date equals the newest library's date.
    ''' </summary>
    Public Shared Function UsingNewestLibrary() As Boolean
        Return LibraryUtil.NewestEnergyLibrary.LibDate = EnergyLibraryVersion
    End Function

    ''' <summary>
    ''' OpaqueSHGC takes the outdoor film at this speed out of a given R-value and puts back the
    ''' film at the actual wind.
    ''' </summary>
    Public Const ASSUMED_WIND As Single = 15 'per ASHRAE Handbook of Fundamentals 2001, page 27.7

	''' <summary>
	''' Maps both a missing and a zero value to -99, so callers check for one marker only;
	''' FuelPrices uses it, so a blank or zero city price counts as no price.
	''' </summary>
	Public Shared Function NullAndZeroToMissing(ByVal val As Nullable(Of Single)) As Single
		If val.HasValue = False Then
			Return -99
		End If
		If val = 0 Then
			'if interior film coefficient is zero then attempting to calculate R results in divide by zero.
			'Handle this by returning -99 which is used program-wide to represent missing values
			Return -99
		Else
			Return val
        End If
    End Function

    ''' <summary>
    ''' Only Nothing is replaced; an empty string, a zero or DBNull.Value is passed through
    ''' unchanged.
    ''' </summary>
    Public Shared Function ChgNull(ByVal val As Object, ByVal chgVal As Object) As Object
        If val Is Nothing Then
            Return chgVal
        Else
            Return val
        End If
    End Function

    'from a report (CIB? 'citation needed") from formula R=1/f where f=1.5+.352*Wind-.00371*Wind^2
    Public Shared Function MovingAirFilmR(ByVal AirSpeed As Single) As Single
        ' Worked example: at 15, f = 1.5 + 5.28 - 0.835 = 5.945, so R ≈ 0.168; at 0, R = 1/1.5 ≈
        ' 0.667. The quadratic f keeps rising only up to a speed of about 47, where R is lowest.
        Return 1 / (1.5 + 0.352 * AirSpeed - 0.00371 * AirSpeed * AirSpeed)
    End Function

    ''' <summary>
    ''' Resistances line up by position with the directions: downward flow has the highest film R
    ''' (0.92) and upward flow the lowest (0.61).
    ''' </summary>
    Public Shared StillAirFilmR As SingleDictionary(Of EnergyUtil.FlowDir) = New SingleDictionary(Of EnergyUtil.FlowDir)( _
        New EnergyUtil.FlowDir() {EnergyUtil.FlowDir.Horizontal, EnergyUtil.FlowDir.Up, EnergyUtil.FlowDir.Down, EnergyUtil.FlowDir.Up45, EnergyUtil.FlowDir.Down45}, _
        New Single() {0.68, 0.61, 0.92, 0.62, 0.76} _
        )

    ''' <summary>
    ''' A multiplier that falls as shading increases: 0.9 for Little, 0.7 for Moderate, 0.5 for
    ''' Heavy.
    ''' </summary>
    Public Shared ExternalShadeMult As SingleDictionary(Of Sh_Window.ExternalShading) = New SingleDictionary(Of Sh_Window.ExternalShading)( _
        New Sh_Window.ExternalShading() {Sh_Window.ExternalShading.Little, Sh_Window.ExternalShading.Moderate, Sh_Window.ExternalShading.Heavy}, _
        New Single() {0.9, 0.7, 0.5} _
        )

    Private mAshraeTbl(3, 1) As Single

    'R values adapted from table 6-17 of 2001 ASHRAE handbook of fundamentals, page 25.6
    Public Shared Function AirGapR(ByVal Thick As Single, ByVal FlowDirection As FlowDir) As Single

        Dim xR As Single, xTemp As Single
        ' Rebuilt on each call. Column 0 holds gap thicknesses in ascending order, which
        ' Interpolate needs, and column 1 holds the resistances for the chosen direction.
        Dim AirGapTbl(3, 1) As Single

        ' A zero or negative gap adds no resistance, so a cavity that insulation fills or
        ' overfills gets nothing extra from CavityR.
        If Thick <= 0 Then
            AirGapR = 0
            Exit Function
        End If

        'column 1 contains thicknesses, column 2 contains resistances
        AirGapTbl(0, 0) = 0.5
        AirGapTbl(1, 0) = 0.75
        AirGapTbl(2, 0) = 1.5
        AirGapTbl(3, 0) = GARAGE_BLANKET_R

        Select Case FlowDirection
            Case FlowDir.Horizontal
                AirGapTbl(0, 1) = 0.91
                AirGapTbl(1, 1) = 1.01
                AirGapTbl(2, 1) = 1.02
                AirGapTbl(3, 1) = 1.01
            Case FlowDir.Up
                AirGapTbl(0, 1) = 0.84
                AirGapTbl(1, 1) = 0.87
                AirGapTbl(2, 1) = 0.89
                AirGapTbl(3, 1) = 0.93
            Case FlowDir.Down
                AirGapTbl(0, 1) = 0.92
                AirGapTbl(1, 1) = 1.02
                AirGapTbl(2, 1) = 1.15
                AirGapTbl(3, 1) = 1.24
            Case FlowDir.Up45
                AirGapTbl(0, 1) = 0.9
                AirGapTbl(1, 1) = 0.94
                AirGapTbl(2, 1) = 0.94
                AirGapTbl(3, 1) = 0.96
            Case FlowDir.Down45
                AirGapTbl(0, 1) = 0.92
                AirGapTbl(1, 1) = 1.02
                AirGapTbl(2, 1) = 1.09
                AirGapTbl(3, 1) = 1.08
        End Select

        ' From 0.5 up the table is read by linear interpolation. Example, Horizontal at 1.0: it
        ' falls between 0.75 (1.01) and 1.5 (1.02), a third of the way along, so R ≈ 1.0133. Past
        ' the last row the result stays at that row's value.
        If Thick >= AirGapTbl(0, 0) Then
            'interpolate between table entries
            AirGapR = Interpolate(Thick, AirGapTbl)
        Else
            ' Below the table the gap's conductance is modelled as 0.746 plus a part that falls
            ' with thickness, sized so the result equals the first entry at 0.5. Horizontal: xTemp
            ' = 0.5 × (1/0.91 - 0.746) ≈ 0.1765; at 0.25, R = 1/(0.706 + 0.746) ≈ 0.689; R tends
            ' to 0 as the gap shrinks.
            xTemp = AirGapTbl(0, 0) * (1 / AirGapTbl(0, 1) - 0.746)
            xR = 1 / (xTemp / Thick + 0.746)
            AirGapR = xR
        End If

    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object, which the callers' Single assignments
    ''' convert. Column 0 must be ascending; values at or below the first row return its value,
    ''' values above the last row return the last value, and a value exactly on a row returns that
    ''' row's value.
    ''' </summary>
    Public Shared Function Interpolate(ByVal TheValue As Single, ByVal TheTable(,) As Single)
        Dim ind As Integer, xTemp As Single

        'set output equal to value given if it is too low or too high for the table
        If TheValue <= TheTable(0, 0) Then
            Return TheTable(0, 1)
        End If

        ' UBound with no dimension argument gives the last row index of the first dimension.
        For ind = 1 To UBound(TheTable)
            If TheValue <= TheTable(ind, 0) Then
                xTemp = (TheValue - TheTable(ind - 1, 0)) / (TheTable(ind, 0) - TheTable(ind - 1, 0))
                Return TheTable(ind - 1, 1) + xTemp * (TheTable(ind, 1) - TheTable(ind - 1, 1))
            End If
        Next ind

        Return TheTable(UBound(TheTable), 1)

    End Function


    'use when no extra insulation is used (when a wall section is completely or partially empty)
    Public Shared InsulQualityMult As SingleDictionary(Of EnergyUtil.InsulationQuality) = New SingleDictionary(Of EnergyUtil.InsulationQuality)( _
        New EnergyUtil.InsulationQuality() {InsulationQuality.OK, InsulationQuality.Damaged, InsulationQuality.Very_Damaged}, _
        New Single() {1, 0.95, 0.67})

    Private Const SHGC_SC_RATIO As Single = 0.87
    Private Const OFF_NORMAL As Single = 0.99
    Private Const COVERING_MOD As Single = 0.75
    Private Const FRAME_FRAC As Single = 0.219
    Private Const FRAME_SHGC As Single = 0.058
    Private Const GLASS_FRAC As Single = 0.781
    ''' <summary>
    ''' Equals SHGC_SC_RATIO × OFF_NORMAL × COVERING_MOD × GLASS_FRAC = 0.87 × 0.99 × 0.75 × 0.781 ≈
    ''' 0.504506, the glass share of window SHGC per unit of shading coefficient.
    ''' </summary>
    Private Const GLASS_SC_MULT As Single = 0.50450647
    ''' <summary>
    ''' Equals FRAME_FRAC × FRAME_SHGC = 0.219 × 0.058 ≈ 0.012702. Both products are written as
    ''' literals, so changing one of the component constants does not change them.
    ''' </summary>
    Private Const WTD_FRAME_SHGC As Single = 0.012701999

    ''' <summary>
    ''' IDs -99 and -9 mean the section is uninsulated: the whole thickness is then treated as an
    ''' empty horizontal air gap rather than looked up in the library.
    ''' </summary>
    Public Shared Function InsulationR(ByVal InsulID As Short, ByVal InsulThick As Single) As Single
        'test for wall left uninsulated and return equivalent R for airgap
        If InsulID = -99 Or InsulID = -9 Then
            Return AirGapR(InsulThick, FlowDir.Horizontal)
        End If

        Dim i As AkWarmEnergyLibraryEntities.Insulation = mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(InsulID)

        Return i.RvalueAtThickness(InsulThick)
    End Function

    ''' <summary>
    ''' Unlike InsulationR, it does no -99 or -9 check; the caller must pass a real library ID, as
    ''' for the lookups that follow.
    ''' </summary>
    Public Shared Function InsulRvaluePerInch(ByVal InsulID As Short) As Single
        Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(InsulID).RvaluePerInch
    End Function

    Public Shared Function OpaqueSHGC(ByVal RValue As Single, ByVal Wind As Single) As Single
        'this should return value for non-window block
        '  1-shgc = 0.4*ResAir/(resaggr+0.4*resair)
        '  ASHRAE fundamentals may possibly give the right place to find this info

        Dim td As Single = CSng(IIf(AssumptionSet = EnergyCalcAssumptionSet.OriginalAkWarm, TJI_THICKNESS, 0.75))
        ' The film at the actual wind speed replaces the film at ASSUMED_WIND that is taken to be
        ' included in RValue.
        Dim ResAir As Single = MovingAirFilmR(Wind)
        Dim ResAir15 As Single = MovingAirFilmR(ASSUMED_WIND)

        ' Example at 15 wind with R 20: ResAir and ResAir15 cancel, giving 0.4 × 0.168 / 20 ≈
        ' 0.0034 under OriginalAkWarm and about 0.0063 with 0.75.
        Return td * ResAir / (RValue - ResAir15 + ResAir)
    End Function


    Public Shared Function OtherAboveWallR(ByVal WallID As Short) As Single
        Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.OtherAboveWall)(WallID).RValue
    End Function

    Public Shared Function MasonryR(ByVal MasonryID As Short) As Single
        Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Masonry)(MasonryID).RValue
    End Function

    Public Shared Function BattThickness(ByVal InsulID As Short) As Single
        Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(InsulID).BattThickness
    End Function

    ''' <summary>
    ''' R is 1/U, so a U of 0.5 gives R 2; any exception from the lookup or the conversion returns
    ''' 0.
    ''' </summary>
    Public Shared Function DoorR(ByVal DoorID As Short) As Single
        Try
            Const u = 1.0

            Return (u / CType(mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Door)(DoorID).UValue, Nullable(Of Single)))
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Converts the library glass's shading coefficient to a whole-window SHGC; for example SC 1.0
    ''' gives about 0.517. A failed lookup returns 0.
    ''' </summary>
    Public Shared Function WindowGlassSHGC(ByVal GlassID As Short) As Single

        Try
            Dim sc As Single = mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.WindowGlass)(GlassID).ShadeCoeff

            Return WindowSHGCfromGlassSC(sc)
        Catch
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Declared without a return type, so the Object result is converted by the caller. It adds the
    ''' glass share, SC × 0.5045, to the fixed frame share, 0.0127.
    ''' </summary>
    Public Shared Function WindowSHGCfromGlassSC(ByVal sc As Single)
        Return sc * GLASS_SC_MULT + WTD_FRAME_SHGC
    End Function

    ''' <summary>
    ''' Reverses WindowSHGCfromGlassSC to get back the glass SC, scales it by the added covering's
    ''' SC and SHGC_SC_RATIO, then converts back. Example: 0.517 → SC 1.0; SCadd 0.5 → 0.435 → SHGC
    ''' ≈ 0.232.
    ''' </summary>
    Public Shared Function ModifiedSHGC(ByVal SHGCinit As Single, ByVal SCadd As Single) As Single
        Dim sc As Single, AddedSC As Single


        sc = (SHGCinit - WTD_FRAME_SHGC) / GLASS_SC_MULT
        AddedSC = sc * SCadd * SHGC_SC_RATIO

        Return WindowSHGCfromGlassSC(AddedSC)

    End Function


    ''' <summary>
    ''' Any exception, such as a glass ID not in the library, gives 0 layers, which
    ''' WindowComboUvalue treats as an unknown glass and answers with a U-value of 0.
    ''' </summary>
    Public Shared Function GlazingLayers(ByVal glassID As Short) As Integer
        Dim res As Integer

        Try
            res = mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.WindowGlass)(glassID).Layers

        Catch ex As Exception
            res = 0

        End Try
        Return res
    End Function

    ''' <summary>
    ''' Retrieve U Value of a Window Assembly given glass, frame, gas and gap
    ''' </summary>
    ''' <param name="FrameID">Frame used in assembly</param>
    ''' <param name="IsSkylight">Skylight or Window</param>
    ''' <param name="GlassID">Glazing used in assembly</param>
    ''' <param name="Gas">Gas type</param>
    ''' <param name="Gap">Gap to be filled with Gas</param>
    ''' <returns>Single with U-Value of given combination</returns>
    ''' <remarks>U-Value should be composed of heat-passing properities of glazing, gas (if applicable), gap (if applicable), and frame</remarks>
    Public Shared Function WindowComboUvalue(ByVal FrameID As Short, ByVal IsSkylight As Boolean, ByVal GlassID As Short, ByVal Gas As Sh_Window.GasType, ByVal Gap As Sh_Window.GasGap) As Single
        Dim res As AkWarmEnergyLibraryEntities.WindowCombination
        Dim lookupGas As Sh_Window.GasType
        Dim lookupGap As Sh_Window.GasGap

        ' Single-pane glass has no gap, so whatever gas and gap the caller passes, the lookup uses
        ' Air and Quarter_Inch; multi-pane glass uses the caller's values. GlazingLayers runs a
        ' library lookup on each call.
        If GlazingLayers(GlassID) = 1 Then
            lookupGas = Sh_Window.GasType.Air
            lookupGap = Sh_Window.GasGap.Quarter_Inch

        ElseIf GlazingLayers(GlassID) = 0 Then
            Return 0

        Else
            lookupGas = Gas
            lookupGap = Gap

        End If

        'find the record with the specified glass type in the table
        Dim comboList As List(Of AkWarmEnergyLibraryEntities.WindowCombination) = mEnergyLib.GetEnergyLibraryObjectAll(Of AkWarmEnergyLibraryEntities.WindowCombination)()
        ' Returns the first combination in list order that matches all five keys.
        res = comboList.Find(Function(c) _
                    (c.FrameID = FrameID _
                    AndAlso c.IsSkylight = IsSkylight _
                    AndAlso c.GlassID = GlassID _
                    AndAlso c.GasID = lookupGas _
                    AndAlso c.GapID = lookupGap))

        If res Is Nothing Then
            Return 0
        End If

        Return res.UValue
    End Function
    ''' <summary>
    ''' A -99 frame ID passes through as -99 without a library lookup; FramingThickness does the
    ''' same.
    ''' </summary>
    Public Shared Function FramingWidth(ByVal FrameID As Short) As Single
        If FrameID <> -99 Then
            Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Framing)(FrameID).Width
        Else
            Return -99
        End If
    End Function

    Public Shared Function FramingThickness(ByVal FrameID As Short) As Single
        If FrameID <> -99 Then
            Return mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Framing)(FrameID).Thickness
        Else
            Return -99
        End If
    End Function

    'helper - retrieve the prices for all fuels that apply to the given city
    Public Shared Function FuelPrices(ByVal CityID As Integer) As SingleDictionary(Of HomeInputs.FuelType)
        Dim CityRec As AkWarmEnergyLibraryEntities.City
        ' Electric and natural-gas prices are never filled here; only the six fuels below are set.
        Dim FuelDict As SingleDictionary(Of HomeInputs.FuelType) = New SingleDictionary(Of HomeInputs.FuelType)(-99)
        Dim CurCityID As Integer = CityID

        'go through the current city and all cities referred to by it to get baseline fuel prices
        For i As Integer = 1 To 10
            ' Follows each city's FuelRefer link to the city whose prices it uses. Example: city A
            ' refers to B and B has its own prices, so B's prices come back on the second pass.
            CityRec = mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.City)(CurCityID)

            ' The first city in the chain with its own prices supplies all six prices together; a
            ' blank or zero price becomes -99.
            If CityRec.FuelRefer = False Then

                FuelDict(HomeInputs.FuelType.Birch) = NullAndZeroToMissing(CityRec.BirchPrice)
                FuelDict(HomeInputs.FuelType.Coal) = NullAndZeroToMissing(CityRec.CoalPrice)
                FuelDict(HomeInputs.FuelType.Oil_No_1) = NullAndZeroToMissing(CityRec.Oil1Price)
                FuelDict(HomeInputs.FuelType.Oil_No_2) = NullAndZeroToMissing(CityRec.Oil2Price)
                FuelDict(HomeInputs.FuelType.Propane) = NullAndZeroToMissing(CityRec.PropanePrice)
                FuelDict(HomeInputs.FuelType.Spruce) = NullAndZeroToMissing(CityRec.SprucePrice)
                Return FuelDict
            Else
                CurCityID = CityRec.FuelCityID
            End If

        Next

        ' Reached only when ten cities in a row all refer onward, as in a longer or circular
        ' chain; the dictionary then comes back without any prices set.
        Return FuelDict

    End Function

    Public Shared Function UtilityCalced(ByVal UtilityID As Integer) As AkWarmEnergyLibraryEntities.Utility

        Dim u As AkWarmEnergyLibraryEntities.Utility

        ' A missing utility ID (-99 or -9) gets a tariff built here, Type 2 with CustomerChg 9 and
        ' Rate1 1, instead of a library record.
        If UtilityID = -99 Or UtilityID = -9 Then
            u = New AkWarmEnergyLibraryEntities.Utility
            With u
                .Type = 2
                .CustomerChg = 9
                .Rate1 = 1
            End With
        Else
            u = mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Utility)(UtilityID)
        End If


        ' Both built and looked-up tariffs have their blocks calculated from library
        ' MiscellaneousInformation record 1 before being returned.
        u.CalculateBlocks(mEnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.MiscellaneousInformation)(1))


        Return u
    End Function


    ''' <summary>
    ''' Fixed properties per fuel: BtuPerUnit converts fuel units to Btu, CO2perMMBtu gives
    ''' emissions per million Btu, and the two digit counts set the decimals shown for price and
    ''' quantity.
    ''' </summary>
    Public Structure FuelDataStruct
        Public Name As String
        Public Category As Short
        Public Unit As String
        Public BtuPerUnit As Single
        Public CO2perMMBtu As Single
        Public PriceDecDigits As Integer
        Public UnitsDecDigits As Integer
    End Structure

    ''' <summary>
    ''' Index into InsulQualityMult: OK keeps the full R (1), Damaged 0.95, Very_Damaged 0.67.
    ''' </summary>
    Public Enum InsulationQuality
        OK = 0
        Damaged = 1
        Very_Damaged = 2
    End Enum

    ''' <summary>
    ''' A fuel type not listed returns an all-default structure with a Nothing name and 0 Btu.
    ''' Example: 100 gallons of #2 oil is 100 × 138000 = 13.8 MMBtu; a cord of birch is 26.2 MMBtu.
    ''' </summary>
    Public Shared Function FuelData(ByVal fuel As HomeInputs.FuelType) As FuelDataStruct
        Dim res As New FuelDataStruct
        Select Case fuel
            Case HomeInputs.FuelType.Electric
                res.Name = "Electricity"
                res.Category = 1
                res.Unit = "kWh"
                res.BtuPerUnit = 3413
                ' -99 marks electric CO2 as missing in this table, while the wood fuels carry 0.
                res.CO2perMMBtu = -99
                res.PriceDecDigits = 4
                res.UnitsDecDigits = 0

            Case HomeInputs.FuelType.Natural_Gas
                res.Name = "Natural Gas"
                res.Category = 2
                res.Unit = "ccf"
                res.BtuPerUnit = 100000
                res.CO2perMMBtu = 116
                res.PriceDecDigits = 2
                res.UnitsDecDigits = 0

            Case HomeInputs.FuelType.Propane
                res.Name = "Propane"
                res.Category = 2
                res.Unit = "gallons"
                res.BtuPerUnit = 91800
                res.CO2perMMBtu = 138
                res.PriceDecDigits = 2
                res.UnitsDecDigits = 0

            Case HomeInputs.FuelType.Oil_No_1
                res.Name = "#1 Oil"
                res.Category = 3
                res.Unit = "gallons"
                res.BtuPerUnit = 132000
                res.CO2perMMBtu = 160
                res.PriceDecDigits = 2
                res.UnitsDecDigits = 0

            Case HomeInputs.FuelType.Oil_No_2
                res.Name = "#2 Oil"
                res.Category = 3
                res.Unit = "gallons"
                res.BtuPerUnit = 138000
                res.CO2perMMBtu = 160
                res.PriceDecDigits = 2
                res.UnitsDecDigits = 0

            Case HomeInputs.FuelType.Birch
                res.Name = "Birch Wood"
                res.Category = 4
                res.Unit = "cords"
                res.BtuPerUnit = 2.62 * 10 ^ 7
                res.CO2perMMBtu = 0
                res.PriceDecDigits = 0
                res.UnitsDecDigits = 2

            Case HomeInputs.FuelType.Spruce
                res.Name = "Spruce Wood"
                res.Category = 4
                res.Unit = "cords"
                res.BtuPerUnit = 1.81 * 10 ^ 7
                res.CO2perMMBtu = 0
                res.PriceDecDigits = 0
                res.UnitsDecDigits = 2

            Case HomeInputs.FuelType.Coal
                res.Name = "Coal"
                res.Category = 4
                res.Unit = "tons"
                res.BtuPerUnit = 1.56 * 10 ^ 7
                res.CO2perMMBtu = 291
                res.PriceDecDigits = 0
                res.UnitsDecDigits = 2

            Case HomeInputs.FuelType.None
                res.Name = "None"
                res.Category = 0
                res.Unit = ""
                res.BtuPerUnit = 0
                res.CO2perMMBtu = 0
                res.PriceDecDigits = 0
                res.UnitsDecDigits = 0

        End Select

        Return res

    End Function


End Class
