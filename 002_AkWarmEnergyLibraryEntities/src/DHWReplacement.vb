Imports DataAttributes
''' <summary>
''' Marked serializable, so the cost result in mCosts is part of the serialized state.
''' </summary>
<Serializable()> _
Public Class DHWReplacement
    Inherits EnergyLibraryObject
    Implements IImprovementInfo

    ''' <summary>
    ''' Set only by DetermineCosts, so Costs returns Nothing until that has been called.
    ''' </summary>
    Private mCosts As ImproveCostCalc

#Region "Fields"

    Public Property Active As Boolean
    Public Property EquipTypeId As Nullable(Of Short)
    Public Property [Order] As Nullable(Of Short)
    Public Property Life As Nullable(Of Short)
    Public Property EnergyFactor As Nullable(Of Single)
    Public Property RecoveryEfficiency As Nullable(Of Single)
    Public Property HasTank As Boolean
    Public Property TankInsulationRValue As Nullable(Of Single)
    Public Property HeatPump As Nullable(Of Short)
    Public Property LowCost As Nullable(Of Single)
    Public Property HighCost As Nullable(Of Single)
    Public Property OriginalLowCost As Nullable(Of Single)
    Public Property OriginalHighCost As Nullable(Of Single)
    Public Property DIYAdjustment As Nullable(Of Single)
    Public Property MaintenanceFraction As Nullable(Of Single)
    Public Property Notes As String
    Public Property DetailedDescription As String

#End Region

#Region "Methods"

    <CheckDataAttribute()> _
    Public Sub ValidateData(ByVal msgs As MessageList)
        ' Every range check here passes False as its last argument, unlike City.
        CheckBetween(Life, 3, 30, "Life", msgs, False)
        CheckBetween(EnergyFactor, 0.5, 3, "Energy Factor", msgs, False)
        CheckBetween(RecoveryEfficiency, 70, 300, "Recovery Efficiency", msgs, False)

        ' Only presence is checked for the tank R-value, with no range, unlike DHWEquipment.
        If HasTank Then CheckNull(TankInsulationRValue, "Tank R-Value", msgs)
        CheckNull(EquipTypeId, "Equipment Type", msgs)

        CheckBetween(LowCost, 300, 4000, "Low Cost", msgs, False)
        CheckBetween(HighCost, 400, 7000, "High Cost", msgs, False)
        ' Reports a current cost that differs from its original, e.g. LowCost 1200 with
        ' OriginalLowCost 1000; if either value is null, no message is added.
        If LowCost IsNot Nothing AndAlso OriginalLowCost IsNot Nothing AndAlso LowCost <> OriginalLowCost Then
            msgs.AddMessage("Low Cost", "Original Low Cost not updated.")
        End If
        If HighCost IsNot Nothing AndAlso OriginalHighCost IsNot Nothing AndAlso HighCost <> OriginalHighCost Then
            msgs.AddMessage("High Cost", "Original High Cost not updated.")
        End If
    End Sub

    Public ReadOnly Property Costs As ImproveCostCalc Implements IImprovementInfo.Costs
        Get
            Return mCosts
        End Get
    End Property

    ''' <summary>
    ''' Each call replaces the previous result, handing this record and its own Life to
    ''' ImproveCostCalc together with the caller's cost level, DIY flag, adjustment, size multiplier
    ''' and escalation factors.
    ''' </summary>
    Public Sub DetermineCosts(ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation)) Implements IImprovementInfo.DetermineCosts
        mCosts = New ImproveCostCalc(Me, CityCostLevel, UseDIY, CostAdj, SizeMult, Life, PVfactors)
    End Sub

    Public ReadOnly Property Description As String Implements IImprovementInfo.Description
        Get
            ' The base description goes through LibUtil.ChgNull with an empty-string default.
            Return LibUtil.ChgNull(MyBase.Description, "")
        End Get
    End Property

    Public ReadOnly Property DescriptionFile As String Implements IImprovementInfo.DescriptionFile
        Get
            Return LibUtil.ChgNull(DetailedDescription, "")
        End Get
    End Property

#End Region

End Class
