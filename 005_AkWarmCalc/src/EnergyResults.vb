''' <summary>
''' Holds one rating run's results: total cost and CO2, cost broken down by loss component and by
''' end use, fuel use per service, and shell summary figures. Numeric fields start at 0 until a
''' calculation fills them.
''' </summary>
<Serializable()> _
Public Class EnergyResults
    Inherits SmartObject

    Public CalcVersionInfo As New VersionInfo
    Public CO2 As Single = 0
    Public EnergyCost As Single = 0
    Public CostByComponent As New SummaryByLoss
    Public CostByEndUse As New SummaryByEndUse
    Public SpaceFuel As New SummaryByFuel
    Public DHWFuel As New SummaryByFuel
    Public AppFuel As New SummaryByFuel
    Public CoolingFuel As New SummaryByFuel
    Public GarageSize As Short = 0

    Public AvgR As ShellComponentList.ShellRsummary
    Public WinWallRatio As Single = 0
    Public SouthWinArea As Single = 0
    Public NaturalACH As Single = 0
    Public HtgSysEffic As Single = 0
    Public DHWenergyFactor As Single = 0

    Public VentMsgGiven As Boolean = False

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so message text can be appended without a
    ''' null check.
    ''' </summary>
    Public EnergyMessages As String = ""

End Class
