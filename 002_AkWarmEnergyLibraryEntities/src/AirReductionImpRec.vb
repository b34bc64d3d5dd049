''' <summary>
''' Air-sealing improvement built straight from a given cost and leakage reduction rather than from
''' stored library fields.
''' </summary>
Public Class AirReductionImpRec
    Implements IImprovementInfo

    ''' <summary>
    ''' Fixed life passed to ImproveCostCalc for every air-tightening record.
    ''' </summary>
    Public Const LIFE_AIR_TIGHT As Short = 10

    Private mAirReductionCFM As Single
    Private mCosts As ImproveCostCalc

    Public Sub New(ByVal AirReductionCost As Single, ByVal CFMreduced As Single)
        mAirReductionCFM = CFMreduced
        ' Costs are computed once here, so the object's Costs never change after construction.
        mCosts = New ImproveCostCalc(AirReductionCost, LIFE_AIR_TIGHT)
    End Sub

    Public ReadOnly Property AirReductionCFM() As String
        Get
            Return mAirReductionCFM
        End Get
    End Property

    Public ReadOnly Property Costs() As ImproveCostCalc Implements IImprovementInfo.Costs
        Get
            Return mCosts
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IImprovementInfo.Description
        Get
            ' The {0:0} format rounds to a whole number, e.g. 412.6 CFM is shown as 413.
            Return String.Format("Caulk and Seal so that Home Air Leakage is Reduced by {0:0} CFM at 50 Pascals.", mAirReductionCFM)
        End Get
    End Property

    Public Const DESC_FILE As String = "Air Tightening.doc"
    Public ReadOnly Property DescriptionFile() As String Implements IImprovementInfo.DescriptionFile
        Get
            Return DESC_FILE
        End Get
    End Property

    ''' <summary>
    ''' Empty body: the arguments are ignored and the costs built in the constructor stay in place.
    ''' </summary>
    Public Sub DetermineCosts(ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation)) Implements IImprovementInfo.DetermineCosts
    End Sub
End Class
