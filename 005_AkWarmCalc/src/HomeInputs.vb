Imports DataAttributes

<Serializable()> _
Public Class HomeInputs
    Inherits SmartObject

    ''' <summary>
    ''' The constructor body runs after the field initializers, so these two settings override
    ''' the defaults from ImprovementInputs and Setpoint. The air tightening improvement starts
    ''' with ImproveID 0, and the cooling setpoint starts at 78, while the heating setpoint
    ''' keeps the Setpoint default.
    ''' </summary>
    Public Sub New()
        AirImprovement.ImproveID = 0
        CoolingSetpoint.SetpointTemp = 78
    End Sub

#Region "Home inputs"
    ''' <summary>
    ''' Client and home strings start empty, so NotZeroLengthAttribute reports them until they
    ''' are filled in; the second client name pair below has no attribute and may stay blank.
    ''' </summary>
    Private mClientLast As String = ""
    <NotZeroLengthAttribute(Message:="Please enter the Client's Last Name.")> _
    Public Property ClientLast() As String
        Get
            Return mClientLast
        End Get
        Set(ByVal Value As String)
            mClientLast = Value
        End Set
    End Property


    Private mClientFirst As String = ""
    <NotZeroLengthAttribute(Message:="Please enter the Client's First Name.")> _
    Public Property ClientFirst() As String
        Get
            Return mClientFirst
        End Get
        Set(ByVal Value As String)
            mClientFirst = Value
        End Set
    End Property

    Private mClientLast2 As String = ""
    Public Property ClientLast2() As String
        Get
            Return mClientLast2
        End Get
        Set(ByVal Value As String)
            mClientLast2 = Value
        End Set
    End Property

    Private mClientFirst2 As String = ""
    Public Property ClientFirst2() As String
        Get
            Return mClientFirst2
        End Get
        Set(ByVal Value As String)
            mClientFirst2 = Value
        End Set
    End Property

    ''' <summary>
    ''' First and last names are joined with one space. The second pair is appended after ", "
    ''' only when either second field has non-blank text after trimming, so a single client
    ''' yields just "First Last". The stored values themselves are not trimmed, so stray spaces
    ''' in them appear in the result.
    ''' </summary>
    Public ReadOnly Property ClientString() As String
        Get
            Dim clientStr As String = ClientFirst & " " & ClientLast
            If ClientFirst2.Trim.Length > 0 Or ClientLast2.Trim.Length > 0 Then
                clientStr &= ", " & ClientFirst2 & " " & ClientLast2
            End If
            Return clientStr
        End Get
    End Property


    Private mHomeAddr As String = ""
    <NotZeroLengthAttribute(Message:="Please enter the Home's Physical Address.")> _
    Public Property HomeAddr() As String
        Get
            Return mHomeAddr
        End Get
        Set(ByVal Value As String)
            mHomeAddr = Value
        End Set
    End Property

    Private mHomeZip As String = ""
    Public Property HomeZip() As String
        Get
            Return mHomeZip
        End Get
        Set(ByVal Value As String)
            mHomeZip = Value
        End Set
    End Property


    Private mHomeCity As String = ""
    <NotZeroLengthAttribute(Message:="Please enter the City where the Home is Located.")> _
    Public Property HomeCity() As String
        Get
            Return mHomeCity
        End Get
        Set(ByVal Value As String)
            mHomeCity = Value
        End Set
    End Property


    ''' <summary>
    ''' Both state fields default to "AK" and carry no validation attribute, unlike city and
    ''' address.
    ''' </summary>
    Private mHomeState As String = "AK"
    Public Property HomeState() As String
        Get
            Return mHomeState
        End Get
        Set(ByVal Value As String)
            mHomeState = Value
        End Set
    End Property


    ''' <summary>
    ''' -99 is the unselected marker here and for ElectricUtility and GasUtility, and
    ''' InvalidValue(-99) turns an untouched value into a validation message. ReferenceCity is
    ''' also the key MissingFuelPrices uses to fetch location fuel prices.
    ''' </summary>
    Private mReferenceCity As Short = -99
    <InvalidValue(-99, Message:="Please Select the closest City in the list.")> _
    Public Property ReferenceCity() As Short
        Get
            Return mReferenceCity
        End Get
        Set(ByVal Value As Short)
            mReferenceCity = Value
        End Set
    End Property


    Private mElectricUtility As Short = -99
    <InvalidValue(-99, Message:="Please select an Electric Utility.")> _
    Public Property ElectricUtility() As Short
        Get
            Return mElectricUtility
        End Get
        Set(ByVal Value As Short)
            mElectricUtility = Value
        End Set
    End Property

    ''' <summary>
    ''' ValidateDataHm treats a GasUtility of -9 specially: every range, dryer, hot water heater
    ''' and space heater set to natural gas is then flagged.
    ''' </summary>
    Private mGasUtility As Short = -99
    <InvalidValue(-99, Message:="Please select a Gas Utility.")> _
    Public Property GasUtility() As Short
        Get
            Return mGasUtility
        End Get
        Set(ByVal Value As Short)
            mGasUtility = Value
        End Set
    End Property

    Private mClientAddrSame As Boolean = False
    Public Property ClientAddrSame() As Boolean
        Get
            Return mClientAddrSame
        End Get
        Set(ByVal Value As Boolean)
            mClientAddrSame = Value
        End Set
    End Property

    Private mClientAddr1 As String = ""
    Public Property ClientAddr1() As String
        Get
            Return mClientAddr1
        End Get
        Set(ByVal Value As String)
            mClientAddr1 = Value
        End Set
    End Property

    Private mClientAddr2 As String = ""
    Public Property ClientAddr2() As String
        Get
            Return mClientAddr2
        End Get
        Set(ByVal Value As String)
            mClientAddr2 = Value
        End Set
    End Property

    Private mClientZip As String = ""
    Public Property ClientZip() As String
        Get
            Return mClientZip
        End Get
        Set(ByVal Value As String)
            mClientZip = Value
        End Set
    End Property


    Private mClientCity As String = ""
    Public Property ClientCity() As String
        Get
            Return mClientCity
        End Get
        Set(ByVal Value As String)
            mClientCity = Value
        End Set
    End Property


    Private mClientState As String = "AK"
    Public Property ClientState() As String
        Get
            Return mClientState
        End Get
        Set(ByVal Value As String)
            mClientState = Value
        End Set
    End Property


    Private mClientPhone As String = ""
    Public Property ClientPhone() As String
        Get
            Return mClientPhone
        End Get
        Set(ByVal Value As String)
            mClientPhone = Value
        End Set
    End Property

    Private mClientEmail As String = ""
    Public Property ClientEmail() As String
        Get
            Return mClientEmail
        End Get
        Set(ByVal Value As String)
            mClientEmail = Value
        End Set
    End Property

    Private mRatingPoints As Single = 0.0
    Public Property RatingPoints() As Single
        Get
            Return mRatingPoints
        End Get
        Set(ByVal Value As Single)
            mRatingPoints = Value
        End Set
    End Property

    ''' <summary>
    ''' Initialized from Now when the object is constructed, so a new rating carries its
    ''' creation time until this is set.
    ''' </summary>
    Private mRatingDateTime As Date = Now
    Public Property RatingDateTime() As Date
        Get
            Return mRatingDateTime
        End Get
        Set(ByVal Value As Date)
            mRatingDateTime = Value
        End Set
    End Property


    Private mID As String = ""
    Public Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property


    ''' <summary>
    ''' In WarningCheckHome, only As_Is and Post_Improvement ratings draw the policy warning
    ''' about shell components entered at IndoorTemp.Cool (garage) temperature.
    ''' </summary>
    Private mRatingType As RateType = RateType.As_Is
    Public Property RatingType() As RateType
        Get
            Return mRatingType
        End Get
        Set(ByVal Value As RateType)
            mRatingType = Value
        End Set
    End Property


    Private mRater As RaterInfo = New RaterInfo
    Public Property Rater() As RaterInfo
        Get
            Return mRater
        End Get
        Set(ByVal Value As RaterInfo)
            mRater = Value
        End Set
    End Property


    ''' <summary>
    ''' The default of 0 lies below the 1 to 5000 range, so an untouched occupant count fails
    ''' validation. WarningCheckHome separately flags counts outside 1 to 8, counted per unit
    ''' for a whole multi-family building.
    ''' </summary>
    Private mOccupants As Single = 0
    <ValidNumberRange(1, 5000, Message:="Please enter the number of Occupants in the home.")> _
    Public Property Occupants() As Single
        Get
            Return mOccupants
        End Get
        Set(ByVal Value As Single)
            mOccupants = Value
        End Set
    End Property

    Private mOccupancyType As Occupancy = Occupancy.Owner_Occupied
    Public Property OccupancyType() As Occupancy
        Get
            Return mOccupancyType
        End Get
        Set(ByVal Value As Occupancy)
            mOccupancyType = Value
        End Set
    End Property


    ''' <summary>
    ''' Defaults to Missing (-99), which the InvalidValue attribute rejects. HouseType drives
    ''' many later rules: which ceiling and floor components are needed, the exterior door
    ''' check, the ceiling-to-floor test and the shell-to-floor ratio limits.
    ''' </summary>
    Private mHouseType As HomeType = HomeType.Missing
    <InvalidValue(-99, Message:="Please Select a House Type.")> _
    Public Property HouseType() As HomeType
        Get
            Return mHouseType
        End Get
        Set(ByVal Value As HomeType)
            mHouseType = Value
        End Set
    End Property

    ''' <summary>
    ''' A choice is required only for Multi_Family_One_Unit. NeedsCeiling and NeedsFloor read it
    ''' to excuse middle, top or bottom units from ceiling or floor area.
    ''' </summary>
    Private mUnitLoc As UnitLocation = UnitLocation.Missing
    Public Property UnitLoc() As UnitLocation
        Get
            Return mUnitLoc
        End Get
        Set(ByVal Value As UnitLocation)
            mUnitLoc = Value
        End Set
    End Property

    Private mMobileSN As String = ""
    Public Property MobileSN() As String
        Get
            Return mMobileSN
        End Get
        Set(ByVal Value As String)
            mMobileSN = Value
        End Set
    End Property


    ''' <summary>
    ''' Must be at least 2 for either multi-family type. For a whole building, WarningCheckHome
    ''' divides floor area, bedrooms and occupants by it to get per-unit figures.
    ''' </summary>
    Private mLivingUnits As Short = 0
    Public Property LivingUnits() As Short
        Get
            Return mLivingUnits
        End Get
        Set(ByVal Value As Short)
            mLivingUnits = Value
        End Set
    End Property


    ''' <summary>
    ''' Area fields are ArithExpression objects, so an entry can be an arithmetic expression.
    ''' Code reads the result through Value and detects unparseable input by the text "error" in
    ''' Subtotals.
    ''' </summary>
    Private mCommonWallArea As ArithExpression = New ArithExpression
    Public Property CommonWallArea() As ArithExpression
        Get
            Return mCommonWallArea
        End Get
        Set(ByVal Value As ArithExpression)
            mCommonWallArea = Value
        End Set
    End Property

    Private mYearBuilt As String = ""
    Public Property YearBuilt() As String
        Get
            Return mYearBuilt
        End Get
        Set(ByVal Value As String)
            mYearBuilt = Value
        End Set
    End Property


    Private mFloorArea As ArithExpression = New ArithExpression
    Public Property FloorArea() As ArithExpression
        Get
            Return mFloorArea
        End Get
        Set(ByVal Value As ArithExpression)
            mFloorArea = Value
        End Set
    End Property


    ''' <summary>
    ''' GarageArea is cross-checked against garage door area from the shell components. Door
    ''' area with no garage area, garage area with no door, and a negative value each produce a
    ''' message. UpgradeVersion overwrites it from door area for older data.
    ''' </summary>
    Private mGarageArea As ArithExpression = New ArithExpression
    Public Property GarageArea() As ArithExpression
        Get
            Return mGarageArea
        End Get
        Set(ByVal Value As ArithExpression)
            mGarageArea = Value
        End Set
    End Property


    ''' <summary>
    ''' The default of 0 is below the minimum of 1. WarningCheckHome also warns outside 2 to 6
    ''' bedrooms for single-family homes and 1 to 4 for other types.
    ''' </summary>
    Private mBedrooms As Short = 0
    <ValidNumberRange(1, 32767, Message:="Please enter the number of Bedrooms.")> _
    Public Property Bedrooms() As Short
        Get
            Return mBedrooms
        End Get
        Set(ByVal Value As Short)
            mBedrooms = Value
        End Set
    End Property

    Private mWindShielding As WindShield = WindShield.Average
    Public Property WindShielding() As WindShield
        Get
            Return mWindShielding
        End Get
        Set(ByVal Value As WindShield)
            mWindShielding = Value
        End Set
    End Property

    Private mMass As ThermalMass = ThermalMass.Standard
    Public Property Mass() As ThermalMass
        Get
            Return mMass
        End Get
        Set(ByVal Value As ThermalMass)
            mMass = Value
        End Set
    End Property

    Private mElectricCost As Single = 0.0
    Public Property ElectricCost() As Single
        Get
            Return mElectricCost
        End Get
        Set(ByVal Value As Single)
            mElectricCost = Value
        End Set
    End Property

    Private mFuelCost As Single = 0.0
    Public Property FuelCost() As Single
        Get
            Return mFuelCost
        End Get
        Set(ByVal Value As Single)
            mFuelCost = Value
        End Set
    End Property

    Private mSOLNORIANotes As String = ""
    Public Property SOLNORIANotes() As String
        Get
            Return mSOLNORIANotes
        End Get
        Set(ByVal Value As String)
            mSOLNORIANotes = Value
        End Set
    End Property


    Private mHomeownerNotes As String = ""
    Public Property HomeownerNotes() As String
        Get
            Return mHomeownerNotes
        End Get
        Set(ByVal Value As String)
            mHomeownerNotes = Value
        End Set
    End Property

#End Region

#Region "Shell Components"
    ''' <summary>
    ''' Validated between 7 and 1500. WarningCheckHome does not read it; it derives its own
    ''' average height from EnVolumeExpression over floor plus garage area.
    ''' </summary>
    Private mCeilingHeight As Single = 0.0
    <ValidNumberRange(7, 1500, Message:="Please enter a valid height of the Top-Floor Ceiling.")> _
    Public Property CeilingHeight() As Single
        Get
            Return mCeilingHeight
        End Get
        Set(ByVal Value As Single)
            mCeilingHeight = Value
        End Set
    End Property

    Private mEnBlowerTestOrEst As EnergyACHsource = EnergyACHsource.From_Blower_Test
    Public Property EnBlowerTestOrEst() As EnergyACHsource
        Get
            Return mEnBlowerTestOrEst
        End Get
        Set(ByVal Value As EnergyACHsource)
            mEnBlowerTestOrEst = Value
        End Set
    End Property

    ''' <summary>
    ''' Blower door flow at 50 pascals is the one stored air leakage input. EnACH is derived
    ''' from it, air tightening improvements subtract from it, and validation requires any
    ''' planned air reduction to be smaller than it.
    ''' </summary>
    Private mCFM50 As Single = 0.0
    <ValidNumberRange(0.01, Single.MaxValue, Message:="Please enter the Blower Door 50 Pascal CFM flow rate.")> _
    Public Property CFM50() As Single
        Get
            Return mCFM50
        End Get
        Set(ByVal Value As Single)
            mCFM50 = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds only what the EnACH setter receives. Its sole reader is UpgradeVersion, which
    ''' turns it back into CFM50 when no flow rate is stored.
    ''' </summary>
    Private m_old_EnACH As Single = 0.0
    ''' <summary>
    ''' The getter ignores the stored field and computes air changes per hour as CFM50 × 60 /
    ''' volume, returning 0 when the volume is not positive. Example: 1500 CFM in a 15000 cubic
    ''' foot volume gives 1500 × 60 / 15000 = 6.
    ''' </summary>
    Public Property EnACH() As Single
        Get
            Return IIf(EnVolumeExpression.Value > 0, CFM50 * 60 / EnVolumeExpression.Value, 0.0)
        End Get
        Set(ByVal value As Single)
            m_old_EnACH = value
        End Set
    End Property

    ''' <summary>
    ''' This is the volume enclosed by the blower door test. It is both the EnACH divisor and,
    ''' divided by floor plus garage area, the average ceiling height checked in
    ''' WarningCheckHome.
    ''' </summary>
    Private mEnVolumeExpression As New ArithExpression
    Public Property EnVolumeExpression() As ArithExpression
        Get
            Return mEnVolumeExpression
        End Get
        Set(ByVal value As ArithExpression)
            mEnVolumeExpression = value
        End Set
    End Property


#Region "Ventilation"
    Private mVentilationSys As New VentilationSystem
    Public Property VentilationSys() As VentilationSystem
        Get
            Return mVentilationSys
        End Get
        Set(ByVal value As VentilationSystem)
            mVentilationSys = value
        End Set
    End Property

    ''' <summary>
    ''' VentType and VentImprovement read and write through whatever VentilationSystem is
    ''' current, so assigning a new VentilationSys also changes what these two report.
    ''' </summary>
    Public Property VentType() As VentilationSystem.VentilationType
        Get
            Return VentilationSys.VentType
        End Get
        Set(ByVal value As VentilationSystem.VentilationType)
            VentilationSys.VentType = value
        End Set
    End Property

    Public Property VentImprovement() As ImprovementInputs
        Get
            Return VentilationSys.VentImprovement
        End Get
        Set(ByVal value As ImprovementInputs)
            VentilationSys.VentImprovement = value
        End Set
    End Property


#End Region


#Region "Air Tightening Improvement"
    ''' <summary>
    ''' AirReduction and AirCost are validated only while AirImprovement.ImproveID is nonzero:
    ''' both must then be positive, and the reduction must be below CFM50. ApplyImprovement does
    ''' not read AirReduction; it takes the reduction from the library object.
    ''' </summary>
    Private mAirReduction As Single = 0.0
    Public Property AirReduction() As Single
        Get
            Return mAirReduction
        End Get
        Set(ByVal Value As Single)
            mAirReduction = Value
        End Set
    End Property

    Private mAirCost As Single = 0.0
    Public Property AirCost() As Single
        Get
            Return mAirCost
        End Get
        Set(ByVal Value As Single)
            mAirCost = Value
        End Set
    End Property

    ''' <summary>
    ''' ImproveID starts at 0 through the constructor, which leaves the three air tightening
    ''' checks in ValidateDataHm inactive until an improvement is chosen.
    ''' </summary>
    Private mAirImprovement As ImprovementInputs = New ImprovementInputs
    Public Property AirImprovement() As ImprovementInputs
        Get
            Return mAirImprovement
        End Get
        Set(ByVal Value As ImprovementInputs)
            mAirImprovement = Value
        End Set
    End Property

#End Region

    'Heating
#Region "Space Heating"
    Private mHtgSetpoint As Setpoint = New Setpoint
    Public Property HtgSetpoint() As Setpoint
        Get
            Return mHtgSetpoint
        End Get
        Set(ByVal Value As Setpoint)
            mHtgSetpoint = Value
        End Set
    End Property


    ''' <summary>
    ''' SpaceHeaters(0) is treated as the primary heater, and validation requires its fuel not
    ''' to be None, so the list must hold at least one entry. Heater improvements address
    ''' entries by list index, not by ID.
    ''' </summary>
    Private mSpaceHeaters As SpaceHeaterList = New SpaceHeaterList
    Public Property SpaceHeaters() As SpaceHeaterList
        Get
            Return mSpaceHeaters
        End Get
        Set(ByVal Value As SpaceHeaterList)
            mSpaceHeaters = Value
        End Set
    End Property


#End Region


    'HWH
#Region "Hot Water Heating"
    ''' <summary>
    ''' Hot water replacement improvements and their undo touch only DHWheaters.Item(0). Every
    ''' heater in the list is checked for natural gas and adds its fuel to MissingFuelPrices.
    ''' </summary>
    Private mDHWheaters As DHWheaterList = New DHWheaterList
    Public Property DHWheaters() As DHWheaterList
        Get
            Return mDHWheaters
        End Get
        Set(ByVal Value As DHWheaterList)
            mDHWheaters = Value
        End Set
    End Property


#End Region

    'Cooling
#Region "Cooling"
    ''' <summary>
    ''' The constructor sets this to 78. Validation and warnings read it only when
    ''' CoolingSys.IsPresent is true.
    ''' </summary>
    Private mCoolingSetpoint As New Setpoint
    Public Property CoolingSetpoint() As Setpoint
        Get
            Return mCoolingSetpoint
        End Get
        Set(ByVal value As Setpoint)
            mCoolingSetpoint = value
        End Set
    End Property

    ''' <summary>
    ''' IsPresent gates every cooling check in both ValidateDataHm and WarningCheckHome.
    ''' </summary>
    Private mCoolingSys As CoolingSystem = New CoolingSystem
    Public Property CoolingSys() As CoolingSystem
        Get
            Return mCoolingSys
        End Get
        Set(ByVal Value As CoolingSystem)
            mCoolingSys = Value
        End Set
    End Property

#End Region

#Region "Cooking and Drying"

    Private mOtherUse As OtherUseLevel = OtherUseLevel.Average
    Public Property OtherUse() As OtherUseLevel
        Get
            Return mOtherUse
        End Get
        Set(ByVal Value As OtherUseLevel)
            mOtherUse = Value
        End Set
    End Property

    ''' <summary>
    ''' Range and dryer fuels feed MissingFuelPrices, and they are flagged when set to natural
    ''' gas while GasUtility is -9.
    ''' </summary>
    Private mRangeFuel As FuelType = FuelType.Electric
    Public Property RangeFuel() As FuelType
        Get
            Return mRangeFuel
        End Get
        Set(ByVal Value As FuelType)
            mRangeFuel = Value
        End Set
    End Property


    Private mDryerFuel As FuelType = FuelType.Electric
    Public Property DryerFuel() As FuelType
        Get
            Return mDryerFuel
        End Get
        Set(ByVal Value As FuelType)
            mDryerFuel = Value
        End Set
    End Property


#End Region


#Region "User Fuel Prices"
    Private mUserFuelPr As UserFuelPrice = New UserFuelPrice
    Public Property UserFuelPr() As UserFuelPrice
        Get
            Return mUserFuelPr
        End Get
        Set(ByVal Value As UserFuelPrice)
            mUserFuelPr = Value
        End Set
    End Property

#End Region


    'General
    Public Enum LocationCondx
        ''' <summary>
        ''' Values rise from 0 for unconditioned space to 2 for fully conditioned space.
        ''' </summary>
        <EnumDescription("Unconditioned Space")> Unconditioned_Space = 0
        <EnumDescription("Semi-Conditioned Space")> Semi_Conditioned_Space = 1
        <EnumDescription("Conditioned Space")> Conditioned_Space = 2
    End Enum


#Region "Boilerplate General note"

    ''' <summary>
    ''' Starts as Nothing, unlike the string fields above, which default to "".
    ''' </summary>
    Private mGeneralImprovementNote As String
    Public Property GeneralImprovementNote() As String
        Get
            Return mGeneralImprovementNote
        End Get
        Set(ByVal value As String)
            mGeneralImprovementNote = value
        End Set
    End Property


    Private mSelectedGeneralBoilerplate As New List(Of String)
    Public Property SelectedGeneralBoilerplate() As List(Of String)
        Get
            Return mSelectedGeneralBoilerplate
        End Get
        Set(ByVal value As List(Of String))
            mSelectedGeneralBoilerplate = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' ShellComponents supplies DetailedAreaSummary, a table indexed first by IndoorTemp and
    ''' then by AreaCategory. UpgradeVersion, ValidateDataHm and WarningCheckHome all read it.
    ''' </summary>
    Private mShellComponents As ShellComponentList = New ShellComponentList
    Public Property ShellComponents() As ShellComponentList
        Get
            Return mShellComponents
        End Get
        Set(ByVal Value As ShellComponentList)
            mShellComponents = Value
        End Set
    End Property

    ''' <summary>
    ''' Updates loaded data and must run after the fields are filled, since both steps read
    ''' stored values. A missing flow rate is rebuilt from the saved ACH. Data older than the
    ''' given sortable version also gets a garage area derived from garage door area and fresh
    ''' crawl wall flags.
    ''' </summary>
    Public Sub UpgradeVersion(ByVal ModVerInfo As VersionInfo)
        ' Reverses the EnACH formula as CFM50 = ACH × volume / 60. Example: a saved 6 ACH with
        ' a 15000 cubic foot volume gives 6 × 15000 / 60 = 1500 CFM. If the volume is also 0,
        ' CFM50 stays 0.
        If Me.CFM50 <= 0 Then
            Me.CFM50 = Me.m_old_EnACH * Me.EnVolumeExpression.Value / 60
        End If
        ' Compares as strings, so both sides must share the same fixed-width, zero-padded form
        ' for the ordering to hold.
        If ModVerInfo.SortableAkWarmCalcVersion < "02000600" Then
            'Add garage floor area to rating garage door UA
            Dim ShAreas = Me.ShellComponents.DetailedAreaSummary
            ' Sums garage door area entered at Cool and at Living_Space temperature and scales
            ' it by 4.03. Example: 100 square feet of door gives 403, stored as the expression
            ' "403.0" because FormatNumber keeps one decimal. Any garage area already entered
            ' is overwritten.
            Dim GarageFloorArea = 4.03F * (ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.GarageDoor) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.GarageDoor))
            Me.GarageArea.Expression = FormatNumber(GarageFloorArea, 1)
            ' Every below-grade wall has its flag rewritten: a height under 6 sets
            ' IsCrawlWall, and 6 or more clears it.
            For Each sh As ShellComponent In Me.ShellComponents
                If sh.CompTypeID = ShellComponent.ShellCompType.Below_grade_Wall Then
                    Dim wall = CType(sh, Sh_BelowWall)
                    wall.IsCrawlWall = IIf(wall.WallHeight < 6, True, False)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one message per problem to msgs, keyed by the property path it concerns, such as
    ''' "SpaceHeaters(0).Fuel". These checks combine several fields or the shell area table,
    ''' unlike the per-property attributes above.
    ''' </summary>
    <CheckData()> _
    Public Sub ValidateDataHm(ByVal msgs As MessageList)
        If Me.HouseType = HomeType.Multi_Family_One_Unit And Me.UnitLoc = UnitLocation.Missing Then
            msgs.AddMessage("UnitLoc", "Please select the location in the Multi-Family Building where the Unit is Located.")
        End If
        If (Me.HouseType = HomeType.Multi_Family_One_Unit Or Me.HouseType = HomeType.Multi_Family_Whole_Building) And Me.LivingUnits < 2 Then
            msgs.AddMessage("LivingUnits", "Please enter the Number of Living Units in the entire Multi-Family Building.")
        End If

        ' The "error" text check comes first, and the ElseIf means an invalid expression
        ' yields only that message rather than a zero-area one as well. The volume check below
        ' works the same way.
        If Me.FloorArea.Subtotals.ToLower.Contains("error") Then
            msgs.AddMessage("FloorArea", "Please enter a valid expression for the floor area.")
        ElseIf Me.FloorArea.Value <= 0 Then
            msgs.AddMessage("FloorArea", "Please enter the Floor Area of the Home or the Entire Multi-Family building if rating the whole building.")
        End If
        If Me.EnVolumeExpression.Subtotals.ToLower.Contains("error") Then
            msgs.AddMessage("EnVolumeExpression", "Please enter a valid expression for the volume of the home tested by the blower door.")
        ElseIf Me.EnVolumeExpression.Value <= 0 Then
            msgs.AddMessage("EnVolumeExpression", "Please enter the volume of the home tested by the blower door.")
        End If
        ' ImproveID is a number combined with a Boolean by And, where True acts as all bits
        ' set. Each of these three conditions therefore holds exactly when ImproveID is
        ' nonzero and the comparison is true.
        If Me.AirImprovement.ImproveID And Me.AirReduction <= 0 Then
            msgs.AddMessage("AirReduction", "Please enter an Air Reduction amount for this Improvement or uncheck the 'Evaluate' box.")
        End If
        If Me.AirImprovement.ImproveID And Me.AirCost <= 0 Then
            msgs.AddMessage("AirCost", "Please enter a cost for the Air Tightening Improvement or uncheck the 'Evaluate' box.")
        End If
        If Me.AirImprovement.ImproveID And Me.AirReduction >= Me.CFM50 Then
            msgs.AddMessage("AirReduction", "Please enter an Air Leakage Reduction that is less than Total Air Leakage.")
        End If

        If Me.GasUtility = -9 Then
            'Check RangeFuel
            If Me.RangeFuel = FuelType.Natural_Gas Then
                msgs.AddMessage("RangeFuel", "There is no Natural Gas utility for this city.  Please select a different fuel type for the Range.")
            End If
            'Check DryerFuel
            If Me.DryerFuel = FuelType.Natural_Gas Then
                msgs.AddMessage("DryerFuel", "There is no Natural Gas utility for this city.  Please select a different fuel type for the Clothes Dryer.")
            End If
            'Check DHWheaters
            For i = 0 To DHWheaters.Count - 1
                If DHWheaters.Item(i).Fuel = FuelType.Natural_Gas Then
                    msgs.AddMessage(String.Format("DHWheaters({0}).Fuel", i), "There is no Natural Gas utility for this city.  Please select a different fuel type for the Domestic Hot Water heater.")
                End If
            Next
            'Check SpaceHeaters
            For i = 0 To SpaceHeaters.Count - 1
                If SpaceHeaters.Item(i).Fuel = FuelType.Natural_Gas Then
                    msgs.AddMessage(String.Format("SpaceHeaters({0}).Fuel", i), "There is no Natural Gas utility for this city.  Please select a different fuel type for this Space heater.")
                End If
            Next
        End If

        ' Indexes the first heater directly, so SpaceHeaters must contain at least one entry
        ' before validation runs.
        If Me.SpaceHeaters(0).Fuel = FuelType.None Then
            msgs.AddMessage("SpaceHeaters(0).Fuel", "You must enter a Primary Heating System")
        End If
        If Me.CoolingSys.IsPresent Then
            ' Fires when the cooling setpoint is below the heating setpoint, while equal
            ' values pass. Example: heating at 70 with cooling at 68 triggers the message,
            ' which is keyed to the heating setpoint.
            If Me.CoolingSetpoint.SetpointTemp < Me.HtgSetpoint.SetpointTemp Then
                msgs.AddMessage("HtgSetpoint.SetpointTemp", "The Heating Setpoint should be less than the Cooling Setpoint.")
            End If
            If Me.CoolingSys.PlantSEER < 4 Or Me.CoolingSys.PlantSEER > 80 Then
                msgs.AddMessage("CoolingSys.PlantSEER", "The Cooling System SEER is outside the range of 4 to 80.")
            End If
            ' Cooling is refused whenever the loaded energy library predates the required
            ' build, even if SEER and setpoints are fine.
            If Not EnergyUtil.EnergyLibraryVersion >= New Date(2010, 3, 24) Then
                msgs.AddMessage("CoolingSys.IsPresent", "The 3/24/2010 or later Energy Library must be used to model Cooling Systems." & vbCrLf & "Please remove the cooling system or re-open this file with the newest Energy Library.")
            End If
        End If

        ' Computed once and reused by every area check below. A missing living-space floor is
        ' reported only when NeedsFloor says this house type and unit location require one.
        Dim ShAreas = Me.ShellComponents.DetailedAreaSummary
        'Validate presence of key area misentries:
        If ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Floor) = 0 And Me.NeedsFloor Then
            msgs.AddMessage("ShellComponentList", "This House type must have a Living Space Floor component.")
        End If

        ' Above-grade wall area counts both the AbWall and AbBlwWall categories, here and in
        ' the window ratio checks.
        If ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.AbWall) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.AbBlwWall) = 0 Then
            msgs.AddMessage("ShellComponentList", "Please enter some Above-Grade Wall area for the Living Space.")
        End If

        ' Exterior door area at either temperature is required only for Single_Family and
        ' Mobile_Home, so multi-family types may have none.
        If ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.ExtDoor) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.ExtDoor) = 0 And (Me.HouseType = HomeInputs.HomeType.Single_Family Or Me.HouseType = HomeInputs.HomeType.Mobile_Home) Then
            msgs.AddMessage("ShellComponentList", "Please enter some Exterior Door Area for this Home.")
        End If

        ' Garage door area at either temperature implies a garage, so a non-positive
        ' GarageArea is flagged. The next two checks cover a negative value and the opposite
        ' mismatch.
        If ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.GarageDoor) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.GarageDoor) > 0 And Me.GarageArea.Value <= 0 Then
            msgs.AddMessage("GarageArea", "This home has a conditioned garage.  Please enter the Garage floor area.")
        End If
        If Me.GarageArea.Value < 0 Then
            msgs.AddMessage("GarageArea", "The Garage Floor Area cannot be less than 0.")
        End If

        If Me.GarageArea.Value > 0 And ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.GarageDoor) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.GarageDoor) = 0 Then
            msgs.AddMessage("GarageArea", "You entered some Garage floor area but no Garage Door.")
        End If
        If Me.CommonWallArea.Value < 0 Then
            msgs.AddMessage("CommonWallArea", "The Common Wall Area cannot be less than 0.")
        End If
        If ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.WinWall) = 0 Then
            msgs.AddMessage("ShellComponentList", "Please enter some Window Area for the Living Space.")
        End If
        Dim LivOrGarage As String
        ' Runs the same checks for living space and for components at IndoorTemp.Cool, which
        ' messages call "Garage". Walls and ceilings are entered gross, so window plus door
        ' area above wall area, or skylight area above ceiling area, means an entry is wrong.
        For Each INtemp As ShellComponent.IndoorTemp In {ShellComponent.IndoorTemp.Living_Space, ShellComponent.IndoorTemp.Cool}
            LivOrGarage = IIf(INtemp = ShellComponent.IndoorTemp.Living_Space, "Living Space", "Garage")
            'Check WIndow/opaque wall area ratios
            If ShAreas(INtemp)(ShellComponentList.AreaCategory.Door) + ShAreas(INtemp)(ShellComponentList.AreaCategory.WinWall) > ShAreas(INtemp)(ShellComponentList.AreaCategory.AbWall) + ShAreas(INtemp)(ShellComponentList.AreaCategory.AbBlwWall) Then
                msgs.AddMessage("ShellComponentList", "In the " & LivOrGarage & ", your Window and Door Area exceeds your Above-Grade Wall area.  Please check your Area entries.  Remember to enter Wall area as Gross wall area, including Windows and Doors.")
            End If
            If ShAreas(INtemp)(ShellComponentList.AreaCategory.WinCeiling) > ShAreas(INtemp)(ShellComponentList.AreaCategory.Ceiling) Then
                msgs.AddMessage("ShellComponentList", "In the " & LivOrGarage & ", your Skylight Area exceeds your ceiling area.  Please check your Area entries.  Remember to enter Ceiling area as Gross ceiling area, including Skylights.")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Recalculates shell components first, then each hot water heater, then each space heater.
    ''' </summary>
    Public Sub Calculate()
        Me.ShellComponents.Calculate()

        For Each dhw As DHWheater In Me.DHWheaters
            dhw.Calculate()
        Next

        For Each spHtr As Heater In Me.SpaceHeaters
            spHtr.Calculate()
        Next
    End Sub

    ''' <summary>
    ''' Returns the fuels this home uses that have no price for ReferenceCity. The Dictionary
    ''' serves as a set, so each fuel appears once however many appliances burn it. Electric,
    ''' natural gas, None and Missing are always dropped. Any other fuel stays only when the
    ''' location table holds -99 for it.
    ''' </summary>
    Public Function MissingFuelPrices() As List(Of FuelType)
        Dim fuel As FuelType
        Dim FuelTypes As New Dictionary(Of FuelType, Integer)
        FuelTypes(Me.DryerFuel) = 1
        FuelTypes(Me.RangeFuel) = 1
        For Each htr As Heater In Me.SpaceHeaters
            FuelTypes(htr.Fuel) = 1
        Next
        For Each dhw As DHWheater In Me.DHWheaters
            FuelTypes(dhw.Fuel) = 1
        Next
        Dim MissFuels As List(Of FuelType) = FuelTypes.Keys.ToList
        Dim LocationFuelPrices = EnergyUtil.FuelPrices(Me.ReferenceCity)
        ' Walks backward so that RemoveAt never shifts entries not yet visited. Example: a
        ' propane range and a #2 oil heater, with oil priced and propane at -99, leave just
        ' Propane.
        For f As Integer = MissFuels.Count - 1 To 0 Step -1
            fuel = MissFuels(f)
            Select Case fuel
                Case FuelType.Electric, FuelType.Natural_Gas, FuelType.None, FuelType.Missing
                    MissFuels.RemoveAt(f)
                Case Else
                    If LocationFuelPrices(fuel) <> -99 Then
                        MissFuels.RemoveAt(f)
                    End If
            End Select
        Next
        Return MissFuels
    End Function

#End Region

    ''' <summary>
    ''' Applies one improvement in place, or with UnDo reverses it. A single mUndoValue slot
    ''' holds the prior state, so calls must pair up: apply, evaluate, then undo with the same
    ''' improvement before applying another, since a second apply overwrites the saved state.
    ''' Shell components are found by ID, while heater improvements use AppliedToID as a list
    ''' index.
    ''' </summary>
    Public Sub ApplyImprovement(ByVal imp As Improvement, Optional ByVal UnDo As Boolean = False)
        Select Case imp.ImproveCat
            Case Improvement.ImproveCategory.Shell
                If UnDo Then
                    ' Finds the component's row by ID and puts back a fresh Clone of the saved
                    ' object rather than the saved object itself.
                    Dim row = Me.ShellComponents.FindIndex(Function(x) x.ID = imp.AppliedToID)
                    Me.ShellComponents(row) = mUndoValue.Clone
                    Exit Sub
                End If
                Dim sh = ShellComponents.GetFromID(imp.AppliedToID)
                ' The clone is taken before any change, because everything below modifies the
                ' live component in the list.
                mUndoValue = sh.Clone
                Dim ImpLib = CType(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.ShellImprovement)
                Dim ImpLevel = ImpLib.SelectedLevel
                If Not sh.CompTypeID = ShellComponent.ShellCompType.Below_grade_Floor_Perimeter Then
                    ' An AddOrReplace of 1 adds the level's R-value to the current one, and
                    ' any other value replaces it. Example: a Comp1R of 11 with a level RValue
                    ' of 19 becomes 30 when adding, or 19 when replacing.
                    If ImpLib.AddOrReplace = 1 Then
                        sh.SetComp1R(sh.Comp1R + ImpLevel.RValue)
                    Else
                        sh.SetComp1R(ImpLevel.RValue)
                    End If
                    ' Windows also get a new solar gain. Added products adjust the existing
                    ' SHGC from the level's shade coefficient, while replacements set SHGC
                    ' from it directly.
                    If sh.CompTypeID = ShellComponent.ShellCompType.Window Then
                        Dim win = CType(sh, Sh_Window)
                        If ImpLib.AddOrReplace = 1 Then
                            win.ModifySHGCdueToAddOn(ImpLevel.ShadeCoefficient)
                        Else
                            win.SetSHGCbySC(ImpLevel.ShadeCoefficient)
                        End If
                    End If
                Else
                    ' For perimeter floors, PerimInsulLocation 1 changes Comp1R and sets
                    ' EdgeInsul, 2 changes Comp2R, and 3 takes both branches; any other value
                    ' changes no R-value. AddOrReplace works as for other components.
                    Dim floor As Sh_BelowFloorPerim
                    If ImpLib.PerimInsulLocation = 1 Or ImpLib.PerimInsulLocation = 3 Then
                        If ImpLib.AddOrReplace = 1 Then
                            sh.SetComp1R(sh.Comp1R + ImpLevel.RValue)
                        Else
                            sh.SetComp1R(ImpLevel.RValue)
                        End If
                        floor = CType(sh, Sh_BelowFloorPerim)
                        floor.EdgeInsul = True
                    End If
                    If ImpLib.PerimInsulLocation = 2 Or ImpLib.PerimInsulLocation = 3 Then
                        If ImpLib.AddOrReplace = 1 Then
                            sh.SetComp2R(sh.Comp2R + ImpLevel.RValue)
                        Else
                            sh.SetComp2R(ImpLevel.RValue)
                        End If
                    End If
                End If
                ' Total R is rebuilt after every shell change, including the perimeter case
                ' where neither branch ran.
                sh.UpdateTotalR()
            ' Replaces only the first heater. The existing object is modified rather than
            ' swapped, and undo puts a clone of the saved copy back at index 0.
            Case Improvement.ImproveCategory.DHW_Replacement
                If UnDo Then
                    DHWheaters.Item(0) = mUndoValue.Clone
                    Exit Sub
                End If
                mUndoValue = Me.DHWheaters.Item(0).Clone
                Dim ImpLib = CType(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.DHWReplacement)
                Dim DHW = Me.DHWheaters.Item(0)
                With DHW
                    'Handle a "SET-VALUEs" from the DHW Replacement modSurvey
                    .EnergyFactor = 0.0 'Forces use of input EFdefault property
                    .Blanket = False    'Forces determination of default Tank R value
                    ' Performance now comes from the library entry: energy factor, recovery
                    ' efficiency, tank presence, tank R-value with 999 passed as the ChgNull
                    ' fallback, and heat pump type.
                    .Output.EFDefault = ImpLib.EnergyFactor
                    .Output.RecoveryEffic = ImpLib.RecoveryEfficiency
                    .Output.HasTank = ImpLib.HasTank
                    .Output.TankR = EnergyUtil.ChgNull(ImpLib.TankInsulationRValue, 999)
                    .Output.HPType = CType(ImpLib.HeatPump, Heater_out.HeatPumpType)
                End With
            ' Lowers CFM50 by the library's reduction, and EnACH follows automatically.
            ' Example: 1500 − 300 = 1200 CFM, which in a 15000 cubic foot volume drops EnACH
            ' from 6 to 4.8.
            Case Improvement.ImproveCategory.Air_Tightening
                If UnDo Then
                    CFM50 = mUndoValue
                    Exit Sub
                End If
                mUndoValue = CFM50
                Dim AirImpLib = CType(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.AirReductionImpRec)
                CFM50 -= AirImpLib.AirReductionCFM
            ' Saves the previous setback extent, then sets setback for all of the home.
            Case Improvement.ImproveCategory.Setback_Thermostat
                If UnDo Then
                    HtgSetpoint.Setback = mUndoValue
                    Exit Sub
                End If
                mUndoValue = HtgSetpoint.Setback
                HtgSetpoint.Setback = Setpoint.SetbackExtent.All_of_Home
            ' Only the Installed flag of the device selected by imp.ImproveID changes. Unlike
            ' the other cases, both apply and undo fall through to Calculate, so the heater's
            ' derived values reflect the new flag.
            Case Improvement.ImproveCategory.Space_Heating_Upgrade
                Dim OldDeviceInst As HtrUpgradeDevice = Me.SpaceHeaters(imp.AppliedToID).UpgradeDeviceFromType(imp.ImproveID)
                If UnDo Then
                    OldDeviceInst.Installed = mUndoValue
                Else
                    mUndoValue = OldDeviceInst.Installed
                    OldDeviceInst.Installed = True
                End If
                Me.SpaceHeaters(imp.AppliedToID).Calculate()
            ' The whole heater is cloned for undo, then its efficiency, auxiliary power and
            ' possibly distribution are changed in place. AFUE is given in percent, so 95
            ' becomes a plant efficiency of 0.95.
            Case Improvement.ImproveCategory.Space_Heating_Replacement
                If UnDo Then
                    Me.SpaceHeaters(imp.AppliedToID) = mUndoValue.Clone
                    Exit Sub
                End If
                mUndoValue = Me.SpaceHeaters(imp.AppliedToID).Clone
                Dim ImpLib = CType(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.HeaterReplacement)
                Dim ImpLevel = ImpLib.SelectedLevel
                With Me.SpaceHeaters(imp.AppliedToID)
                    .SetEfficiencyPlant(ImpLevel.AFUE / 100)
                    .SetAuxPowerPct(ImpLevel.AuxiliaryPowerPercent)
                    ' A new distribution is built only when the replacement uses a different
                    ' type; a same-type replacement keeps the old one. For any type other than
                    ' Direct_to_Space, the old location percentages carry over, while
                    ' insulation, tight ducts and a zero leak test are imposed. Calculate runs
                    ' before the assignment.
                    If ImpLib.DistributionType <> .Distribution.DistribType Then
                        Dim SystemDist As New HtrDistribution
                        SystemDist.DistribType = ImpLib.DistributionType
                        If SystemDist.DistribType <> HtrDistribution.DistributionType.Direct_to_Space Then
                            SystemDist.LocationPctUnCondx = .Distribution.LocationPctUnCondx
                            SystemDist.LocationPctSemiCondx = .Distribution.LocationPctSemiCondx
                            SystemDist.InsulatedUnCondx = True
                            SystemDist.InsulatedSemiCondx = True
                            SystemDist.DuctQuality = HtrDistribution.DuctLeakageQuality.Tight
                            SystemDist.DuctLeakTest = 0
                        End If
                        SystemDist.Calculate()
                        .Distribution = SystemDist
                    End If
                End With
            ' The improvement's ImproveID becomes the new VentType value directly, so both
            ' must use the same numbering.
            Case Improvement.ImproveCategory.Ventilation
                If UnDo Then
                    VentilationSys.VentType = mUndoValue
                    Exit Sub
                End If
                mUndoValue = VentilationSys.VentType
                VentilationSys.VentType = VentilationSys.VentImprovement.ImproveID
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' One undo slot is shared by every improvement category. It holds a cloned component or
    ''' heater for Shell, DHW and heater replacement, and a plain value otherwise: CFM50,
    ''' setback extent, Installed flag or ventilation type. Which type it holds is known only
    ''' from the category that stored it, and the undo branches convert it back implicitly.
    ''' </summary>
    Dim mUndoValue As Object

    ''' <summary>
    ''' Returns the improvement settings object owned by the targeted part of the home. It
    ''' returns Nothing when the category is not handled or no shell component has the ID. As in
    ''' ApplyImprovement, AppliedTo is a shell component ID but a list index for space heaters,
    ''' and ImprovementID selects the upgrade device.
    ''' </summary>
    Public Function GetImprovementInputs(ByVal ImprovementCategory As Improvement.ImproveCategory, ByVal AppliedTo As Short, ByVal ImprovementID As Short) As ImprovementInputs
        Select Case ImprovementCategory
            Case Improvement.ImproveCategory.Shell
                Dim sh = ShellComponents.GetFromID(AppliedTo)
                If Not sh Is Nothing Then
                    Return sh.ShellImprovement
                End If
            Case Improvement.ImproveCategory.DHW_Replacement
                Return Me.DHWheaters.Item(0).ImprovementNew
            Case Improvement.ImproveCategory.Air_Tightening
                Return AirImprovement
            Case Improvement.ImproveCategory.Setback_Thermostat
                Return HtgSetpoint.ImpTherm
            Case Improvement.ImproveCategory.Space_Heating_Upgrade
                Return Me.SpaceHeaters.Item(AppliedTo).UpgradeDeviceFromType(ImprovementID).ImprovementInfo
            Case Improvement.ImproveCategory.Space_Heating_Replacement
                Return Me.SpaceHeaters.Item(AppliedTo).ImprovementNew
            Case Improvement.ImproveCategory.Ventilation
                Return VentilationSys.VentImprovement
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects advisory messages for inputs that are implausible but allowed. Unlike
    ''' ValidateDataHm, it returns plain strings with no field keys. Several thresholds depend
    ''' on HouseType and on the shell area table.
    ''' </summary>
    Public Function WarningCheckHome() As List(Of String)
        'Performs a Warning check on home
        Dim Msgs As New List(Of String)
        'Check thermostat settings
        If Me.HtgSetpoint.SetpointTemp < 40 Or Me.HtgSetpoint.SetpointTemp > 80 Then
            ' Both limits are inclusive, so setpoints of exactly 40 or 80 pass.
            Msgs.Add("The Heating Setpoint is outside the range of 40 - 80 deg F.")
        End If
        If Me.CoolingSys.IsPresent And (Me.CoolingSetpoint.SetpointTemp < 60 Or Me.CoolingSetpoint.SetpointTemp > 90) Then
            Msgs.Add("The Cooling Setpoint is outside the range of 60 - 90 deg F.")
        End If
        'Check ceiling matches floor area and areas are in ratio to homeowner inputs
        Dim ShAreas = Me.ShellComponents.DetailedAreaSummary
        'If no ceiling then warn
        If ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Ceiling) = 0 And NeedsCeiling Then
            ' The wording comes from resource strings; where a format is used, the computed
            ' ratio or height is passed as argument {0}.
            Msgs.Add(My.Resources.warn_no_ceiling)
        End If
        Dim FlrArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Floor) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.Floor)
        Dim CeilArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Ceiling) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.Ceiling)
        Dim RatioCeilingToFloor As String
        ' Runs for single-family, mobile and whole-building ratings, and for units with
        ' UnitLoc Full_Height. Example: 900 square feet of ceiling over 1000 of floor is 90%,
        ' below the 95% to 115% band, so the warning reads "90% of". With no floor area the
        ' text becomes "much greater than", and any ceiling area at all then triggers the
        ' warning.
        If Me.HouseType = HomeType.Single_Family Or Me.HouseType = HomeType.Mobile_Home Or Me.HouseType = HomeType.Multi_Family_Whole_Building Or (Me.HouseType = HomeType.Multi_Family_One_Unit And Me.UnitLoc = UnitLocation.Full_Height) Then
            If FlrArea <> 0 Then
                RatioCeilingToFloor = String.Format("{0:0%} of", CeilArea / FlrArea)
            Else
                RatioCeilingToFloor = "much greater than"
            End If
            If CeilArea < 0.95 * FlrArea Or CeilArea > 1.15 * FlrArea Then
                Msgs.Add(String.Format(My.Resources.warn_clg_flr_imbal, RatioCeilingToFloor))
            End If
        End If

        'Check the window to opaque wall area
        Dim AbWallWinArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Door) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.WinWall)
        Dim AbWallArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.AbWall) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.AbBlwWall)
        Dim WinWallRatio As Single
        ' With no wall area, the ratio is set to 1 if windows or doors exist and to 0
        ' otherwise; both lie outside 0.08 to 0.22, so a warning follows either way. Example:
        ' 150 of window and door over 1000 of wall gives 0.15, with no warning.
        If AbWallArea > 0 Then
            WinWallRatio = AbWallWinArea / AbWallArea
        Else
            If AbWallWinArea <> 0 Then
                WinWallRatio = 1
            Else
                WinWallRatio = 0
            End If
        End If

        If WinWallRatio < 0.08 Or WinWallRatio > 0.22 Then
            Msgs.Add(String.Format(My.Resources.warn_win_wall_ratio, WinWallRatio))
        End If
        Dim SkylightArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.WinCeiling) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.WinCeiling)
        Dim SkyClgRatio As Single
        ' Skylights are measured against all ceiling area at both temperatures. A ratio above
        ' 0.1 warns, and no ceiling area skips the check.
        If CeilArea <> 0 Then
            SkyClgRatio = SkylightArea / CeilArea
            If SkyClgRatio > 0.1 Then
                Msgs.Add(String.Format(My.Resources.warn_sky_clg_ratio, SkyClgRatio))
            End If
        End If

        'Check shell area to floor area
        Dim SupportLoadArea = ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.AbWall) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.BlwWall) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Ceiling) + ShAreas(ShellComponent.IndoorTemp.Living_Space)(ShellComponentList.AreaCategory.Floor) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.AbWall) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.BlwWall) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.Ceiling) + ShAreas(ShellComponent.IndoorTemp.Cool)(ShellComponentList.AreaCategory.Floor)
        ' Shell area sums above-grade walls, below-grade walls, ceilings and floors at both
        ' temperatures, without AbBlwWall, and is compared with FloorArea plus GarageArea.
        ' Example: 3000 of shell over 1200 of floor gives 2.5, inside the single-family band
        ' of 1.65 to 4.0.
        Dim TotalHomeFloorArea As Single = Me.FloorArea.Value + Me.GarageArea.Value
        Dim SupportFloorRatio As Single
        If TotalHomeFloorArea <> 0 Then
            SupportFloorRatio = SupportLoadArea / TotalHomeFloorArea
        Else
            ' 100 stands in when there is no floor area; it exceeds every upper limit below,
            ' so it always warns.
            SupportFloorRatio = 100
        End If
        Dim ShellFloorRatioLow As Single 'Msg Limit
        Dim ShellFloorRatioHi As Single 'Msg limit
        ' A Missing HouseType matches no case and leaves both limits at 0, so any positive
        ' ratio warns.
        Select Case Me.HouseType
            Case HomeType.Multi_Family_One_Unit, HomeType.Multi_Family_Whole_Building
                ShellFloorRatioLow = 0.5
                ShellFloorRatioHi = 3.8
            Case HomeType.Mobile_Home
                ShellFloorRatioLow = 3.0
                ShellFloorRatioHi = 4.1
            Case HomeType.Single_Family
                ShellFloorRatioLow = 1.65
                ShellFloorRatioHi = 4.0
        End Select
        If SupportFloorRatio < ShellFloorRatioLow Or SupportFloorRatio > ShellFloorRatioHi Then
            Msgs.Add(String.Format(My.Resources.warn_shell_flr_ratio, SupportFloorRatio, ShellFloorRatioLow, ShellFloorRatioHi))
        End If

        'Check ceiling height
        Dim CeilingHt As Single
        ' Average height is volume over floor plus garage area. Example: 12000 over 1500 gives
        ' 8, inside 7 to 14. The value -99 marks the no-area case and suppresses the warning,
        ' and the text changes when a garage area is included.
        If TotalHomeFloorArea <> 0 Then
            CeilingHt = EnVolumeExpression.Value / TotalHomeFloorArea
        Else
            CeilingHt = -99
        End If
        If CeilingHt <> -99 And (CeilingHt < 7 Or CeilingHt > 14) Then
            If GarageArea.Value > 0 Then
                Msgs.Add(String.Format(My.Resources.warn_clg_ht_w_garage, CeilingHt))
            Else
                Msgs.Add(String.Format(My.Resources.warn_clg_ht_no_garage, CeilingHt))
            End If
        End If
        ' Counts components at IndoorTemp.Cool; the warning applies only to As_Is and
        ' Post_Improvement ratings.
        If ShellComponents.FindAll(Function(sh) sh.Temp = ShellComponent.IndoorTemp.Cool).Count > 0 And (RatingType = RateType.As_Is Or RatingType = RateType.Post_Improvement) Then
            Msgs.Add("Some shell components are entered at Garage temperature.  " & _
                     "Energy Rating policy for this type of rating requires that garage components be entered at Living space temperature.")
        End If

        'Homeowner queries
        Dim HomeownerQueryArea(2) As Single
        ' These parallel arrays hold floor area, bedrooms and occupants at indices 0 to 2,
        ' since Dim x(2) allocates three elements.
        Dim HomeownerQueryQty(2) As String
        Dim HomeownerQueryUnits(2) As String
        Dim HomeownerQueryLow(2) As Single
        Dim HomeownerQueryHi(2) As Single

        HomeownerQueryArea(0) = Me.FloorArea.Value
        HomeownerQueryArea(1) = Me.Bedrooms
        HomeownerQueryArea(2) = Me.Occupants

        ' A whole multi-family building is compared per unit: all three values are divided by
        ' LivingUnits and the wording changes. Example: 12000 square feet over 8 units is
        ' 1500, inside the 500 to 2500 band used for non-single-family homes.
        If Me.HouseType = HomeType.Multi_Family_Whole_Building Then
            For i = 0 To 2
                HomeownerQueryArea(i) /= Me.LivingUnits
            Next
            HomeownerQueryQty(0) = "The average floor area per living unit, {0:#,##0}"
            HomeownerQueryQty(1) = "The average number of bedrooms per living unit, {0:0.0}"
            HomeownerQueryQty(2) = "The average number occupants per living unit, {0:0.0}"
        Else
            HomeownerQueryQty(0) = "The floor area of this home, {0:#,##0}"
            HomeownerQueryQty(1) = "The number of bedrooms in this home, {0:0}"
            HomeownerQueryQty(2) = "The number occupants in this home, {0:0}"
        End If
        HomeownerQueryUnits(0) = " square feet"
        HomeownerQueryUnits(1) = " bedrooms"
        HomeownerQueryUnits(2) = " people"
        ' Every type other than Single_Family, Mobile_Home included, gets the narrower
        ' multi-family limits.
        If Me.HouseType = HomeType.Single_Family Then
            HomeownerQueryLow(0) = 500
            HomeownerQueryHi(0) = 4000
            HomeownerQueryLow(1) = 2
            HomeownerQueryHi(1) = 6
            HomeownerQueryLow(2) = 1
            HomeownerQueryHi(2) = 8
        Else 'multifamily units
            HomeownerQueryLow(0) = 500
            HomeownerQueryHi(0) = 2500
            HomeownerQueryLow(1) = 1
            HomeownerQueryHi(1) = 4
            HomeownerQueryLow(2) = 1
            HomeownerQueryHi(2) = 8
        End If


        For q = 0 To 2
            If HomeownerQueryArea(q) < HomeownerQueryLow(q) Or HomeownerQueryArea(q) > HomeownerQueryHi(q) Then
                ' Each template supplies its own formatted {0}, and the appended tail adds {1}
                ' and {2} for the limits, so all three arguments fill one format string.
                ' Example: 7 bedrooms in a single-family home reads "...in this home, 7, is
                ' outside the range of 2 - 6."
                Msgs.Add(String.Format(HomeownerQueryQty(q) & ", is outside the range of {1} - {2}.",
                         HomeownerQueryArea(q), HomeownerQueryLow(q), HomeownerQueryHi(q)))
            End If
        Next

        Return Msgs
    End Function

#Region "Room Validation Properties"

    ''' <summary>
    ''' Only the unit location matters, and only for Multi_Family_One_Unit, so a Missing UnitLoc
    ''' still requires a ceiling.
    ''' </summary>
    Public ReadOnly Property NeedsCeiling() As Boolean
        Get
            'A ceiling is needed for all housing types except middle and bottom units of a multi-family building
            If (Me.HouseType = HomeType.Multi_Family_One_Unit And (Me.UnitLoc = UnitLocation.Middle_Floor Or Me.UnitLoc = UnitLocation.Bottom_Floor)) Then
                Return False
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' As with NeedsCeiling, a Missing UnitLoc still requires a floor, and ValidateDataHm then
    ''' demands living-space floor area.
    ''' </summary>
    Public ReadOnly Property NeedsFloor() As Boolean
        Get
            'A floor is needed for all housing types except top and middle units of a multi-family building
            If (Me.HouseType = HomeType.Multi_Family_One_Unit And (Me.UnitLoc = UnitLocation.Top_Floor Or Me.UnitLoc = UnitLocation.Middle_Floor)) Then
                Return False
            End If

            Return True
        End Get
    End Property

#End Region

#Region "General Enumerations (Fuels, occupacy, ratetype)"

    Public Enum EnergyACHsource
        From_Blower_Test = 0
        Estimated = 1
    End Enum

    ''' <summary>
    ''' Missing (-99) and None (-9) are always dropped by MissingFuelPrices, and None on the
    ''' first space heater fails validation.
    ''' </summary>
    Public Enum FuelType
        <EnumDescription("[Missing]")> Missing = -99
        <EnumDescription("[None]")> None = -9
        <EnumDescription("Electric")> Electric = 1
        <EnumDescription("Natural Gas")> Natural_Gas = 2
        <EnumDescription("Propane")> Propane = 3
        <EnumDescription("#1 Fuel Oil")> Oil_No_1 = 4
        <EnumDescription("#2 Fuel Oil")> Oil_No_2 = 5
        <EnumDescription("Birch Wood")> Birch = 6
        <EnumDescription("Spruce Wood")> Spruce = 7
        <EnumDescription("Coal")> Coal = 8
        <EnumDescription("[Special Hydro]")> Special_Hydro = 101
    End Enum

    ''' <summary>
    ''' Numeric values do not follow declaration order: Mobile_Home is 2 and
    ''' Multi_Family_One_Unit is 1. Missing (-99) is the value that HouseType's InvalidValue
    ''' rejects.
    ''' </summary>
    Public Enum HomeType
        <EnumDescription("[Missing]")> Missing = -99
        <EnumDescription("Single Family")> Single_Family = 0
        <EnumDescription("Mobile Home")> Mobile_Home = 2
        <EnumDescription("Multi Family - One Unit")> Multi_Family_One_Unit = 1
        <EnumDescription("Multi Family - Whole Building")> Multi_Family_Whole_Building = 3
    End Enum

    Public Enum OtherUseLevel
        Low = 0
        Average = 1
        High = 2
    End Enum

    Public Enum Occupancy
        Owner_Occupied = 0
        Rental = 1
    End Enum

#Region "Rate Type and extensions"
    ''' <summary>
    ''' Deprecated entries keep their numbers, so the values declared after them stay fixed.
    ''' </summary>
    Public Enum RateType
        <EnumDescription("As-Is")> As_Is = 0
        <EnumDescription("Post Improvement")> Post_Improvement = 1
        <EnumDescription("BEES")> BEES = 2
        <EnumDescription("From Plans")> From_Plans = 3
        <EnumDeprecated(True), EnumDescription("*OLD: ACHP")> ACHP = 4
        <EnumDeprecated(True), EnumDescription("*OLD: Housing Authority")> Housing_Authority = 5
        <EnumDeprecated(True), EnumDescription("*OLD: Weatherization")> Weatherization = 6
        <EnumDescription("Weatherization As-Is")> Wx_As_Is = 7
        <EnumDescription("Weatherization Post")> Wx_Post = 8
        <EnumDescription("SOLNORIA Public Housing As-Is")> Pub_Housing_As_Is = 9
        <EnumDescription("SOLNORIA Public Housing Post")> Pub_Housing_Post = 10
    End Enum

#End Region

#End Region

    Public Enum ThermalMass
        Standard = 0
        Heavy = 1
    End Enum

    ''' <summary>
    ''' Missing (-99) is the value ValidateDataHm rejects for Multi_Family_One_Unit homes.
    ''' </summary>
    Public Enum UnitLocation
        Missing = -99
        Top_Floor = 0
        Middle_Floor = 1
        Bottom_Floor = 2
        Full_Height = 3
    End Enum

    Public Enum WindShield
        Shielded = 0
        Average = 1
        Exposed = 2
    End Enum


End Class
