Imports System.Math

<Serializable()> _
Public Class SpaceHeaterList
    Inherits List(Of Heater)

    Public Enum HeaterUsage
        Primary
        Secondary
    End Enum

    ''' <summary>
    ''' A new list always holds two heaters. The second has its fuel set to None, so callers can
    ''' index Item(0) and Item(1) without checking the count.
    ''' </summary>
    Public Sub New()
        Me.Add(New Heater)
        Me.Add(New Heater)
        Me.Item(1).Fuel = HomeInputs.FuelType.None
    End Sub
End Class
