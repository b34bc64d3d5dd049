<Serializable()> _
Public Class Home
	Inherits SmartObject

    ''' <summary>
    ''' Each part is created with the Home, so none of these fields starts as Nothing.
    ''' </summary>
    Public HmInputs As New HomeInputs
    Public EnrgResults As New EnergyResults
    Public RateResults As New BEESratingResults
    Public ImpResults As New ImprovementResults

End Class
