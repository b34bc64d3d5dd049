<Serializable()> _
Public Class ImprovementInputs
    Inherits SmartObject

    ' core inputs
    Private mImproveID As Int16 = -9
    ''' <summary>
    ''' Zero leaves the library's materials and labor costs unadjusted.
    ''' </summary>
    Private mCostAdj As Single = 0.0F
    Private mDIYcost As Boolean = False
    ''' <summary>
    ''' Empty means no location was entered. The shell and heater Improvement constructors then
    ''' write a default into it.
    ''' </summary>
    Private mLocation As String = ""
    Private mNote As String = ""
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, and the setter can replace the whole list.
    ''' </summary>
    Private mSelectedBoilerplate As New List(Of String)

    ' Identifies the improvement the user has chosen to implement
    Public Property ImproveID() As Int16
        Get
            ' Starts at -9. Shell, DHW, ventilation and heater-replacement inputs are tested for a
            ' choice with Constants.NoneOrMissing, while air, setback and heater-upgrade inputs
            ' only count as chosen when the ID is nonzero.
            Return mImproveID
        End Get
        Set(ByVal Value As Int16)
            mImproveID = Value
        End Set
    End Property

    ' the cost adjustment to make to the materials and labor costs of the improvement, in percent
    ' (e.g. 20 would increase the costs by 20%)
    <DataAttributes.ValidNumberRange(-99.0#, 500.0#, Message:="The Cost Adjustment must be between -99% and 500%")> _
    Public Property CostAdj() As Single
        Get
            Return mCostAdj
        End Get
        Set(ByVal Value As Single)
            mCostAdj = Value
        End Set
    End Property

    ' indicates if the user wishes to leave labor out of cost estimate (e.g. they will do the work themselves)
    Public Property DIYcost() As Boolean
        Get
            Return mDIYcost
        End Get
        Set(ByVal Value As Boolean)
            mDIYcost = Value
        End Set
    End Property

    ' specific location (e.g. bedroom, first floor, outlet #1 )
    Public Property Location() As String
        Get
            Return mLocation
        End Get
        Set(ByVal Value As String)
            mLocation = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return mNote
        End Get
        Set(ByVal Value As String)
            mNote = Value
        End Set
    End Property

    Public Property SelectedBoilerplate() As List(Of String)
        Get
            Return mSelectedBoilerplate
        End Get
        Set(ByVal value As List(Of String))
            mSelectedBoilerplate = value
        End Set
    End Property

End Class
