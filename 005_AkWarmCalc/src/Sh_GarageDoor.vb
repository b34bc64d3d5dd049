Imports AkWarmEnergyLibrary.EnergyUtil
Imports DataAttributes
''' <summary>
''' Models a garage door. Its R is the DoorID table value plus a fixed 3.5 when an insulating
''' blanket is fitted, and that sum serves as both mComp1R and mTotalR. Solar gain uses the opaque
''' formula on mTotalR, and the R is marked as wind-affected. The area is counted in both the
''' overall door total and the garage-door total. Every new instance starts with the IDname
''' "Garage".
''' </summary>
<Serializable()> _
Public Class Sh_GarageDoor
    Inherits ShellComponent

#Region " Variables "
    Private mDoorID As Short = -99
    ''' <summary>
    ''' False by default. When True, UpdateRvalues adds 3.5 to the table R, so a table R of 6
    ''' becomes 9.5.
    ''' </summary>
    Private mInsulBlanket As Boolean = False
    Private mLeakage As ShellComponent.LeakageAmount = ShellComponent.LeakageAmount.Average
#End Region

#Region " Properties "
    <InvalidValue(-99, Message:="Please select a Door type.")> _
    Public Property DoorID() As Short
        Get
            Return mDoorID
        End Get
        Set(ByVal Value As Short)
            mDoorID = Value
        End Set
    End Property
    Public Property InsulBlanket() As Boolean
        Get
            Return mInsulBlanket
        End Get
        Set(ByVal Value As Boolean)
            mInsulBlanket = Value
        End Set
    End Property
    Public Property Leakage() As ShellComponent.LeakageAmount
        Get
            Return mLeakage
        End Get
        Set(ByVal Value As ShellComponent.LeakageAmount)
            mLeakage = Value
        End Set
    End Property
#End Region

#Region " Methods "
    Public Sub New()
        MyBase.New()
        ' Set after the base constructor has run, so every new garage door starts with this name.
        IDname = "Garage"
    End Sub

#Region " Heat and Solar Gain Functions "
    Public Overrides Function SHGC(ByVal windspeed As Single) As Single
        ' Reads mTotalR, so it includes the blanket's 3.5 once UpdateRvalues has run.
        Return OpaqueSHGC(TotalR, windspeed)
    End Function
#End Region

#Region " Categories "

    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Garage_Door
        End Get
        Set(ByVal Value As ShellComponent.ShellCompType)
            ' need to allow Set to override abstract property
        End Set
    End Property
    Public Overrides ReadOnly Property ShellCateg() As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Door
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg() As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.WallDoor
        End Get
    End Property

    Public Overrides ReadOnly Property NetToGrossCateg() As ShellComponentList.NetToGrossCategory
        Get
            Return ShellComponentList.NetToGrossCategory.None
        End Get
    End Property
    Protected Overrides ReadOnly Property RisAffectedByWind() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.Door, GrossArea)
        ' The same gross area goes into both Door and GarageDoor, so it appears in two totals.
        summary(Temp).AddTo(ShellComponentList.AreaCategory.GarageDoor, GrossArea)
    End Sub
#End Region

#Region " R-values "

    Protected Overrides Sub UpdateRvalues()
        ' Only one configuration is possible
        mComp1R = DoorR(DoorID) + IIf(InsulBlanket, 3.5F, 0.0F)
        mTotalR = mComp1R

    End Sub

#End Region

#End Region

End Class
