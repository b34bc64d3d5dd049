''' <summary>
''' A new layer has insulation ID -9 and thickness 0 until both are set.
''' </summary>
<Serializable()> Public Class InsulLayer
    Inherits SmartObject

    Sub New()
    End Sub

    ''' <summary>
    ''' Reference to an insulation value in EnergyLibrary
    ''' </summary>
    Private mInsulID As Short = -9
    Public Property InsulID() As Short
        Get
            Return mInsulID
        End Get
        Set(ByVal Value As Short)
            mInsulID = Value
        End Set
    End Property

    Private mThickness As Single = 0
    Public Property Thickness() As Single
        Get
            ' Any stored value except -99 is returned as is; -99 is replaced on read by
            ' EnergyUtil.BattThickness for the current InsulID, so the default follows the ID.
            If mThickness <> -99 Then
                Return mThickness
            Else
                'a magic value of -99 means the default thickness for this insulation is used
                Return EnergyUtil.BattThickness(InsulID)
            End If
        End Get
        Set(ByVal Value As Single)
            mThickness = Value
        End Set
    End Property

    ''' <summary>
    ''' R-value of this layer, as taken from energy library.
    ''' </summary>
    Public ReadOnly Property Rvalue() As Single
        Get
            ' Looked up on every read from EnergyUtil.InsulationR with mInsulID and Thickness;
            ' nothing is cached.
            Return EnergyUtil.InsulationR(mInsulID, Thickness)
        End Get
    End Property

End Class 'InsulLayer
