<Serializable()> _
Public Class Heater_out
	Inherits SmartObject

    ''' <summary>
    ''' Heater casts the library HeatPump number straight into this enum, so these values must match
    ''' the library's codes.
    ''' </summary>
    Public Enum HeatPumpType
		Missing = -99
		None = 1
		Ground_Source = 2
		Exhaust_Air = 3
		Air_Source = 4
	End Enum

	''' <summary>
	''' -99 marks a value not yet computed.
	''' </summary>
	Public AFUEdefault As Single = -99
    Public AuxPowerPct As Single = -99
    Public HPType As HeatPumpType = HeatPumpType.Missing

    Public EfficiencyPlant As Single=-99
	Public EfficiencyDistribution As Single = -99
	Public EfficiencyTotal As Single = -99

End Class
