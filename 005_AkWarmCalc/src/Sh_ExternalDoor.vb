Imports AkWarmEnergyLibrary.EnergyUtil
Imports DataAttributes
''' <summary>
''' Models an exterior door whose R-value comes straight from the DoorR table for the chosen DoorID,
''' with no layers to combine. UpdateRvalues sets both mComp1R and mTotalR to that value, and SHGC
''' passes mTotalR to the opaque solar-gain formula. The door's area is counted in the overall door
''' total and in the exterior-door total.
''' </summary>
<Serializable()> _
Public Class Sh_ExternalDoor
    Inherits ShellComponent

#Region " Variables "
    ''' <summary>
    ''' -99 means no door type has been chosen; the InvalidValue attribute on DoorID reports it.
    ''' </summary>
    Private mDoorID As Short = -99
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

#Region " Heat and Solar Gain Functions "
    Public Overrides Function SHGC(ByVal windspeed As Single) As Single
        ' Reads mTotalR, so the result reflects the last UpdateRvalues call; windspeed is passed
        ' straight through.
        Return OpaqueSHGC(TotalR, windspeed)
    End Function
#End Region

#Region " Categories "

    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.External_Door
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
            ' Unlike the below-grade wall and the ceilings, this component's R is marked as
            ' affected by wind.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The same gross area goes into two totals, Door and ExtDoor, so adding those two together
    ''' counts the door twice.
    ''' </summary>
    Public Overrides Sub AddToAreaSummary(ByVal summary As SingleDictionary2Key(Of ShellComponent.IndoorTemp, ShellComponentList.AreaCategory))
        summary(Temp).AddTo(ShellComponentList.AreaCategory.Door, GrossArea)
        summary(Temp).AddTo(ShellComponentList.AreaCategory.ExtDoor, GrossArea)
    End Sub

#End Region

#Region " R-values "

    Protected Overrides Sub UpdateRvalues()
        ' Only one configuration is possible
        mComp1R = DoorR(DoorID)
        mTotalR = mComp1R
    End Sub

#End Region

#End Region

End Class
