''' <summary>
''' UserFuelPrice is used to store custom fuel prices. Custom prices are stored in a paired down dictionary of fuel type to price.
''' </summary>
''' <remarks>The attributes for this class are copied from the energy library FuelPrices Entity.</remarks>
<Serializable()> _
Public Class UserFuelPrice
    Inherits SmartObject

    ''' <summary>
    ''' CityID starts at -99 until a location is assigned.
    ''' </summary>
    Private mCityID As Int16 = -99I
    ''' <summary>City ID in original Energy Library City table</summary>
    ''' <value>ID from original Energy library City table</value>
    ''' <returns>ID from original Energy library City table</returns>
    ''' <remarks>The user's specific location.</remarks>
    Public Property CityID() As Int16
        Get
            Return mCityID
        End Get
        Set(ByVal Value As Int16)
            mCityID = Value
        End Set
    End Property

    ''' <summary>
    ''' Each custom price starts at 0 when no custom value has been set.
    ''' </summary>
    Private mPropane As Single = 0
    ''' <summary>Custom predicted prices for Propane ($/gallon)</summary>
    Public Property Propane() As Single
        Get
            Return mPropane
        End Get
        Set(ByVal value As Single)
            mPropane = value
        End Set
    End Property
    Private mOil1 As Single = 0
    ''' <summary>Custom predicted prices for Oil # 1 ($/gallon)</summary>
    Public Property Oil1() As Single
        Get
            Return mOil1
        End Get
        Set(ByVal value As Single)
            mOil1 = value
        End Set
    End Property
    Private mOil2 As Single = 0
    ''' <summary>Custom predicted prices for Oil # 2 ($/gallon)</summary>
    Public Property Oil2() As Single
        Get
            Return mOil2
        End Get
        Set(ByVal value As Single)
            mOil2 = value
        End Set
    End Property
    Private mBirch As Single = 0
    ''' <summary>Custom predicted prices for Birch ($/cord)</summary>
    Public Property Birch() As Single
        Get
            Return mBirch
        End Get
        Set(ByVal value As Single)
            mBirch = value
        End Set
    End Property
    Private mSpruce As Single = 0
    ''' <summary>Custom predicted prices for Spruce ($/cord)</summary>
    Public Property Spruce() As Single
        Get
            Return mSpruce
        End Get
        Set(ByVal value As Single)
            mSpruce = value
        End Set
    End Property
    Private mCoal As Single = 0
    ''' <summary>Custom predicted prices for Coal ($/ton)</summary>
    Public Property Coal() As Single
        Get
            Return mCoal
        End Get
        Set(ByVal value As Single)
            mCoal = value
        End Set
    End Property

    ''' <summary>
    ''' Seeds every FuelType key with -99, then overwrites the six fuels this class stores. Fuel
    ''' types it does not store, such as Electric and Natural_Gas, keep -99, so they differ from a
    ''' stored price that is still at its default of 0. The -99 seeds also count toward
    ''' SingleDictionary.Sum on the result.
    ''' </summary>
    Public Function FuelPriceDictionary() As SingleDictionary(Of HomeInputs.FuelType)
        Dim ans As SingleDictionary(Of HomeInputs.FuelType) = New SingleDictionary(Of HomeInputs.FuelType)(-99.0!)
        ans(HomeInputs.FuelType.Birch) = Me.Birch
        ans(HomeInputs.FuelType.Coal) = Me.Coal
        ans(HomeInputs.FuelType.Oil_No_1) = Me.Oil1
        ans(HomeInputs.FuelType.Oil_No_2) = Me.Oil2
        ans(HomeInputs.FuelType.Propane) = Me.Propane
        ans(HomeInputs.FuelType.Spruce) = Me.Spruce
        Return ans
    End Function

    ''' <summary>
    ''' Sets the same six fuels that FuelPriceDictionary reads, so a price set here shows up under
    ''' the same key there.
    ''' </summary>
    Public Sub SetPrice(ByVal f As HomeInputs.FuelType, ByVal price As Single)
        Select Case f
            Case HomeInputs.FuelType.Birch
                Me.Birch = price
            Case HomeInputs.FuelType.Coal
                Me.Coal = price
            Case HomeInputs.FuelType.Oil_No_1
                Me.Oil1 = price
            Case HomeInputs.FuelType.Oil_No_2
                Me.Oil2 = price
            Case HomeInputs.FuelType.Propane
                Me.Propane = price
            Case HomeInputs.FuelType.Spruce
                Me.Spruce = price
            ' Any other fuel type, including Electric and Natural_Gas, throws ArgumentException.
            ' Only the six stored fuels can be set.
            Case Else
                Throw New ArgumentException("Invalid Fuel Type.")
        End Select
    End Sub

End Class
