''' <summary>
''' Estimates the fraction of a heating system's output that reaches living space, from distribution
''' type, where the ducts or pipes run, their insulation and duct leakage. Calculate looks up a
''' conduction loss for each location in a shared text table, folds in leakage for forced air, then
''' weights each location's loss by its share of the run and by how much of that loss is unusable.
''' The result is kept in mEfficiency. A manually set efficiency, stored through SetEfficiency with
''' EfficManuallySet true, is never overwritten by Calculate.
''' </summary>
<Serializable()> _
Public Class HtrDistribution
    Inherits SmartObject

    ''' <summary>
    ''' Underlying values are explicit, so Missing (-99) stays apart from the real types; only
    ''' Forced_Air and Hydronic have rows in the conduction table.
    ''' </summary>
    Public Enum DistributionType
        Missing = -99
        Forced_Air = 1
        Hydronic = 2
        Direct_to_Space = 3
    End Enum

    Public Enum DuctLeakageQuality
        Tight
        Moderate
        Leaky
    End Enum

    ''' <summary>
    ''' Starts as Missing, which has no table rows, so DistribType must be set before Calculate is
    ''' called.
    ''' </summary>
    Private mDistribType As DistributionType = DistributionType.Missing
    ''' <summary>
    ''' Percent values from 0 to 100; Calculate divides by 100 and assigns what is left to
    ''' conditioned space.
    ''' </summary>
    Private mLocationPctUnCondx As Single = 0
    Private mLocationPctSemiCondx As Single = 0
    Private mInsulatedUnCondx As Boolean = False
    Private mInsulatedSemiCondx As Boolean = False
    Private mDuctQuality As DuctLeakageQuality = CType(DuctLeakageQuality.Tight, DuctLeakageQuality)
    Private mDuctLeakTest As Single = 0
    Private mMeetsIECCreducedLeakage As Boolean = False

    Private mEfficManuallySet As Boolean = False
    ''' <summary>
    ''' Holds -99 until Calculate or SetEfficiency stores a real fraction.
    ''' </summary>
    Private mEfficiency As Single = -99

    Property DistribType() As DistributionType
        Get
            Return (mDistribType)
        End Get
        Set(ByVal Value As DistributionType)
            mDistribType = Value
        End Set
    End Property
    Property LocationPctUnCondx() As Single
        Get
            Return (mLocationPctUnCondx)
        End Get
        Set(ByVal Value As Single)
            mLocationPctUnCondx = Value
        End Set
    End Property
    Property LocationPctSemiCondx() As Single
        Get
            Return (mLocationPctSemiCondx)
        End Get
        Set(ByVal Value As Single)
            mLocationPctSemiCondx = Value
        End Set
    End Property
    Property InsulatedUnCondx() As Boolean
        Get
            Return (mInsulatedUnCondx)
        End Get
        Set(ByVal Value As Boolean)
            mInsulatedUnCondx = Value
        End Set
    End Property
    Property InsulatedSemiCondx() As Boolean
        Get
            Return (mInsulatedSemiCondx)
        End Get
        Set(ByVal Value As Boolean)
            mInsulatedSemiCondx = Value
        End Set
    End Property
    Property DuctQuality() As DuctLeakageQuality
        Get
            Return (mDuctQuality)
        End Get
        Set(ByVal Value As DuctLeakageQuality)
            mDuctQuality = Value
        End Set
    End Property
    Property DuctLeakTest() As Single
        Get
            Return (mDuctLeakTest)
        End Get
        Set(ByVal Value As Single)
            mDuctLeakTest = Value
        End Set
    End Property
    Property MeetsIECCreducedLeakage() As Boolean
        Get
            Return (mMeetsIECCreducedLeakage)
        End Get
        Set(ByVal Value As Boolean)
            mMeetsIECCreducedLeakage = Value
        End Set
    End Property

    Public Property EfficManuallySet() As Boolean
        Get
            Return mEfficManuallySet
        End Get
        Set(ByVal value As Boolean)
            mEfficManuallySet = value
        End Set
    End Property
    ReadOnly Property Efficiency() As Single
        Get
            Return (mEfficiency)
        End Get
    End Property

    ''' <summary>
    ''' Stores a value without touching EfficManuallySet; Calculate keeps it only when
    ''' EfficManuallySet is also true, otherwise the next Calculate replaces it.
    ''' </summary>
    Public Sub SetEfficiency(ByVal effic As Single)
        mEfficiency = effic
    End Sub

    Private Const n As String = vbCrLf
    ''' <summary>
    ''' Each row gives the conduction loss fraction for a distribution type, location and insulation
    ''' flag; ConductKey builds strings matching the first three words of a row.
    ''' </summary>
    Private Shared conductTblString As String = _
        "Forced_Air Unconditioned_Space True 0.087" & n & _
        "Forced_Air Unconditioned_Space False 0.506" & n & _
        "Forced_Air Semi_Conditioned_Space True 0.067" & n & _
        "Forced_Air Semi_Conditioned_Space False 0.394" & n & _
        "Forced_Air Conditioned_Space True 0.057" & n & _
        "Forced_Air Conditioned_Space False 0.339" & n & _
        "Hydronic Unconditioned_Space True 0.046" & n & _
        "Hydronic Unconditioned_Space False 0.164" & n & _
        "Hydronic Semi_Conditioned_Space True 0.037" & n & _
        "Hydronic Semi_Conditioned_Space False 0.121" & n & _
        "Hydronic Conditioned_Space True 0.033" & n & _
        "Hydronic Conditioned_Space False 0.110"

    Private Shared conductLoss As LookupTable = _
        New LookupTable(conductTblString)

    ''' <summary>
    ''' String.Format writes enum names and Boolean values as text such as "Hydronic
    ''' Conditioned_Space True", so the keys match the table's spelling exactly.
    ''' </summary>
    Private Shared Function ConductKey(ByVal distribType As DistributionType, ByVal location As HomeInputs.LocationCondx, ByVal insulated As Boolean) As String
        Return String.Format("{0} {1} {2}", distribType, location, insulated)
    End Function

    ''' <summary>
    ''' Fraction of forced-air flow lost to leakage for each rated duct quality.
    ''' </summary>
    Private Shared ductLeakFrac As SingleDictionary(Of DuctLeakageQuality) = _
        New SingleDictionary(Of DuctLeakageQuality) _
            (New DuctLeakageQuality() {DuctLeakageQuality.Tight, DuctLeakageQuality.Moderate, DuctLeakageQuality.Leaky}, _
             New Single() {0.05F, 0.15F, 0.3F})
    ''' <summary>
    ''' Share of a location's loss that counts against efficiency: all of it in unconditioned space,
    ''' a fifth in semi-conditioned space, none in conditioned space, where lost heat still warms
    ''' the home.
    ''' </summary>
    Private Shared UnuseableFrac As SingleDictionary(Of HomeInputs.LocationCondx) = _
    New SingleDictionary(Of HomeInputs.LocationCondx) _
            (New HomeInputs.LocationCondx() {HomeInputs.LocationCondx.Unconditioned_Space, HomeInputs.LocationCondx.Semi_Conditioned_Space, HomeInputs.LocationCondx.Conditioned_Space}, _
             New Single() {1, 0.2F, 0.0F})

    Public Sub Calculate()
        ' Leaves the manually entered value in place.
        If EfficManuallySet Then Exit Sub

        ' Heat delivered directly to the room has no distribution loss.
        If (DistribType = DistributionType.Direct_to_Space) Then
            mEfficiency = 1
            Exit Sub
        End If

        'Calculate distribution loss for each location (conditioned, unconditioned, semi-conditioned)
        Dim ductConductLoss As SingleDictionary(Of HomeInputs.LocationCondx) = _
            New SingleDictionary(Of HomeInputs.LocationCondx)
        ductConductLoss(HomeInputs.LocationCondx.Unconditioned_Space) = _
            conductLoss(ConductKey(DistribType, HomeInputs.LocationCondx.Unconditioned_Space, InsulatedUnCondx))
        ductConductLoss(HomeInputs.LocationCondx.Semi_Conditioned_Space) = _
            conductLoss(ConductKey(DistribType, HomeInputs.LocationCondx.Semi_Conditioned_Space, InsulatedSemiCondx))
        ' Always uses the uninsulated row, but its weight in UnuseableFrac is zero, so this value
        ' never changes the result.
        ductConductLoss(HomeInputs.LocationCondx.Conditioned_Space) = _
            conductLoss(ConductKey(DistribType, HomeInputs.LocationCondx.Conditioned_Space, False))

        'Calculate leaks if forced air - convert to equivalent conduction loss
        Dim location As HomeInputs.LocationCondx
        If (DistribType = DistributionType.Forced_Air) Then
            For Each location In ductConductLoss.KeyArray()
                ' Treats conduction and leakage as independent losses, so the surviving fractions
                ' multiply; for example insulated unconditioned duct 0.087 with Tight leakage 0.05
                ' gives 1 - 0.913 * 0.95 = 0.13265.
                ductConductLoss(location) = 1 - (1 - ductConductLoss(location)) * (1 - ductLeakFrac(DuctQuality))
            Next
        End If

        'Calculate weighted impact of unuseable ducts
        Dim locationFrac As SingleDictionary(Of HomeInputs.LocationCondx) = _
            New SingleDictionary(Of HomeInputs.LocationCondx)
        locationFrac(HomeInputs.LocationCondx.Unconditioned_Space) = LocationPctUnCondx / 100
        locationFrac(HomeInputs.LocationCondx.Semi_Conditioned_Space) = LocationPctSemiCondx / 100
        ' Conditioned space takes whatever share the other two locations leave, so the three
        ' fractions sum to 1.
        locationFrac(HomeInputs.LocationCondx.Conditioned_Space) = _
            1 - locationFrac(HomeInputs.LocationCondx.Unconditioned_Space) - _
            locationFrac(HomeInputs.LocationCondx.Semi_Conditioned_Space)

        Dim unuseableDistrLoss As Single = 0
        For Each location In ductConductLoss.KeyArray()
            ' Example: forced air, 50% unconditioned insulated, 0% semi-conditioned, Tight gives
            ' 0.13265 * 1 * 0.5 ≈ 0.0663, so efficiency is about 0.934.
            unuseableDistrLoss += ductConductLoss(location) * UnuseableFrac(location) * locationFrac(location)
        Next

        'Calculate distribution efficiency
        mEfficiency = 1 - unuseableDistrLoss

    End Sub


End Class
