<Serializable()> _
Public Class SummaryByLoss
    Inherits SmartObject

    Public Floor As Single = 0
    Public WallDoor As Single = 0
    Public Window As Single = 0
    Public Ceiling As Single = 0
    Public Air As Single = 0
    Public HeatingSystem As Single = 0
    Public DHW As Single = 0
    Public Appliances As Single = 0
    Public Cooling As Single = 0

    ''' <summary>
    ''' All nine LossType keys must be present, or the indexer throws. Field names differ from the
    ''' keys: WallDoor reads Wall_and_Door, Air reads Air_Exchange, and Appliances reads
    ''' Lights_and_Appliances.
    ''' </summary>
    Public Sub LoadFromDictionary(ByVal d As SingleDictionary(Of EnergyCalc.LossType))
        Floor = d(EnergyCalc.LossType.Floor)
        WallDoor = d(EnergyCalc.LossType.Wall_and_Door)
        Window = d(EnergyCalc.LossType.Window)
        Ceiling = d(EnergyCalc.LossType.Ceiling)
        Air = d(EnergyCalc.LossType.Air_Exchange)
        HeatingSystem = d(EnergyCalc.LossType.Heating_System)
        DHW = d(EnergyCalc.LossType.DHW)
        Appliances = d(EnergyCalc.LossType.Lights_and_Appliances)
        Cooling = d(EnergyCalc.LossType.Cooling)
    End Sub

End Class
