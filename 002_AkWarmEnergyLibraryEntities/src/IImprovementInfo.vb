''' <summary>
''' What an improvement record offers the improvement analysis: its costs once DetermineCosts has
''' run, the text that describes it and the boilerplate document that explains it.
''' </summary>
Public Interface IImprovementInfo
    ReadOnly Property Costs() As ImproveCostCalc
    ReadOnly Property Description() As String
    ReadOnly Property DescriptionFile() As String
    Sub DetermineCosts(ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation))
End Interface
