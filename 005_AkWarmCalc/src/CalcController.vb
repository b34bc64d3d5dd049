Option Strict On
Option Explicit On

''' <summary>
''' Ties one Project to one energy, rating and improvement calculator, and relays the improvement
''' analyzer's events to whoever listens to this controller.
''' </summary>
Public Class CalcController


#Region "Local Variable Delarations"

    Private _Proj As Project

#End Region

#Region "Constructors"

    Sub New(ByVal proj As Project)
        _Proj = proj

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Proj() As Project
        Get
            Return _Proj
        End Get
    End Property

#End Region

#Region "Calculate"

    ''' <summary>
    ''' Calculates the energy use and the BEES rating of the project's home, puts the results in
    ''' Proj.Hm.EnrgResults and RateResults, and starts the improvement analysis on a background
    ''' thread. Its progress comes through ImprovementCalcProgress, and at 100 its results are in
    ''' Proj.Hm.ImpResults.
    ''' </summary>
    Public Sub Calculate()
        Dim hm As HomeInputs = _Proj.Hm.HmInputs
        Dim costs As New SingleDictionary(Of EnergyCalc.EndUses)

        mEnergyCalculator.Calculate(hm)
        mRatingCalculator.Rate(hm)

        With _Proj.Hm.EnrgResults
            .CalcVersionInfo.SetToCurrent()
            .CO2 = mEnergyCalculator.CO2lbs
            .EnergyCost = mEnergyCalculator.TotalCost.Sum
            .CostByComponent = mEnergyCalculator.CostByComponent
            For Each endUse As EnergyCalc.EndUses In costs.KeyArray
                costs(endUse) = mEnergyCalculator.CostForEndUse(endUse)
            Next
            .CostByEndUse.LoadFromDictionary(costs)
            .SpaceFuel.LoadFromDictionary(mEnergyCalculator.SpaceFuel)
            .DHWFuel.LoadFromDictionary(mEnergyCalculator.DHWFuel)
            .AppFuel.LoadFromDictionary(mEnergyCalculator.AppFuel)
            .CoolingFuel.LoadFromDictionary(mEnergyCalculator.CoolingFuel)
            .GarageSize = CShort(hm.ShellComponents.GarageSize)
            .AvgR = hm.ShellComponents.RvalueSummary
            .WinWallRatio = hm.ShellComponents.WinWallRatio
            .SouthWinArea = hm.ShellComponents.SouthWindowArea
            .NaturalACH = mEnergyCalculator.NaturalACH
            .HtgSysEffic = hm.SpaceHeaters(0).Output.EfficiencyTotal
            ' A certified energy factor wins over the library default, as in the DHW calculation.
            .DHWenergyFactor = If(hm.DHWheaters(0).EnergyFactor > 0, hm.DHWheaters(0).EnergyFactor, hm.DHWheaters(0).Output.EFDefault)
            .VentMsgGiven = mEnergyCalculator.EnergyMessages.VengMsgGiven
            .EnergyMessages = mEnergyCalculator.EnergyMessages.Message
        End With

        With _Proj.Hm.RateResults
            .RatingPoints = mRatingCalculator.RatingPoints
            .RatingStars = mRatingCalculator.RatingStars
            .FailsBEES = mRatingCalculator.RatingMessages.FailsBEES
            .RatingMessages = mRatingCalculator.RatingMessages.Message
        End With

        ' The analysis works on its own copy of the inputs and reports back only through its
        ' events, so it can run while the results are shown.
        mImprovementCalculator.Home = hm
        Dim worker As New Threading.Thread(AddressOf mImprovementCalculator.AnalyzeImprovements)
        worker.IsBackground = True
        worker.Start()
    End Sub

#End Region

#Region "Energy Calc"

    Private mEnergyCalculator As New EnergyCalc

    Public ReadOnly Property EnergyCalculator() As EnergyCalc
        Get
            Return mEnergyCalculator
        End Get
    End Property


#End Region

#Region "Rating Calc"

    ''' <summary>
    ''' Constructing BEESrating loads rating data from the energy library, so creating a controller
    ''' already reads the library.
    ''' </summary>
    Private mRatingCalculator As New BEESrating

    Public ReadOnly Property RatingCalculator() As BEESrating
        Get
            Return mRatingCalculator
        End Get
    End Property

#End Region

#Region "Improvement Calc"

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to CalcError and CalcProgress of this
    ''' instance without explicit AddHandler calls.
    ''' </summary>
    Private WithEvents mImprovementCalculator As New ImprovementAnalyzer

    Public ReadOnly Property ImprovementCalculator() As ImprovementAnalyzer
        Get
            Return mImprovementCalculator
        End Get
    End Property

    Public Event ImprovementCalcProgress(ByVal PercentDone As Integer)
    Public Event ImprovementCalcError(ByVal message As String)

    ''' <summary>
    ''' Cancellation is delegated to the analyzer; results are copied into the project only if it
    ''' later reports 100.
    ''' </summary>
    Public Sub CancelImprovementCalc()
        Me.ImprovementCalculator.CancelCalc()
    End Sub

    Private Sub HandleImprovementCalcError(ByVal message As String) Handles mImprovementCalculator.CalcError
        'just pass it on to the UI
        RaiseEvent ImprovementCalcError(message)
    End Sub

    ''' <summary>
    ''' Results are copied only when progress reaches 100; each completion replaces ImprovementList
    ''' with a new list, so results from an earlier run are discarded rather than merged.
    ''' </summary>
    Private Sub HandleImprovementCalcProgress(ByVal PercentDone As Integer) Handles mImprovementCalculator.CalcProgress
        Dim item As ImprovementItemResults
        If PercentDone = 100 Then
            'done - set results 
            With _Proj.Hm.ImpResults
                ' Called twice: False fills TotalsAll and True fills TotalsCostEffective.
                .TotalsAll = Me.ImprovementCalculator.SummaryTotals(False)
                .TotalsCostEffective = Me.ImprovementCalculator.SummaryTotals(True)
                .ImprovementList = New List(Of ImprovementItemResults)
                ' Each improvement is flattened into a results item, pulling location, boilerplate
                ' and note from its Inputs and cost figures from its Costs.
                For Each i As Improvement In mImprovementCalculator.Improvements
                    item = New ImprovementItemResults
                    With item

                        .ImproveCat = i.ImproveCat
                        .AppliedToID = i.AppliedToID
                        .ImproveID = i.ImproveID
                        .OptimalID = i.OptimalID
                        .Description = i.Description
                        .DescriptionFile = i.DescriptionFile
                        .Location = i.Inputs.Location
                        .SelectedBoilerplate = i.Inputs.SelectedBoilerplate
                        .Note = i.Inputs.Note

                        .InstallCost = i.Costs.Installed
                        .ModifiedCost = i.Costs.ModifiedCost
                        .SavingsAnnual = i.SavingsAnnual
                        .MaintCostPV = i.Costs.MaintPV

                        .SavingsPV = i.SavingsPV
                        .BreakEvenCost = i.BreakEvenCost
                        .BCratio = i.BCratio
                        .IsCostEffective = i.IsCostEffective
                        .EnergyCost = i.EnergyCost

                        .RatingPoints = i.RatingPoints
                        .RatingPtIncrease = i.RatingPtIncrease
                        .RatingStars = i.RatingStars
                        .CO2 = i.CO2
                        .CO2savings = i.CO2savings
                    End With
                    .ImprovementList.Add(item)
                Next
            End With
        End If
        ' Raised for every step, and at 100 only after the project results have been filled, so a
        ' listener reacting to 100 can read them.
        RaiseEvent ImprovementCalcProgress(PercentDone)
    End Sub

#End Region

End Class
