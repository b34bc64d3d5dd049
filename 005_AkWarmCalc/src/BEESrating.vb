Option Strict On
Option Explicit On

Partial Public Class BEESrating

#Region "Constructors"

    ''' <summary>
    ''' Every instance loads the RatingInfo record with ID 1, which supplies the point thresholds,
    ''' best-practice fractions and star scale used below.
    ''' </summary>
    Public Sub New()
        'Load reference data
        Dim EnergyLib As AkWarmEnergyLibrary.EnergyLibrary = EnergyUtil.EnergyLibrary()

        mRatingInfo = EnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.RatingInfo)(1)
    End Sub

#End Region

#Region "Variable declarations"

    ''' <summary>
    ''' One calculator serves both the standard and the reference home, so its SpaceFuel and DHWFuel
    ''' totals are read right after each Calculate call and before the next one.
    ''' </summary>
    Private mEcalc As New EnergyCalc 'energy calc object
    Private mRatingInfo As AkWarmEnergyLibraryEntities.RatingInfo 'rating parameters
    ''' <summary>
    ''' mRefSourceBtus and mBestEuse outlive a call to Rate, which is what lets UseLastRefHome reuse
    ''' them.
    ''' </summary>
    Private mRefSourceBtus As Single 'source-adjusted Btus for the reference home
    Private mBestEuse As Single ''calculated end use for the best space and DHW energy
    Private mRatingPoints As Single 'rating points
    Private mRatingMessages As Messages
    ''' <summary>
    ''' Site-to-source multipliers keyed by fuel, rebuilt for the home's city on each Rate.
    ''' </summary>
    Private mSourceMult As New SingleDictionary(Of HomeInputs.FuelType)

    Public Structure Messages
        Public Message As String
        Public FailsBEES As Boolean
    End Structure

#End Region

    ''' <summary>
    ''' Calculate the BEES rating (points, stars, messages) for a home.
    ''' </summary>
    Public Sub Rate(ByVal hm As HomeInputs, Optional ByVal SkipHomeCalculate As Boolean = False, Optional ByVal UseLastRefHome As Boolean = False)
        ' The standard home built from hm is what gets scored, and hm itself is read afterwards
        ' only for the messages; the multipliers are set from the standard home's city before any
        ' fuel total is weighted.
        Dim hmstd As HomeInputs 'standard home
        Dim hmref As HomeInputs 'reference home
        Dim sbtusHome As Single 'source-site btus for the modeled home
        Dim sbtusDHW As Single 'source-site btus for hot water in the standard home
        Dim bestPts As Single 'best practices score

        'create the standard home
        hmstd = StandardHome(hm)

        'initialize the source Btu multiplier for the home's city
        InitSourceBtuMult(hmstd.ReferenceCity)

        'calculate energy use for the standard home
        mEcalc.Calculate(hmstd, True, True, SkipHomeCalculate, False)

        'calculate source-adjusted space and DHW btus
        'for the standard home
        sbtusHome = mEcalc.SpaceFuel.Multiply(mSourceMult).Sum
        ' Space and hot-water fuel are each weighted by their source multiplier and summed into
        ' one source-Btu total.
        sbtusHome += mEcalc.DHWFuel.Multiply(mSourceMult).Sum

        ' With UseLastRefHome the reference values from the previous Rate on this instance are
        ' reused, so an earlier call on the same instance must have built them.
        If Not UseLastRefHome Then
            'create the reference home
            hmref = ReferenceHome(hmstd)

            'calculate energy use for the reference home
            mEcalc.Calculate(hmref, True, True, True, False)

            'calculate source-adjusted space and DHW btus
            'and end use for the reference home
            mRefSourceBtus = mEcalc.SpaceFuel.Multiply(mSourceMult).Sum
            ' BestSpaceEuse is applied to the space part before hot water is added to
            ' mRefSourceBtus, so each best-practice fraction weights only its own part.
            mBestEuse = CType(mRefSourceBtus * mRatingInfo.BestSpaceEuse, Single)
            sbtusDHW = mEcalc.DHWFuel.Multiply(mSourceMult).Sum
            mRefSourceBtus += sbtusDHW
            mBestEuse = CType(mBestEuse + (sbtusDHW * mRatingInfo.BestDhwEuse), Single)
        End If

        'calculate rating points
        bestPts = CType(mRatingInfo.ReferencePts, Single)
        ' Straight line through two points: a home at the reference's source Btus scores
        ' ReferencePts and one at mBestEuse scores 100. With reference 100, best 40, ReferencePts
        ' 60 and home 70 this gives 30 × 40 / 60 + 60 = 80.
        mRatingPoints = CType((((mRefSourceBtus - sbtusHome) * (100 - bestPts)) / (mRefSourceBtus - mBestEuse)) + bestPts, Single)
        '  cap the rating points at 100
        If mRatingPoints > 100 Then mRatingPoints = 100
        '  floor the rating points at 0
        If mRatingPoints < 0 Then mRatingPoints = 0
        ' Rounded to one decimal only after clamping to 0 to 100, and the rounded value is what
        ' the messages and stars see.
        mRatingPoints = CType(Math.Round(mRatingPoints, 1), Single)

        DetermineRatingMessages(hm)
    End Sub

    Public ReadOnly Property RatingPoints() As Single
        Get
            Return mRatingPoints
        End Get
    End Property

    Public ReadOnly Property RatingStars() As Single
        Get
            ' Recomputed from the current points on every read, so it follows the latest Rate.
            Return mRatingInfo.RatingStarsNumber(Me.RatingPoints)
        End Get
    End Property

    Public ReadOnly Property RatingMessages() As Messages
        Get
            Return mRatingMessages
        End Get
    End Property

#Region "Reference Homes"


    'Create standard home
    Private Function StandardHome(ByVal hm As HomeInputs) As HomeInputs
        ''' <summary>
        ''' Creates a new home instance with attributes slightly modified from the home
        ''' model specified in hm.  This is done so as to create a "standard home" for use
        ''' in rating, by the standard BEES rating approach agreed upon in March, 2008.
        ''' </summary>
        ''' <param name="hm">Original model home to be modified into the standard home.</param>
        ''' <returns>New home instance representing the standard home for the
        ''' original home specified in hm.</returns>

        Dim hmStd As HomeInputs 'New home model, to which all the standard settings will be applied.

        hmStd = CType(hm.Clone, HomeInputs)

        Dim floorArea As Single   'Temporary variable for use in calculations.
        Dim coolAbArea As Single 'Temporary variable for use in calculations.

        'Set standard values for the Standard Home model:
        'Number of occupants
        If hmStd.HouseType <> HomeInputs.HomeType.Multi_Family_Whole_Building Then
            'for normal homes, just use total floor area
            floorArea = CType(hmStd.FloorArea.Value, Single)
        Else
            'for a multiplex, use the floor area per dwelling unit.
            floorArea = CType(hmStd.FloorArea.Value / hmStd.LivingUnits, Single)
        End If
        ' Occupants grow linearly with floor area per unit: 2000 gives 2.29 + 0.822 = 3.112, and a
        ' four-unit building of 4000 gives 2.701 per unit, times 4 = 10.804.
        hmStd.Occupants = 2.29F + (0.000411F * floorArea)
        If hmStd.HouseType = HomeInputs.HomeType.Multi_Family_Whole_Building Then
            hmStd.Occupants *= hmStd.LivingUnits
        End If

        'Wind shielding
        hmStd.WindShielding = HomeInputs.WindShield.Average

        'reduce enclosed volume and CFM50 for cooled areas
        ''  volume
        coolAbArea = hmStd.ShellComponents.CoolAbAreaFrac
        ' The volume expression is replaced by one plain number, so its original terms and labels
        ' are lost; 16000 with a fraction of 0.25 becomes 12000.
        hmStd.EnVolumeExpression.Expression = CStr(hmStd.EnVolumeExpression.Value * (1 - coolAbArea))
        ''  CFM50
        hmStd.CFM50 = hmStd.CFM50 * (1 - coolAbArea)

        'Thermostat settings: 70 degrees during heating season
        hmStd.HtgSetpoint.SetpointTemp = 70 'Maintain heating season default thermostat setting 70 degrees F

        'Other miscellaneous electricity use (Average use)
        hmStd.OtherUse = HomeInputs.OtherUseLevel.Average

        'Cooking fuel: electric
        'Dryer fuel: electric
        'Changed to reflect current rating protocol as of March 24, 2010

        If EnergyUtil.EnergyLibraryVersion >= #3/24/2010# Then
            'For library on or after 03/24/2010
            hmStd.RangeFuel = HomeInputs.FuelType.Electric
            ' Only in this branch is the dryer changed; with an older library the dryer fuel stays
            ' as modeled and the range is changed only when it has no fuel.
            hmStd.DryerFuel = HomeInputs.FuelType.Electric
        End If

        'Cooking fuel: use electricity if not specified
        If hmStd.RangeFuel = HomeInputs.FuelType.None Then
            hmStd.RangeFuel = HomeInputs.FuelType.Electric
        End If

        'Remove heating system #2 if present
        hmStd.SpaceHeaters(1).Fuel = HomeInputs.FuelType.None

        'Remove all areas with their thermostats set to cooling
        hmStd.ShellComponents.RemoveAll(Function(sh As ShellComponent) sh.Temp = ShellComponent.IndoorTemp.Cool)

        ' Heater #2 is switched off through its fuel rather than removed, and the cooled
        ' components are removed only after their area fraction has already scaled the volume and
        ' CFM50.
        Return hmStd
    End Function

    'Reference home: the BEES envelope requirements (climate zone 7) as assembly U-factors, the
    'BEES air tightness limit, and minimum-efficiency heating and hot water equipment.
    Private Const U_WINDOW As Single = 0.3F          'fenestration U-0.30
    Private Const U_DOOR As Single = 0.3F            'opaque doors are held to the fenestration U-factor
    Private Const U_CEILING As Single = 0.026F       'R-49 ceiling
    Private Const U_WALL As Single = 0.057F          'R-21 wood frame wall
    Private Const U_FLOOR As Single = 0.028F         'R-38 floor over unconditioned space
    Private Const R_BELOW_WALL As Single = 16.0F     'R-15 continuous insulation on basement and crawl walls, plus concrete and air film
    Private Const REF_ACH50 As Single = 7.0F         'BEES air tightness limit, air changes per hour at 50 Pa
    Private Const REF_HEATER_EFFIC As Single = 0.8F  'AFUE 80 for fuel-fired furnaces and boilers
    Private Const REF_DHW_EF_ELEC As Single = 0.904F 'minimum energy factors of a 50 gallon water heater
    Private Const REF_DHW_EF_GAS As Single = 0.575F
    Private Const REF_DHW_EF_OIL As Single = 0.495F

    'Create reference home
    Private Function ReferenceHome(ByVal hm As HomeInputs) As HomeInputs
        ''' <summary>
        ''' Creates a new home instance from the standard home specified in hm, with the same
        ''' size, shape, fuels and occupancy, but with every shell component at the BEES envelope
        ''' requirement, air leakage at the BEES limit, minimum-efficiency heating and hot water
        ''' equipment and no thermostat setback.  Its source energy use scores ReferencePts.
        ''' </summary>
        ''' <param name="hm">Standard home, already calculated, to be modified into the
        ''' reference home.</param>
        ''' <returns>New home instance representing the reference home.  Rate calculates it
        ''' without recalculating its inputs, so the values set here are the ones used.</returns>

        Dim hmRef As HomeInputs = CType(hm.Clone, HomeInputs)
        Dim U As Single

        'Shell components: each R-value becomes the reference value for its type.
        'Below-grade floors keep theirs, since the ground governs their loss.
        For Each sh As ShellComponent In hmRef.ShellComponents
            Select Case sh.CompTypeID
                Case ShellComponent.ShellCompType.Window
                    U = U_WINDOW
                Case ShellComponent.ShellCompType.External_Door, ShellComponent.ShellCompType.Garage_Door
                    U = U_DOOR
                Case ShellComponent.ShellCompType.Ceiling_with_Attic, ShellComponent.ShellCompType.Cathedral_Ceiling
                    U = U_CEILING
                Case ShellComponent.ShellCompType.Above_grade_Wall
                    U = U_WALL
                Case ShellComponent.ShellCompType.Above_grade_Floor
                    U = U_FLOOR
                Case ShellComponent.ShellCompType.Below_grade_Wall
                    'UpdateTotalR adds the ground's resistance to this R
                    U = 1 / R_BELOW_WALL
                Case Else
                    Continue For
            End Select
            sh.RvaluesManuallySet = True
            sh.SetComp1R(1 / U)
            sh.SetComp2R(-99)
            sh.UpdateTotalR()
        Next

        'Air leakage at the BEES limit, for the standard home's volume
        hmRef.CFM50 = CType(REF_ACH50 * hmRef.EnVolumeExpression.Value / 60, Single)

        'Space heaters keep their fuel and distribution; the plant is electric resistance or a
        'minimum-efficiency fuel-fired unit
        For Each htr As Heater In hmRef.SpaceHeaters
            If htr.Fuel <> HomeInputs.FuelType.None Then
                htr.EfficManuallySet = True
                If htr.Fuel = HomeInputs.FuelType.Electric Then
                    htr.SetEfficiencyPlant(1.0F)
                Else
                    htr.SetEfficiencyPlant(REF_HEATER_EFFIC)
                End If
            End If
        Next

        'Water heater keeps its fuel, tank and location, at the minimum energy factor and without
        'a blanket
        With hmRef.DHWheaters(0)
            .Blanket = False
            Select Case .Fuel
                Case HomeInputs.FuelType.None
                Case HomeInputs.FuelType.Electric
                    .EnergyFactor = REF_DHW_EF_ELEC
                Case HomeInputs.FuelType.Natural_Gas, HomeInputs.FuelType.Propane
                    .EnergyFactor = REF_DHW_EF_GAS
                Case Else
                    .EnergyFactor = REF_DHW_EF_OIL
            End Select
        End With

        'Thermostat: no setback
        hmRef.HtgSetpoint.Setback = Setpoint.SetbackExtent.None

        Return hmRef
    End Function

    Private Sub InitSourceBtuMult(ByVal CityID As Integer)
        'Loads values for the site-to-source energy conversion factors (mSourceMult)
        'using the electric conversion factor for the given city

        Dim C As AkWarmEnergyLibraryEntities.City
        Dim fuel As HomeInputs.FuelType
        Dim EnergyLib As AkWarmEnergyLibrary.EnergyLibrary = EnergyUtil.EnergyLibrary()

        'find the requested city
        C = EnergyLib.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.City)(CityID)

        ' Both the Electric and Special_Hydro records write the Electric key, the city's
        ' IsSpecialHydroelectric flag picking which one, so no Special_Hydro key is ever set here.
        For Each fuelInfo As AkWarmEnergyLibraryEntities.FuelInformation In EnergyLib.GetEnergyLibraryObjectAll(Of AkWarmEnergyLibraryEntities.FuelInformation)()
            fuel = CType(fuelInfo.FuelID, HomeInputs.FuelType)
            Select Case fuel
                Case HomeInputs.FuelType.Electric
                    'We do not store separate multipliers
                    'for Electric and Special_Hydro.
                    'Instead, we write the
                    'electric multiplier for electricity and select
                    'the multipler based on whether the particular
                    'source is special-hydro eligible
                    If Not C.IsSpecialHydroelectric Then
                        mSourceMult(HomeInputs.FuelType.Electric) = CType(fuelInfo.SiteSourceMult, Single)
                    End If
                Case HomeInputs.FuelType.Special_Hydro
                    If C.IsSpecialHydroelectric Then
                        mSourceMult(HomeInputs.FuelType.Electric) = CType(fuelInfo.SiteSourceMult, Single)
                    End If
                Case Else
                    mSourceMult(fuel) = CType(fuelInfo.SiteSourceMult, Single)
            End Select
        Next
    End Sub

#End Region

#Region "BEES Rating Results Messages"


    ''' <summary>
    ''' Create text summarizing BEES test results, based on the rating type specified for
    ''' the home.
    ''' </summary>
    ''' <remarks>Sets mRatingMessages with the BEES rating messages for the rated home.
    ''' </remarks>
    Public Sub DetermineRatingMessages(ByVal hm As HomeInputs)
        Dim message As New System.Text.StringBuilder(200)
        Dim bDoesNotComply As Boolean = False

        ' Only the BEES and From_Plans types are checked; any other type gets an empty message and
        ' FailsBEES False.
        If (hm.RatingType = HomeInputs.RateType.BEES Or hm.RatingType = HomeInputs.RateType.From_Plans) Then
            ' Compares the rounded points from the last Rate, so Rate must run first.
            If RatingPoints < mRatingInfo.BEESpts Then
                message.AppendFormat("Does not receive enough points ({0:0.0} points required).  ", mRatingInfo.BEESpts)
                bDoesNotComply = True
            End If
            'BEES requires less than 7 ACH for air tightness.
            If hm.EnACH >= 7 Then
                message.Append("Home does Not meet Air Tightness Requirements.  ")
                bDoesNotComply = True
            End If
        End If
        ' The headline goes in front of the reasons, while a passing From_Plans home instead gets
        ' the assumed-compliance text appended.
        If hm.RatingType = HomeInputs.RateType.BEES And bDoesNotComply Then message.Insert(0, "DOES NOT COMPLY WITH BUILDING ENERGY EFFICIENCY STANDARD.  ")
        If hm.RatingType = HomeInputs.RateType.From_Plans Then
            If bDoesNotComply Then
                message.Insert(0, "WILL NOT COMPLY WITH BUILDING ENERGY EFFICIENCY STANDARD.  ")
            Else
                message.Append(My.Resources.rt_assumed_comply)
            End If
        End If

        ' Trim removes the trailing spaces left by the appended sentences; the results are stored
        ' on this instance and RatingMessages returns them as a structure copy.
        mRatingMessages.Message = message.ToString.Trim
        mRatingMessages.FailsBEES = bDoesNotComply
    End Sub

#End Region

End Class
