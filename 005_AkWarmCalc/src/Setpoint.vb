Imports DataAttributes

<Serializable()> Public Class Setpoint
    Inherits SmartObject
    Public Enum SetbackExtent
        None = 0
        Half_of_Home = 1
        All_of_Home = 2
    End Enum
    ''' <summary>
    ''' New setpoints start at 70 with no setback, and the constructor sets ImpTherm.ImproveID to 0
    ''' after the initializer has created ImpTherm.
    ''' </summary>
    Public Property SetpointTemp As Single = 70
    Public Property Setback As SetbackExtent = SetbackExtent.None
    Public Property ImpTherm As New ImprovementInputs
    Public Sub New()
        ImpTherm.ImproveID = 0
    End Sub

End Class
