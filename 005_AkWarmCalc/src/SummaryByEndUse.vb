<Serializable()> _
Public Class SummaryByEndUse
    Inherits SmartObject

    Public Space As Single = 0
    Public DHW As Single = 0
    Public Appliances As Single = 0
    Public Cooling As Single = 0

    ''' <summary>
    ''' All four EndUses keys must be present, or the indexer throws. Any other EndUses values in d
    ''' are ignored.
    ''' </summary>
    Public Sub LoadFromDictionary(ByVal d As SingleDictionary(Of EnergyCalc.EndUses))
        Me.Space = d(EnergyCalc.EndUses.Space_Heating)
        Me.DHW = d(EnergyCalc.EndUses.DHW)
        Me.Appliances = d(EnergyCalc.EndUses.Lights_and_Appliances)
        Me.Cooling = d(EnergyCalc.EndUses.Cooling)
    End Sub
End Class
