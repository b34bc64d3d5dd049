<Serializable()> _
Public Class ThermalDistribution
    Inherits SmartObject

    ''' <summary>
    ''' Defaults to Forced_Air, so a new instance takes the forced-air efficiency branch until
    ''' DistribType is changed.
    ''' </summary>
    Private mDistribType As HtrDistribution.DistributionType = HtrDistribution.DistributionType.Forced_Air
    ''' <summary>Type classification for thermal distribution from heating system.</summary>
    Public Property DistribType() As HtrDistribution.DistributionType
        Get
            Return mDistribType
        End Get
        Set(ByVal Value As HtrDistribution.DistributionType)
            mDistribType = Value
        End Set
    End Property
    Private mInCondxSpace As Boolean = True
    ''' <summary>Is the thermal distribution system located in the Conditioned Space.</summary>
    Public Property InCondxSpace() As Boolean
        Get
            Return mInCondxSpace
        End Get
        Set(ByVal Value As Boolean)
            mInCondxSpace = Value
        End Set
    End Property
    Private mMeetsIECCreducedLeakage As Boolean = False
    ''' <summary>Does the Forced Air thermal distribution meet IECC's reduced leakage requirements of less than 4% lost.</summary>
    Public Property MeetsIECCreducedLeakage() As Boolean
        Get
            Return mMeetsIECCreducedLeakage
        End Get
        Set(ByVal Value As Boolean)
            mMeetsIECCreducedLeakage = Value
        End Set
    End Property
    Private mEfficManuallySet As Boolean = False
    ''' <summary>Efficiency was manually set by the user.</summary>
    Public Property EfficManuallySet() As Boolean
        Get
            Return mEfficManuallySet
        End Get
        Set(ByVal Value As Boolean)
            mEfficManuallySet = Value
        End Set
    End Property
    ''' <summary>
    ''' The stored value is read only while EfficManuallySet is True. A value written here while
    ''' that flag is False is kept but ignored by the getter.
    ''' </summary>
    Private mEfficiency As Single
    ''' <summary>Efficiency of the distribution system.</summary>
    Public Property Efficiency() As Single
        Get
            ' A manual override takes precedence over every rule below, so changing DistribType or
            ' InCondxSpace then has no effect on the result.
            If EfficManuallySet Then
                Return mEfficiency
            End If
            Dim ans As Single

            ' Without an override, the efficiency is looked up from the type, the location and the
            ' leakage flag.
            Select Case DistribType
                Case HtrDistribution.DistributionType.Direct_to_Space, HtrDistribution.DistributionType.Missing
                    'no adjustment necessary.
                    Return 1
                ' Forced air has four outcomes. Inside conditioned space it gives 0.96 with
                ' reduced leakage and 0.88 without. Outside it gives 0.88 and 0.8. For example,
                ' ducts outside the conditioned space without reduced leakage give 0.8.
                Case HtrDistribution.DistributionType.Forced_Air
                    If InCondxSpace Then
                        Return IIf(MeetsIECCreducedLeakage, 0.96, 0.88)
                    End If
                    Return IIf(MeetsIECCreducedLeakage, 0.88, 0.8)
                ' Hydronic ignores MeetsIECCreducedLeakage: 1.0 inside conditioned space, 0.95
                ' outside.
                Case HtrDistribution.DistributionType.Hydronic
                    Return IIf(InCondxSpace, 1.0, 0.95)
            End Select
            ' A DistribType not listed above returns 0, the default value of the never-assigned
            ' ans.
            Return ans
        End Get
        Set(ByVal Value As Single)
            mEfficiency = Value
        End Set
    End Property

End Class
