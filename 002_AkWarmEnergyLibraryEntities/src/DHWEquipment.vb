Imports DataAttributes

Public Class DHWEquipment
    Inherits EnergyLibraryObject

#Region "Fields"

    Public Property Active As Boolean
    Public Property [Order] As Nullable(Of Short)
    Public Property EquipTypeId As Nullable(Of Short)
    Public Property EnergyFactor As Nullable(Of Single)
    Public Property RecoveryEffic As Nullable(Of Single)
    Public Property HasTank As Boolean
    Public Property TankR As Nullable(Of Single)
    Public Property HeatPump As Nullable(Of Short)
    Public Property Notes As String

#End Region

#Region "Methods"

    <CheckDataAttribute()> _
    Public Sub ValidateData(ByVal msgs As MessageList)
        ' Missing values are reported here, but HeatPump is still tested below even when it is
        ' null.
        CheckNull(EquipTypeId, "Equipment Type", msgs)
        CheckNull(HeatPump, "Heat Pump Type", msgs)
        ' HeatPump = 1 selects energy factor 0.4–0.995 and recovery 50–100; any other value, or a
        ' null one (the comparison yields Nothing), selects 1–5 and 100–500.
        If HeatPump = 1 Then
            CheckBetween(EnergyFactor, 0.4, 0.995, "Energy Factor", msgs, False)
            CheckBetween(RecoveryEffic, 50, 100, "Recovery Efficiency", msgs, False)
        Else
            CheckBetween(EnergyFactor, 1, 5, "Energy Factor", msgs, False)
            CheckBetween(RecoveryEffic, 100, 500, "Recovery Efficiency", msgs, False)
        End If
        ' The tank R-value is range-checked only for units that have a tank.
        If HasTank Then
            CheckBetween(TankR, 1, 25, "Tank R-Value", msgs, False)
        End If
    End Sub

#End Region

End Class
