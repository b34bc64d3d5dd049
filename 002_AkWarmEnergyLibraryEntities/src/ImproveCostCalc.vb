Option Explicit On
Option Strict Off

<Serializable()> Public Class ImproveCostCalc
  Private mInstalled, mMaintPV As Single
  Private mModifiedCost As Boolean
  Private mLife As Short

  ''' <summary>
  ''' LibRecord is late-bound, so it must expose LowCost, HighCost, OriginalLowCost,
  ''' OriginalHighCost, DIYAdjustment and MaintenanceFraction, or the call fails at run time.
  ''' </summary>
  Public Sub New(ByVal LibRecord As Object, ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal Life As Short, ByVal PVfactors As List(Of FuelEscalation))
    Dim DIYFactor As Single
    DIYFactor = CType(If(UseDIY, CType(1.0! + LibUtil.ChgNull(LibRecord.DIYAdjustment, 0.0!), Single), 1.0!), Single)
    Dim aFactor As Single
    aFactor = CType(1.0! + CostAdj / 100.0!, Single)
    Dim HotCold As Single = CType((LibRecord.HighCost / LibRecord.LowCost) ^ 0.25!, Single)
    ' City level 1 gives LowCost and level 5 gives HighCost: with 1000 and 1600, HotCold is
    ' 1.6^0.25 ≈ 1.125, so level 3 costs about 1265 before other factors.
    Dim CityFactor As Single = CType(Math.Pow(CType(HotCold, Double), CType(CityCostLevel - 1, Double)), Single)
    mInstalled = LibRecord.LowCost * CType(CityFactor, Single) * aFactor * DIYFactor * CType(SizeMult, Single)
    ' Throws if no FuelEscalation has Year equal to Life.
    Dim PVM As Single = PVfactors.Find(Function(rec As FuelEscalation) rec.Year = Life).PVMaintenance
    ' aFactor is 1 + CostAdj/100, so 10 gives 1.1; dividing by it keeps CostAdj out of
    ' maintenance while city, DIY and size factors stay in.
    mMaintPV = (CType(mInstalled / aFactor, Single) * LibUtil.ChgNull(LibRecord.MaintenanceFraction, 0.0!)) * CType(PVM, Single)
    If LibRecord.LowCost <> LibRecord.OriginalLowCost Or LibRecord.HighCost <> LibRecord.OriginalHighCost Then
      mModifiedCost = True
    Else
      mModifiedCost = False
    End If
    mLife = Life
  End Sub
  ''' <summary>
  ''' Fixed cost with no maintenance; Life is rounded to a Short.
  ''' </summary>
  Public Sub New(ByVal AirReductionCost As Single, ByVal AirReductionLife As Single)
    mInstalled = AirReductionCost
    mMaintPV = 0
    mModifiedCost = False
    mLife = CType(AirReductionLife, Short)
  End Sub
  Public ReadOnly Property Installed() As Single
    Get
      Return mInstalled
    End Get
  End Property
  Public ReadOnly Property MaintPV() As Single
    Get
      Return mMaintPV
    End Get
  End Property
  Public ReadOnly Property ModifiedCost() As Boolean
    Get
      Return mModifiedCost
    End Get
  End Property
  Public ReadOnly Property Life() As Short
    Get
      Return mLife
    End Get
  End Property
End Class
