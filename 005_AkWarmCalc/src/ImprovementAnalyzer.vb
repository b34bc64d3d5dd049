Imports System.Math
Imports System.String
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports EL = AkWarmEnergyLibraryEntities

''' <summary>
''' Usage: set Home, call AnalyzeImprovements, then read Improvements in rank order and
''' SummaryTotals. Progress and failures come back only through the two events.
''' </summary>
Public Class ImprovementAnalyzer

    ' Defines a algorthim for identifying, evaluating and ranking home improvements based on saving-to-investment ratio

    Private mEnergyLibrary As EnergyLibrary = EnergyUtil.EnergyLibrary

    ''' <summary>
    ''' Raised with 0 at the start and 1 to 99 while candidates are evaluated. It is raised with 100
    ''' only when a run finishes without a cancel or an error.
    ''' </summary>
    Public Event CalcProgress(ByVal PercentDone As Integer)
    Public Event CalcError(ByVal message As String)

    ' The base home characteristics
    Private mHome As HomeInputs

    ' attributes for the base energy use (before improvements)
    Private mBaseEnergyCost As Single
    Private mBaseCO2 As Single
    Private mBaseRatingPoints As Single
    Private mBaseRatingStars As Single

    ' indicates if the process is to be canceled
    Private mCancelCalc As Boolean = False

    ' the improvement and options details
    Private mImprovements As List(Of Improvement)

    Public Property Home() As HomeInputs
        Get
            Return mHome
        End Get
        Set(ByVal Value As HomeInputs)
            mHome = Value
        End Set
    End Property

#Region "methods"
    ' cancel a long analysis
    Public Sub CancelCalc()
        ' Only sets a flag. The evaluation loop checks it after each candidate, so the run stops
        ' at the next candidate boundary.
        mCancelCalc = True
    End Sub

    ' the process for identifying, evaluating and ranking improvenmnets
    Public Sub AnalyzeImprovements()
        ' Cleared at the start so a cancel from an earlier run does not stop this one.
        mCancelCalc = False

        RaiseEvent CalcProgress(0)

        Try
            ' create list of improvements
            IdentifyImprovements()

            ' evaluate the investment payback of each improvement
            EvaluateImprovements()

            ' A cancelled run returns without sorting and without the final 100 event, so only the
            ' improvements chosen so far have ranks.
            If mCancelCalc Then Exit Sub
            ' sort list into ranked order
            Improvements.Sort()

        Catch ex As Exception
            ' Exceptions are reported through CalcError rather than rethrown. Improvements keeps
            ' whatever was built before the failure.
            RaiseEvent CalcError("Error analyzing improvements:" & ex.ToString)
            Exit Sub
        End Try

        RaiseEvent CalcProgress(100)
    End Sub
#End Region

#Region "results"
    ' list of the home improvements
    Public ReadOnly Property Improvements() As List(Of Improvement)
        Get
            Return mImprovements
        End Get
    End Property

    ''' <summary>
    ''' Additive fields are summed. CO2, EnergyCost, RatingPoints and RatingStars are overwritten,
    ''' so they end with the last item in list order, which after sorting is the highest rank. With
    ''' OnlyCostEffective those end values still come from that item's own evaluation. An empty
    ''' selection returns the base values and a ratio of 0.
    ''' </summary>
    Public Function SummaryTotals(Optional ByVal OnlyCostEffective As Boolean = False) As ImprovementTotals
        Dim totals As New ImprovementTotals

        Dim useItems As List(Of Improvement)
        If OnlyCostEffective Then
            useItems = Improvements.FindAll(Function(x) x.IsCostEffective)
        Else
            useItems = Improvements
        End If

        With totals
            .BreakEvenCost = 0.0F
            .CO2 = mBaseCO2
            .CO2reduction = 0.0F
            .EnergyCost = mBaseEnergyCost
            .InstallCost = 0.0F
            .MaintCostPV = 0.0F
            .RatingPoints = mBaseRatingPoints
            .RatingPtIncrease = 0.0F
            .RatingStars = mBaseRatingStars
            .RatingStepIncrease = 0
            .SavingsAnnual = 0.0F
            .SavingsPV = 0.0F
            For Each imp As Improvement In useItems
                .BreakEvenCost += imp.BreakEvenCost
                .CO2 = imp.CO2
                .CO2reduction += imp.CO2savings
                .EnergyCost = imp.EnergyCost
                .InstallCost += imp.Costs.Installed
                .MaintCostPV += imp.Costs.MaintPV
                .RatingPoints = imp.RatingPoints
                .RatingPtIncrease += imp.RatingPtIncrease
                .RatingStars = imp.RatingStars
                ' Counts half-star steps from the base, e.g. base 3.0 stars and final 4.5 stars
                ' give 3 steps.
                .RatingStepIncrease = CInt((.RatingStars - mBaseRatingStars) / 0.5F)
                .SavingsAnnual += imp.SavingsAnnual
                .SavingsPV += imp.SavingsPV
            Next
            If .InstallCost <> 0.0F Then
                ' E.g. SavingsPV 9000, MaintPV 600 and install cost 6000 give 1.4. Savings with no
                ' install cost give 999999.
                .BCratio = (.SavingsPV - .MaintCostPV) / .InstallCost
            ElseIf .SavingsPV <> 0.0F Then
                .BCratio = 999999.0F
            Else
                .BCratio = 0.0F
            End If
        End With
        Return totals
    End Function
#End Region

#Region "private support functions"

    Private Sub IdentifyImprovements()
        mImprovements = New List(Of Improvement)

        ' get cost level from city table
        Dim CostLevel As Int16 = CShort(mEnergyLibrary.GetEnergyLibraryObject(Of City)(mHome.ReferenceCity).ImprovementCostLevel)

        ' add shell improvements
        For Each shComp As ShellComponent In mHome.ShellComponents
            If Not Constants.NoneOrMissing(shComp.ShellImprovement.ImproveID) Then
                mImprovements.Add(New Improvement(shComp, CostLevel))
            End If
        Next

        ' DHW improvement
        If Not Constants.NoneOrMissing(mHome.DHWheaters(0).ImprovementNew.ImproveID) Then
            mImprovements.Add(New Improvement(mHome.DHWheaters(0), CostLevel))
        End If

        ' air reduction improvement
        If mHome.AirImprovement.ImproveID <> 0 Then mImprovements.Add(New Improvement(mHome.AirImprovement, mHome.AirReduction, mHome.AirCost))

        ' setpoint change improvement
        If mHome.HtgSetpoint.ImpTherm.ImproveID <> 0 Then mImprovements.Add(New Improvement(mHome.HtgSetpoint, CostLevel))

        ' ventilation device improvement
        If Not Constants.NoneOrMissing(mHome.VentilationSys.VentImprovement.ImproveID) Then
            mImprovements.Add(New Improvement(mHome.VentilationSys.VentImprovement, CostLevel))
        End If

        ' heating unit improvement
        For whichHeater As SpaceHeaterList.HeaterUsage = SpaceHeaterList.HeaterUsage.Primary To CType(1, SpaceHeaterList.HeaterUsage)
            Dim htr As Heater = mHome.SpaceHeaters(whichHeater)
            If htr.ImproveType = Heater.HtrImproveType.New_System Then
                ' new heating system
                If Not Constants.NoneOrMissing(htr.ImprovementNew.ImproveID) Then
                    mImprovements.Add(New Improvement(htr, whichHeater, CostLevel))
                End If
            ElseIf htr.ImproveType = Heater.HtrImproveType.Uprade_Existing Then
                ' upgrading existing type
                For Each dvType As Heater.UpgradeInfo In htr.PossibleHeaterUpradeDevices()
                    Dim dv As HtrUpgradeDevice = htr.UpgradeDeviceFromType(dvType.UpgradeType)
                    If dv.ImprovementInfo.ImproveID <> 0 Then
                        mImprovements.Add(New Improvement(dv, whichHeater, CostLevel))
                    End If
                Next
            End If
        Next

    End Sub

    ' basic idea is to iteratively go through the list of improvements and pick the best one each time, accounting
    ' for the interdependencies between improvements
    Private Sub EvaluateImprovements()
        ' Greedy ranking. Each round recalculates savings for every unchosen candidate against the
        ' home with all earlier choices applied, takes the highest BCratio, applies it for good
        ' and re-rates the home. Every candidate ends up ranked, including ones that are not cost
        ' effective.
        Dim Ecalc As EnergyCalc
        ' current rating points for the home
        Dim BaseRatingPoints As Single
        Dim bestImp As Improvement
        Dim maxBCratio As Single ' benefit-cost ration of best improvement
        Dim GrandImpCnt As Integer ' keep track of last improvement that was implemented
        Dim sumCost As Single ' space heating cost with the best improvement
        Dim ProgCntMax As Integer
        Dim ProgCnt As Integer
        Dim RatingStByProg As Integer

        ' establish the progress bar scale
        ProgCntMax = CInt(((Improvements.Count ^ 2) / 2.0 + Improvements.Count))
        ProgCnt = 0
        GrandImpCnt = 0

        '======================
        ' Step 1: Calculate Basic Cost Data
        '======================

        ' make a copy of the home inputs to work with
        Dim IncludeHome As HomeInputs = CType(mHome.Clone, HomeInputs)

        ' calc energy use for the base home (before improvements)
        Ecalc = New EnergyCalc
        Ecalc.Calculate(IncludeHome, False, False, False, False)

        ' declare energy rating input file name
        Dim BeesRate As New BEESrating
        BeesRate.Rate(IncludeHome, False, False)
        BaseRatingPoints = BeesRate.RatingPoints
        mBaseEnergyCost = Ecalc.TotalCost.Sum
        mBaseCO2 = Ecalc.CO2lbs
        mBaseRatingPoints = BaseRatingPoints
        ' Base values are stored before the empty-list exit, so SummaryTotals can still report the
        ' unimproved home.
        mBaseRatingStars = BeesRate.RatingStars

        ' if there are no improvements, our work is done
        If Improvements.Count = 0 Then Exit Sub

        ' base annual end use costs for space heating component
        Dim BaseSpaceHtCost As Single = Ecalc.CostForEndUse(EnergyCalc.EndUses.Space_Heating)

        'reset improvement levels to neutral values (e.g., 0 for insul thicknesses) - 
        ' the "best"levels depend on other improvements
        OptimizeLevels(Ecalc)

        '======================
        ' Repeat this step until all significant improvements are implemented
        '======================
        bestImp = Nothing
        ' Each pass implements exactly one improvement, so the loop runs once per candidate.
        ' Single.MinValue ensures a pick even when every ratio is negative, and ties keep the
        ' earlier candidate because the test is strictly greater.
        While Improvements.FindAll(Function(it) Not it.Implemented).Count > 0

            ' Step 2: Identify Most Cost-Effective Improvements
            maxBCratio = Single.MinValue
            For Each imp As Improvement In Improvements.FindAll(Function(it) Not it.Implemented)
                imp.CalcSavings(Ecalc)
                If imp.BCratio > maxBCratio Then
                    maxBCratio = imp.BCratio
                    bestImp = imp
                End If
                ' update progress bar
                ProgCnt += 1
                RatingStByProg = CInt((ProgCnt * 100) / ProgCntMax)
                If RatingStByProg = 0 Then RatingStByProg = 1
                If RatingStByProg > 99 Then RatingStByProg = 99
                RaiseEvent CalcProgress(RatingStByProg)
                ' A cancel exits mid-round, before this round's best candidate is implemented.
                If mCancelCalc Then Exit Sub
            Next ' imp

            '======================
            ' Step 3: Add Best Improvement To Package Options
            '======================
            bestImp.Implemented = True
            GrandImpCnt += 1
            bestImp.Rank = GrandImpCnt

            ' update the star rating for the basic home with the best improvement 
            sumCost = bestImp.SpaceHtCost
            ' Unlike CalcSavings, no call with True follows, so the improvement stays in
            ' IncludeHome for every later round.
            IncludeHome.ApplyImprovement(bestImp, False)
            BeesRate.Rate(IncludeHome, True, True) 'recalculate star rating with improvement
            bestImp.RatingPoints = BeesRate.RatingPoints
            bestImp.RatingPtIncrease = bestImp.RatingPoints - BaseRatingPoints
            bestImp.RatingStars = BeesRate.RatingStars
            ' From here BaseRatingPoints holds the improved home's points, so the next pick's
            ' RatingPtIncrease is its own gain only.
            BaseRatingPoints = BeesRate.RatingPoints

            ' calculate energy use with the improvement
            Ecalc.Calculate(IncludeHome, False, False, True, False)

            ' verify if the end use costs have changed more than 20%
            If BaseSpaceHtCost > 0 AndAlso Abs(BaseSpaceHtCost - sumCost) / BaseSpaceHtCost > 0.2F Then
                ' save new heating cost to compare when we find the next best option
                BaseSpaceHtCost = sumCost

                ' update the recommendations if inter-action is beyond our tolerance levels
                OptimizeLevels(Ecalc)
            End If


        End While

    End Sub

    ' go through different levels of improvements and find the best one to base future calculations upon
    ' (e.g., for any rigid insulation, use the best thickness for all subsequent calculations)
    Private Sub OptimizeLevels(ByVal baseECalc As EnergyCalc)
        ' For each unchosen shell or heater-replacement item, tries every level against the given
        ' base and keeps the one with the largest net value. Other categories are left untouched.
        Dim cmpValue As Single
        Dim bestVal As Single
        Dim shImpLevel As AkWarmEnergyLibraryEntities.ShellImprovementLevel
        Dim shImp As AkWarmEnergyLibraryEntities.ShellImprovement
        Dim htImpLevel As AkWarmEnergyLibraryEntities.HeaterReplacementLevel
        Dim htImp As AkWarmEnergyLibraryEntities.HeaterReplacement

        ' loop through improvements and find best level
        For Each imp As Improvement In Improvements.FindAll(Function(it) Not it.Implemented)
            Select Case imp.ImproveCat
                Case Improvement.ImproveCategory.Shell
                    Dim bestLevel As AkWarmEnergyLibraryEntities.ShellImprovementLevel = Nothing
                    bestVal = Single.MinValue
                    shImp = DirectCast(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.ShellImprovement)
                    For Each shImpLevel In shImp.Levels
                        shImp.SelectedLevel = shImpLevel
                        imp.CalcSavings(baseECalc)
                        ' method #1 - based on PV of savings - installed cost - maint cost
                        cmpValue = imp.SavingsPV - imp.EnergyLibObject.Costs.Installed - imp.EnergyLibObject.Costs.MaintPV
                        ' Example: level A with PV 3000, install 1200 and maint 100 scores 1700,
                        ' while level B with 4000, 2500 and 100 scores 1400, so A is kept even
                        ' though B saves more. Because of >=, a tie goes to the later level.
                        If cmpValue >= bestVal Then
                            bestVal = cmpValue
                            bestLevel = shImpLevel
                        End If
                    Next shImpLevel
                    ' After this the stored savings belong to the last level tried, not the one
                    ' selected. The selection loop recalculates them with CalcSavings before
                    ' comparing any ratio.
                    shImp.SelectedLevel = bestLevel
                Case Improvement.ImproveCategory.Space_Heating_Replacement
                    Dim bestLevel As AkWarmEnergyLibraryEntities.HeaterReplacementLevel = Nothing
                    bestVal = Single.MinValue
                    htImp = DirectCast(imp.EnergyLibObject, AkWarmEnergyLibraryEntities.HeaterReplacement)
                    For Each htImpLevel In htImp.Levels
                        htImp.SelectedLevel = htImpLevel
                        imp.CalcSavings(baseECalc)
                        ' method #1 - based on PV of savings - installed cost - maint cost
                        cmpValue = imp.SavingsPV - imp.EnergyLibObject.Costs.Installed - imp.EnergyLibObject.Costs.MaintPV
                        If cmpValue >= bestVal Then
                            bestVal = cmpValue
                            bestLevel = htImpLevel
                        End If
                    Next htImpLevel
                    ' The same net-value rule as the shell case, applied to heater replacement
                    ' levels.
                    htImp.SelectedLevel = bestLevel
            End Select

        Next

    End Sub
#End Region


End Class
