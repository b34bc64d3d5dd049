Imports AkWarmEnergyLibrary.EnergyUtil
Imports AkWarmEnergyLibrary
Imports DataAttributes
''' <summary>
''' Models a window. Its R comes from the certified U-value when one is entered, otherwise from a
''' lookup on frame, glass, gas, gap and whether the window lies flat. UpdateRvalues sets mComp1R
''' and mTotalR and also resets mSHGC to the default for the glass type. For that reason SetSHGC,
''' SetSHGCbySC and ModifySHGCdueToAddOn hold only until the next R update and must be applied after
''' it. SHGC returns the stored value regardless of wind speed. AddToAreaSummary files the area
''' under ceiling or wall windows by orientation.
''' </summary>
<Serializable()> _
Public Class Sh_Window
    Inherits ShellComponent

#Region " Enumerators "
    Public Enum SurfaceOrientation
        South = 0
        Not_South = 1
        Horizontal = 2
    End Enum
    Public Enum ExternalShading
        Little = 0
        Moderate = 1
        Heavy = 2
    End Enum
    Public Enum GasGap
        Quarter_Inch = 0
        Half_Inch = 1
    End Enum
    Public Enum GasType
        Air = 0
        Argon = 1
    End Enum
#End Region

#Region " Variables "
    Private mOrientation As SurfaceOrientation = SurfaceOrientation.Not_South
    Private mShading As ExternalShading = ExternalShading.Moderate
    Private mGlassID As Short = -99
    ''' <summary>
    ''' A value of 0 means no certified U-value. UpdateRvalues then uses the table lookup, and
    ''' validation requires a FrameID.
    ''' </summary>
    Private mCertUValue As Single = 0.0#
    Private mFrameID As Short = -99
    Private mGap As GasGap = GasGap.Half_Inch
    Private mGas As GasType = GasType.Air
    Private mLeakage As ShellComponent.LeakageAmount = ShellComponent.LeakageAmount.Average
    Private mInteriorShadeFracHeating As Single = 1.0#
    Private mInteriorShadeFracCooling As Single = 1.0#

    ''' <summary>
    ''' Written by UpdateRvalues and by the three SHGC setters; it stays 0 until one of them runs.
    ''' </summary>
    Private mSHGC As Single = 0
#End Region

#Region " Properties "

    Public Property Orientation() As SurfaceOrientation
        Get
            Return mOrientation
        End Get
        Set(ByVal Value As SurfaceOrientation)
            mOrientation = Value
        End Set
    End Property
    Public Property Shading() As ExternalShading
        Get
            Return mShading
        End Get
        Set(ByVal Value As ExternalShading)
            mShading = Value
        End Set
    End Property
    <InvalidValue(-99, Message:="Please select a Glass type.")> _
    Public Property GlassID() As Short
        Get
            Return mGlassID
        End Get
        Set(ByVal Value As Short)
            mGlassID = Value
        End Set
    End Property
    Public Property CertUValue() As Single
        Get
            Return mCertUValue
        End Get
        Set(ByVal Value As Single)
            mCertUValue = Value
        End Set
    End Property
    Public Property FrameID() As Short
        Get
            Return mFrameID
        End Get
        Set(ByVal Value As Short)
            mFrameID = Value
        End Set
    End Property
    Public Property Gap() As GasGap
        Get
            Return mGap
        End Get
        Set(ByVal Value As GasGap)
            mGap = Value
        End Set
    End Property
    Public Property Gas() As GasType
        Get
            Return mGas
        End Get
        Set(ByVal Value As GasType)
            mGas = Value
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
    Public Property InteriorShadeFracHeating() As Single
        Get
            Return mInteriorShadeFracHeating
        End Get
        Set(ByVal Value As Single)
            mInteriorShadeFracHeating = Value
        End Set
    End Property
    Public Property InteriorShadeFracCooling() As Single
        Get
            Return mInteriorShadeFracCooling
        End Get
        Set(ByVal Value As Single)
            mInteriorShadeFracCooling = Value
        End Set
    End Property
#End Region

#Region " Methods "

    <CheckData()> _
    Public Sub ValidateDataWin(ByVal msgs As MessageList)
        ' A frame type is needed only when there is no certified U-value, because only the lookup
        ' path uses FrameID.
        If CertUValue = 0 And FrameID = -99 Then
            msgs.AddMessage("FrameID", "Please select a Frame Type.")
        End If
    End Sub

#Region " Heat and Solar Gain Functions "
    Public Overrides Function SHGC(ByVal windspeed As Single) As Single
        Return mSHGC
    End Function
    Public Sub ModifySHGCdueToAddOn(ByVal sc As Single)
        ' Passes the currently stored value to ModifiedSHGC, so each call builds on the result of
        ' the previous one.
        mSHGC = ModifiedSHGC(mSHGC, sc)
    End Sub
    Public Sub SetSHGC(ByVal shgc As Single)
        mSHGC = shgc
    End Sub
    Public Sub SetSHGCbySC(ByVal sc As Single)
        ' Replaces the stored value with the SHGC that WindowSHGCfromGlassSC derives from the
        ' shading coefficient.
        mSHGC = WindowSHGCfromGlassSC(sc)
    End Sub
#End Region

#Region " Categories "

    Public Overrides Property CompTypeID() As ShellComponent.ShellCompType
        Get
            Return ShellComponent.ShellCompType.Window
        End Get
        Set(ByVal Value As ShellComponent.ShellCompType)
            ' need to allow Set to override abstract property
        End Set
    End Property
    Public Overrides ReadOnly Property ShellCateg() As ShellComponentList.ShellCategory
        Get
            Return ShellComponentList.ShellCategory.Window
        End Get
    End Property

    Public Overrides ReadOnly Property UAcateg() As ShellComponentList.UAcategory
        Get
            Return ShellComponentList.UAcategory.Window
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
        ' Only horizontal windows count as ceiling windows; South and Not_South both go to the
        ' wall-window total.
        If Orientation = SurfaceOrientation.Horizontal Then
            summary(Temp).AddTo(ShellComponentList.AreaCategory.WinCeiling, GrossArea)
        Else
            summary(Temp).AddTo(ShellComponentList.AreaCategory.WinWall, GrossArea)
        End If
    End Sub
#End Region

#Region " R-values "
    Protected Overrides Sub UpdateRvalues()
        ' A certified U of 0.30 gives R 3.33 and skips the lookup entirely, though GlassID still
        ' sets the default SHGC below.
        If CertUValue > 0 Then
            mComp1R = 1 / CertUValue
        Else
            Dim ishorizontal As Boolean = IIf(Orientation = SurfaceOrientation.Horizontal, True, False)
            mComp1R = 1 / WindowComboUvalue(FrameID, ishorizontal, GlassID, Gas, Gap)
        End If
        mTotalR = mComp1R
        ' Set the defualt SHGC value
        mSHGC = WindowGlassSHGC(GlassID)
    End Sub

#End Region

#End Region

End Class
