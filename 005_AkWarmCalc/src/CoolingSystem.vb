<Serializable()> _
Public Class CoolingSystem : Inherits SmartObject

    ''' <summary>
    ''' Defaults describe a home without cooling and with a 13 SEER plant until the setters change
    ''' them.
    ''' </summary>
    Private mIsPresent As Boolean = False

    'SEER of the cooling equipment
    Private mPlantSEER As Single = 13

    ''' <summary>
    ''' Created with each instance, so EfficiencyTotal and Description can read Distribution without
    ''' a null check unless the setter assigns Nothing.
    ''' </summary>
    Private mDistribution As New ThermalDistribution

    ''' <summary>
    ''' Is there air conditioning or heat pump
    ''' </summary>
    Public Property IsPresent() As Boolean
        Get
            Return mIsPresent
        End Get
        Set(ByVal value As Boolean)
            mIsPresent = value
        End Set
    End Property

    ''' <summary>
    ''' SEER of the cooling system (excluding losses in the distribution system)
    ''' </summary>
    Public Property PlantSEER() As Single
        Get
            Return mPlantSEER
        End Get
        Set(ByVal value As Single)
            mPlantSEER = value
        End Set
    End Property

    ''' <summary>
    ''' Thermal distribution type and efficiency
    ''' </summary>
    Public Property Distribution() As ThermalDistribution
        Get
            Return mDistribution
        End Get
        Set(ByVal value As ThermalDistribution)
            mDistribution = value
        End Set
    End Property

    ''' <summary>
    ''' Plant efficiency: EER/3.413
    ''' </summary>
    Public ReadOnly Property EfficiencyPlant() As Single
        Get
            ' A SEER of 13 gives 13 / 3.413, about 3.81; the value is recomputed on every read.
            Return PlantSEER / 3.413
        End Get
    End Property

    ''' <summary>
    ''' Delivered efficiency of cooling plant and distribution system combined
    ''' </summary>
    Public ReadOnly Property EfficiencyTotal() As Single
        Get
            ' Recomputed on each read from the current plant SEER and distribution efficiency,
            ' e.g. 3.81 × 0.9 is about 3.43.
            Return EfficiencyPlant * Distribution.Efficiency
        End Get
    End Property

    ''' <summary>
    ''' Description of the cooling system.
    ''' </summary>
    ''' <returns>Text string describing the cooling system.</returns>
    Public Function Description() As String
        Dim crlf As String = vbCrLf
        ' Builds four CRLF-terminated lines, the last one included; the Boolean prints as True or
        ' False, the distribution type by its enum name, and its efficiency to three decimals.
        Return "Cooling Present: " & IsPresent & crlf & _
        "Distribution Type: " & Distribution.DistribType.ToString("G") & crlf & _
            "Plant SEER: " & PlantSEER & crlf & _
            "Distribution Efficiency: " & Format(Distribution.Efficiency, "0.000") & crlf
    End Function

End Class
