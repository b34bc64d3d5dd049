''' <summary>
''' One improvement's results; -99 in the IDs, BreakEvenCost and RatingStars marks a value not yet
''' set, while costs and savings start at 0 so they print as zero.
''' </summary>
<Serializable()> Public Class ImprovementItemResults
    Inherits SmartObject

    Public ImproveCat As Improvement.ImproveCategory
    ''' <summary>
    ''' Together with ImproveCat, these three IDs are the key RefreshFromUserInputs uses to find the
    ''' matching inputs.
    ''' </summary>
    Public AppliedToID As Short = -99
    Public ImproveID As Short = -99
    Public OptimalID As Short = -99
    Public Description As String = ""
    Public DescriptionFile As String = ""
    Public Location As String = ""
    Public SelectedBoilerplate As List(Of String) = New List(Of String)
    Public Note As String = ""

    'marked as 0 so default values will be on output. Hack for now, since a lot of the
    'program used to just adjust the INPUT costs, but decided that running with a suggestion
    'has to be reflected in the OUTPUT.
    Public InstallCost As Single = 0
    Public ModifiedCost As Boolean = False  '3/22/08 

    Public SavingsAnnual As Single = 0       'annual space htg + clg electricity
    Public MaintCostPV As Single = 0
    Public SavingsPV As Single = 0
    Public BreakEvenCost As Single = -99     'the cost for which BC ratio = 1
    Public BCratio As Single = 0
    Public IsCostEffective As Boolean = False
    Public EnergyCost As Single = 0
    Public RatingPoints As Single = 0
    Public RatingPtIncrease As Single = 0
    ''' <summary>
    ''' What star rating band your rating falls into. Ranges from 1-10. 1 level
    ''' is added for every full 9 points on the point scale, plus 1 at the bottom
    ''' end to deal with the PCR adjustment for being less than the end of band 1. So if your
    ''' point rating is 52.7, you'd fall into band 7. To see how many bands a PCR takes you
    ''' just use RatingStepIncrease.
    ''' </summary>
    ''' <remarks></remarks>
    Public RatingStars As Single = -99

    ''' <summary>
    ''' Just the CO2 component of OWP part of the annual. 
    ''' </summary>
    ''' <remarks></remarks>
    Public CO2 As Single = 0
    Public CO2savings As Single = 0

End Class

''' <summary>
''' Pairs the per-item results with two sets of totals; the constructor creates all three, so none
''' is Nothing on a new instance.
''' </summary>
<Serializable()> Public Class ImprovementResults
    Inherits SmartObject

    Public TotalsCostEffective As ImprovementTotals
    Public TotalsAll As ImprovementTotals
    Public ImprovementList As List(Of ImprovementItemResults)

    Public Sub New()
        TotalsCostEffective = New ImprovementTotals
        TotalsAll = New ImprovementTotals
        ImprovementList = New List(Of ImprovementItemResults)
    End Sub

    ''' <summary>
    ''' Refresh input information in the improvement list so that it doesn't show up stale
    ''' during report output.
    ''' </summary>
    Sub RefreshFromUserInputs(ByVal hm As HomeInputs)

        Dim impInput As ImprovementInputs
        For Each impResult As ImprovementItemResults In ImprovementList
            ' When no inputs match, the result is Nothing and that item's note, location and
            ' boilerplate stay as they were.
            impInput = hm.GetImprovementInputs(impResult.ImproveCat, impResult.AppliedToID, impResult.ImproveID)
            If Not impInput Is Nothing Then
                impResult.Note = impInput.Note
                impResult.Location = impInput.Location
                ' Assigns the inputs' list object itself rather than copying its items, so later
                ' edits to that list also appear in this result.
                impResult.SelectedBoilerplate = impInput.SelectedBoilerplate
            End If
        Next

    End Sub

End Class

''' <summary>
''' Every field starts at -99 to mark totals not yet computed, unlike ImprovementItemResults, whose
''' costs and savings start at 0.
''' </summary>
<Serializable()> Public Class ImprovementTotals
    Inherits SmartObject

    Public InstallCost As Single = -99
    Public SavingsAnnual As Single = -99  'annual space htg + clg electricity
    Public SavingsPV As Single = -99
    Public MaintCostPV As Single = -99
    Public BCratio As Single = -99
    Public EnergyCost As Single = -99
    Public BreakEvenCost As Single = -99
    Public RatingPoints As Single = -99
    Public RatingStars As Single = -99
    Public RatingPtIncrease As Single = -99
    ''' <summary>
    ''' A whole number, unlike RatingStars, which is a Single.
    ''' </summary>
    Public RatingStepIncrease As Integer = -99

    ''' <summary>
    ''' Metric tons
    ''' </summary>
    ''' <remarks></remarks>
    Public CO2 As Single = -99
    ''' <summary>
    ''' Percent reduction in CO2 because of improvement
    ''' </summary>
    ''' <remarks></remarks>
    Public CO2reduction As Single = -99

End Class
