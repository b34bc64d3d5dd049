Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities

' Describes a single home improvement 
Public Class Improvement
    Implements IComparable

    ' Type of improvement
    Public Enum ImproveCategory
        ''' <summary>
        ''' Only Shell and Space_Heating_Replacement have several selectable levels. OptimalID and
        ''' the analyzer's level search handle just these two categories. Every other category uses
        ''' a single fixed record.
        ''' </summary>
        Shell = 1
        DHW_Replacement = 2
        Air_Tightening = 3
        Setback_Thermostat = 4
        Space_Heating_Upgrade = 5
        Space_Heating_Replacement = 6
        Ventilation = 7
    End Enum
    ' copy public constants
    Public Const BC_DEC_PLACES As Integer = 2


    ''' <summary>
    ''' Every constructor reads its library records from this shared EnergyUtil library, and
    ''' FinalRatingText reads the rating table from it too.
    ''' </summary>
    Private mEnergyLibrary As EnergyLibrary = EnergyUtil.EnergyLibrary
    ''' <summary>
    ''' Holds the home's energy use with this improvement added. Each CalcSavings call recalculates
    ''' it, so EnergyCost, SpaceHtCost and CO2 always describe the most recent evaluation.
    ''' </summary>
    Private mEcalc As New EnergyCalc
    Private mRateCalc As New BEESrating

    ' row from the EL table represnting the improvement
    Private mElibObject As IImprovementInfo

    ' info about the home improvement as inputed by the user
    Private mInputs As ImprovementInputs
    ' type of improvement
    Private mImproveCat As ImproveCategory
    ' the table from which the improvement came
    Private mBoilerplateCategory As String

    ' energy lib ID for what the improvement applies to (i.e. the shell component ID)
    Private mAppliedToID As Int16 = -99
    ' energy lib ID for this improvement
    Private mImproveID As Int16 = -99
    ' energy lib ID for the optimal level of this improvement (only if the improvement has specific
    ' optimal levels defined such as shell levels, insulation thicknesses, etc..)
    Private mOptimalID As Int16 = -99

    ' state variables for improvement selection and ranking
    Private mImplemented As Boolean = False
    ''' <summary>
    ''' Stays 0 until the analyzer selects the improvement. It then holds the selection order, with
    ''' 1 for the first one chosen, and CompareTo sorts by it.
    ''' </summary>
    Private mRank As Integer

    ' energy savings variables 
    Private mBCratio As Single
    ''' <summary>
    ''' The rating fields are not computed in this class. The analyzer sets them after rating the
    ''' home with this improvement and all earlier-ranked ones applied.
    ''' </summary>
    Private mRatingPoints As Single
    Private mRatingStars As Single
    Private mRatingPtIncrease As Single
    Private mSavingsAnnual As Single
    Private mSavingsPV As Single
    Private mEnergyCost As Single
    Private mBreakEvenCost As Single
    Private mSpaceHtCost As Single
    Private mCO2 As Single
    Private mCO2savings As Single


    'constructor for shell improvement
    Public Sub New(ByVal shComp As ShellComponent, ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.Shell
        mAppliedToID = shComp.ID
        mImproveID = shComp.ShellImprovement.ImproveID
        ' Keeps the component's own inputs object rather than a copy, so the default location
        ' written below is stored on the component's inputs.
        mInputs = shComp.ShellImprovement
        mBoilerplateCategory = shComp.BoilerplateCategory

        Dim NetArea As Single
        ' An empty location becomes the shell type name and the component name joined by ": ", so
        ' LocAndDesc always has a location for shell items.
        If Inputs.Location.Length = 0 Then
            Dim ShType As AkWarmEnergyLibraryEntities.ShellType = mEnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.ShellType)(shComp.CompTypeID)
            Inputs.Location = ShType.Name & ": " & shComp.IDname
        End If

        ' clone EL object since we will be adjusting costs based on user inputs
        Dim shImp As AkWarmEnergyLibraryEntities.ShellImprovement = _
            mEnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.ShellImprovement)(ImproveID).Clone
        mElibObject = shImp
        ' The levels list is filled here because OptimizeLevels later walks shImp.Levels and sets
        ' SelectedLevel from it.
        shImp.FillLevels(mEnergyLibrary.GetEnergyLibraryObjectAll(Of AkWarmEnergyLibraryEntities.ShellImprovementLevel)())
        ' For the two end-wall locations a 400 sq ft net area is costed as 200, while any other
        ' location is costed on the full 400.
        If shImp.PerimInsulLocation = AkWarmEnergyLibraryEntities.ShellImprovement.PerimInsulLoc.FT2_Longer_End Or _
            shImp.PerimInsulLocation = AkWarmEnergyLibraryEntities.ShellImprovement.PerimInsulLoc.FT2_Shorter_End Then
            ' changing the end walls of foundations only impacts half the area
            NetArea = shComp.NetArea * 0.5F
        Else
            NetArea = shComp.NetArea
        End If
        shImp.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, NetArea, _
                      mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub


    'constructor for space heating replacement
    Public Sub New(ByVal htr As Heater, ByVal WhichHeater As SpaceHeaterList.HeaterUsage, _
                        ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.Space_Heating_Replacement
        ' Stores the heater usage value as the applied-to ID, so the improvement records whether
        ' it targets the primary or the secondary heater.
        mAppliedToID = CShort(WhichHeater)
        mImproveID = htr.ImprovementNew.ImproveID
        mInputs = htr.ImprovementNew
        mBoilerplateCategory = "htgreplace"

        If Inputs.Location.Length = 0 Then
            If WhichHeater = SpaceHeaterList.HeaterUsage.Primary Then
                Inputs.Location = "Primary Heating System"
            Else
                Inputs.Location = "Secondary Heating System"
            End If
        End If

        ' clone EL object since we will be adjusting costs based on user inputs
        Dim htRep As HeaterReplacement = mEnergyLibrary.GetEnergyLibraryObject(Of HeaterReplacement) _
                                                            (ImproveID).Clone
        mElibObject = htRep
        htRep.FillLevels(mEnergyLibrary.GetEnergyLibraryObjectAll(Of HeaterReplacementLevel)())
        ' The quantity passed to DetermineCosts is 1 here, where the shell constructor passes net
        ' area.
        htRep.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, 1, _
                    mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub

    'constructor for DHW replacement
    Public Sub New(ByVal DHWhtr As DHWheater, ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.DHW_Replacement
        ' The applied-to ID is fixed at 0, and the analyzer builds this only from DHWheaters(0).
        mAppliedToID = 0
        mImproveID = DHWhtr.ImprovementNew.ImproveID
        mInputs = DHWhtr.ImprovementNew
        mBoilerplateCategory = "dhw"

        ' clone EL object since we will be adjusting costs based on user inputs
        mElibObject = CType(mEnergyLibrary.GetEnergyLibraryObject(Of DHWReplacement)(ImproveID).Clone, IImprovementInfo)
        mElibObject.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, 1, _
                    mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub

    ' constructor for heater upgrade
    Public Sub New(ByVal htrUpgrade As HtrUpgradeDevice, ByVal WhichHeater As SpaceHeaterList.HeaterUsage, _
                ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.Space_Heating_Upgrade
        mAppliedToID = CShort(WhichHeater)
        ' The upgrade type value doubles as the ID. The library record is found at 500 plus that
        ' value, e.g. type 3 reads miscellaneous record 503.
        mImproveID = CShort(htrUpgrade.UpgradeType)
        mInputs = htrUpgrade.ImprovementInfo
        mBoilerplateCategory = "htgupgrade"

        If Inputs.Location.Length = 0 Then
            If WhichHeater = SpaceHeaterList.HeaterUsage.Primary Then
                Inputs.Location = "Primary Heating System"
            Else
                Inputs.Location = "Secondary Heating System"
            End If
        End If

        ' clone EL object since we will be adjusting costs based on user inputs
        mElibObject = CType(mEnergyLibrary.GetEnergyLibraryObject(Of MiscellaneousImprovement)(500 + ImproveID).Clone, IImprovementInfo)
        mElibObject.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, 1, _
                    mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub


    ' constructor for heating setpoint improvement
    Public Sub New(ByVal htgSetpoint As Setpoint, ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.Setback_Thermostat
        ' A setback has no library ID of its own, so -99 marks both IDs as not applicable. Its
        ' cost record is always miscellaneous record 4.
        mAppliedToID = -99
        mImproveID = -99
        mInputs = htgSetpoint.ImpTherm
        mBoilerplateCategory = "setback"

        'clone EL object
        mElibObject = CType(mEnergyLibrary.GetEnergyLibraryObject(Of MiscellaneousImprovement)(4).Clone, IImprovementInfo)
        mElibObject.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, 1, _
                    mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub

    ' constructor for air reduction improvement
    Public Sub New(ByVal AirImp As ImprovementInputs, _
                   ByVal cfmReduction As Single, ByVal airCost As Single)
        ' Air tightening skips the energy library: cost and CFM reduction come from the caller,
        ' and no city cost level, DIY or cost adjustment is applied.
        mImproveCat = ImproveCategory.Air_Tightening
        mAppliedToID = -99
        mImproveID = -99
        mInputs = AirImp
        mBoilerplateCategory = "air"

        mElibObject = New AirReductionImpRec(airCost, cfmReduction)
    End Sub

    ' constructor for ventilation system improvement
    Public Sub New(ByVal VentImp As ImprovementInputs, ByVal CityCostLevel As Int16)
        mImproveCat = ImproveCategory.Ventilation
        mAppliedToID = -99
        ' The ventilation record is looked up at 700 plus the user's choice, e.g. ImproveID 2
        ' reads miscellaneous record 702.
        mImproveID = VentImp.ImproveID
        mInputs = VentImp
        mBoilerplateCategory = "vent"

        'clone EL object
        mElibObject = CType(mEnergyLibrary.GetEnergyLibraryObject(Of MiscellaneousImprovement)(700 + ImproveID).Clone, IImprovementInfo)
        mElibObject.DetermineCosts(CityCostLevel, Inputs.DIYcost, Inputs.CostAdj, 1, _
                     mEnergyLibrary.GetEnergyLibraryObjectAll(Of FuelEscalation)())
    End Sub

    ' calculate the energy savings for this improvement, given existing conditions
    Public Sub CalcSavings(ByVal baseEcalc As EnergyCalc)

        ' recalculate with the improvement
        baseEcalc.Home.ApplyImprovement(Me, False)
        ' The two ApplyImprovement calls, with False before and True after, bracket this
        ' calculation. baseEcalc itself is not recalculated, so savings are measured against the
        ' totals it last computed, which the analyzer refreshes after each chosen improvement.
        mEcalc.Calculate(baseEcalc.Home, False, False, True, False)
        baseEcalc.Home.ApplyImprovement(Me, True)

        ' annual savings in money 
        mEnergyCost = mEcalc.TotalCost.Sum
        ' Annual savings go negative when the improvement raises total cost, and CO2savings
        ' follows the same sign rule.
        mSavingsAnnual = baseEcalc.TotalCost.Sum - mEnergyCost
        mSpaceHtCost = mEcalc.CostForEndUse(EnergyCalc.EndUses.Space_Heating)
        mCO2 = mEcalc.CO2lbs
        mCO2savings = baseEcalc.CO2lbs - mCO2

        ' savings in present value
        Dim imprLife As Integer = mElibObject.Costs.Life
        ' Both present values use the improvement's own life, e.g. a 30-year life compares 30
        ' years of base costs with 30 years of improved costs.
        mSavingsPV = CSng(baseEcalc.EnergyCostPV(imprLife) - mEcalc.EnergyCostPV(imprLife))

        ' net savings (equivalent to savings in the home's overall energy costs) in present value
        mBreakEvenCost = mSavingsPV - mElibObject.Costs.MaintPV

        ' savings-to-investment ratio
        Dim instCost As Single = mElibObject.Costs.Installed
        ' Example: SavingsPV 5000, MaintPV 500 and installed cost 3000 give (5000-500)/3000 = 1.5.
        ' The ratio equals BreakEvenCost divided by installed cost. With zero or negative
        ' installed cost it is set to 999999, so the analyzer, which picks the highest ratio,
        ' takes that item first.
        If instCost > 0 Then
            mBCratio = (mSavingsPV - mElibObject.Costs.MaintPV) / instCost
        Else
            mBCratio = 999999.0F
        End If
    End Sub


    ' energy library record for the improvement
    Public ReadOnly Property EnergyLibObject() As AkWarmEnergyLibraryEntities.IImprovementInfo
        Get
            Return mElibObject
        End Get
    End Property

    ' information about the home improvement as inputed by the user
    Public ReadOnly Property Inputs() As ImprovementInputs
        Get
            ' Returns the same inputs object the home holds, so changes made through it reach the
            ' home's data.
            Return (mInputs)
        End Get
    End Property

    ' type of home improvement
    Public ReadOnly Property ImproveCat() As ImproveCategory
        Get
            Return mImproveCat
        End Get
    End Property

    ' the table from which the improvement came
    Public ReadOnly Property BoilerplateCategory() As String
        Get
            Return mBoilerplateCategory
        End Get
    End Property

    ' energy lib ID for what the improvement applies to (i.e. the shell component ID)
    Public ReadOnly Property AppliedToID() As Int16
        Get
            Return mAppliedToID
        End Get
    End Property

    ' energy lib ID for this improvement
    Public ReadOnly Property ImproveID() As Int16
        Get
            Return mImproveID
        End Get
    End Property

    ' the level of the improvement
    Public ReadOnly Property OptimalID() As Int16
        Get
            Select Case ImproveCat
                Case ImproveCategory.Shell
                    ' Reads the currently selected level, so the value changes whenever
                    ' OptimizeLevels picks a new one.
                    Return CShort(CType(mElibObject, AkWarmEnergyLibraryEntities.ShellImprovement).SelectedLevel.ID)
                Case ImproveCategory.Space_Heating_Replacement
                    Return CShort(CType(mElibObject, HeaterReplacement).SelectedLevel.ID)
                Case Else
                    Return (-99)
            End Select
        End Get
    End Property

    ' costs associated with implementing the improvement
    Public ReadOnly Property Costs() As AkWarmEnergyLibraryEntities.ImproveCostCalc
        Get
            ' Costs are set by DetermineCosts in the constructor, or for air tightening by the
            ' cost the caller passed in.
            Return mElibObject.Costs
        End Get
    End Property

    ' installed cost of the improvement
    Public ReadOnly Property InstalledCost() As Single
        Get
            Return Costs.Installed
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return mElibObject.Description
        End Get
    End Property

    ' combine location and improvement name for display and reporting purposes
    Public ReadOnly Property LocAndDesc() As String
        Get
            ' E.g. location "Attic" and description "R-38" give "Attic: R-38", while an empty
            ' location yields the description alone.
            Dim LocText As String = CStr(IIf(Inputs.Location.Length > 0, Inputs.Location & ": ", ""))
            Return LocText & Description
        End Get
    End Property

    ' the description-only file 
    Public ReadOnly Property DescriptionFile() As String
        Get
            Return mElibObject.DescriptionFile
        End Get
    End Property

    ' Indicates if the improvement has been selected (for improvement analysis)
    Public Property Implemented() As Boolean
        Get
            ' Set by the analyzer when it picks the improvement. Later selection rounds and
            ' OptimizeLevels skip implemented items.
            Return mImplemented
        End Get
        Set(ByVal Value As Boolean)
            mImplemented = Value
        End Set
    End Property

    ' relative rank of the improvement (1=highest rated)
    Public Property Rank() As Integer
        Get
            Return mRank
        End Get
        Set(ByVal Value As Integer)
            mRank = Value
        End Set
    End Property

    ' benefit-cost ratio  
    Public ReadOnly Property BCratio() As Single
        Get
            ' Zero until CalcSavings first runs.
            Return mBCratio
        End Get
    End Property

    ' star-rating points associated with the improvement 
    Public Property RatingPoints() As Single
        Get
            Return mRatingPoints
        End Get
        Set(ByVal Value As Single)
            ' The analyzer sets this to the home's total rating points with this improvement and
            ' all earlier-ranked ones, not to the gain from this one alone.
            mRatingPoints = Value
        End Set
    End Property

    ' star-rating  associated with the improvement 
    Public Property RatingStars() As Single
        Get
            Return mRatingStars
        End Get
        Set(ByVal Value As Single)
            mRatingStars = Value
        End Set
    End Property

    ' improvement star-rating as helpful text
    Public ReadOnly Property FinalRatingText() As String
        Get
            Dim rateInfo As AkWarmEnergyLibraryEntities.RatingInfo = _
                mEnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.RatingInfo)(1)
            ' Rating table record 1 turns points into short star text. The result is that text, a
            ' comma, and the points with one decimal.
            Dim decText As String = rateInfo.RatingStarsDescShort(RatingPoints)

            Return String.Format("{0}, {1:0.0} pts", decText, RatingPoints)
        End Get
    End Property

    ''' <summary>
    ''' Points gained by this improvement alone: its RatingPoints minus the points the home had just
    ''' before it was chosen.
    ''' </summary>
    Public Property RatingPtIncrease() As Single
        Get
            Return mRatingPtIncrease
        End Get
        Set(ByVal Value As Single)
            mRatingPtIncrease = Value
        End Set
    End Property

    ' annual savings in money (when renovation is first made)
    Public ReadOnly Property SavingsAnnual() As Single
        Get
            Return mSavingsAnnual
        End Get
    End Property

    ' the savings in money over the life of the improvement
    Public ReadOnly Property SavingsPV() As Single
        Get
            ' Maintenance present value is not subtracted here; BreakEvenCost and BCratio subtract
            ' it.
            Return mSavingsPV
        End Get
    End Property

    Public ReadOnly Property EnergyCost() As Single
        Get
            ' Total annual energy cost of the home with this improvement on top of the base it was
            ' evaluated against. SummaryTotals takes this value from the last item as the package
            ' total.
            Return mEnergyCost
        End Get
    End Property

    ' net savings (equivalent to savings in the home's overall energy costs) in present value
    Public ReadOnly Property BreakEvenCost() As Single
        Get
            ' The largest installed cost at which BCratio would still reach 1.
            Return mBreakEvenCost
        End Get
    End Property

    Public ReadOnly Property SpaceHtCost() As Single
        Get
            ' The analyzer compares this to its base heating cost to decide whether to re-optimize
            ' levels.
            Return mSpaceHtCost
        End Get
    End Property

    ' pounds of CO2 emissions with the improvement
    Public ReadOnly Property CO2() As Single
        Get
            Return mCO2
        End Get
    End Property

    Public ReadOnly Property CO2savings() As Single
        Get
            Return mCO2savings
        End Get
    End Property

    ' indicates if the improvement is cost effective 
    Public ReadOnly Property IsCostEffective() As Boolean
        Get
            ' Rounding to two places first means 0.996 becomes 1.00 and counts as cost effective,
            ' while 0.994 becomes 0.99 and does not.
            If Math.Round(BCratio, 2) >= 1.0# Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsCostEffectiveText() As String
        Get
            Return CStr(IIf(IsCostEffective, "Yes", "No"))
        End Get
    End Property

    ' interface function for sorting
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim compImp As Improvement = CType(obj, Improvement)
        ' Sorts ascending by Rank, so the first-chosen improvement (rank 1) comes first.
        Return Rank.CompareTo(compImp.Rank)
    End Function
End Class
