Option Strict On
Imports DataAttributes

''' <summary>
''' Holds a single cost calculation for the whole improvement instead of one per level.
''' </summary>
<Serializable()> Public Class MiscellaneousImprovement
  Inherits EnergyLibraryObject
  Implements IImprovementInfo

#Region "New Properties"
  ''' <summary>
  ''' Stays Nothing until DetermineCosts runs, so Costs returns Nothing before that.
  ''' </summary>
  Private mCosts As ImproveCostCalc

  <CheckDataAttribute()> _
  Public Sub ValidateData(ByVal msgs As MessageList)
    ' Life must fall between 3 and 30 years.
    Utilities.CheckBetween(Me.Life, 3, 30, "Life", msgs, False)
  End Sub


  Public ReadOnly Property Costs() As ImproveCostCalc Implements IImprovementInfo.Costs
    Get
      Return Me.mCosts
    End Get
  End Property

  Public ReadOnly Property Description() As String Implements IImprovementInfo.Description
    Get
      Return CStr(LibUtil.ChgNull(MyBase.Description, ""))
    End Get
  End Property

  Public ReadOnly Property DescriptionFile() As String Implements IImprovementInfo.DescriptionFile
    Get
      Return CStr(LibUtil.ChgNull(Me.DetailedDescription, ""))
    End Get
  End Property

  Public Sub DetermineCosts(ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation)) Implements IImprovementInfo.DetermineCosts
    ' The improvement passes itself as the cost source. The size multiplier is always 1, whatever
    ' SizeMult is passed.
    Me.mCosts = New ImproveCostCalc(Me, CityCostLevel, UseDIY, CostAdj, 1, CType(Me.Life, Short), PVfactors)
  End Sub

#End Region

#Region "Fields"

  Public Property Life As System.Nullable(Of Short)
  Public Property LowCost As System.Nullable(Of Single)
  Public Property HighCost As System.Nullable(Of Single)
  Public Property OriginalLowCost As System.Nullable(Of Single)
  Public Property OriginalHighCost As System.Nullable(Of Single)
  Public Property DIYAdjustment As System.Nullable(Of Single)
  Public Property MaintenanceFraction As System.Nullable(Of Single)
  Public Property Notes As String
  Public Property DetailedDescription As String

#End Region

End Class
