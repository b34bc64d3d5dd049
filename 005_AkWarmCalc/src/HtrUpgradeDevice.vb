Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Imports DataAttributes

''' <summary>
''' Records one add-on heater upgrade: which kind it is, whether it is installed, and the
''' improvement inputs attached to it. The upgrade kinds carry display descriptions through
''' EnumDescriptionAttribute. Each new instance gets its own ImprovementInputs object with ImproveID
''' set to 0; the property setter can replace that object.
''' </summary>
<Serializable()> _
Public Class HtrUpgradeDevice
    Inherits SmartObject

    Public Enum Upgrade
        <EnumDescriptionAttribute("Vent Damper")> VentDamper
        <EnumDescriptionAttribute("Modulating Aquastat")> ModulatingAquastat
        <EnumDescriptionAttribute("Flame Retention Burner")> FlameRetentionBurner
    End Enum

    Private mUpgradeType As Upgrade 'Corresponds with ImproveType

    Public Property UpgradeType() As Upgrade
        Get
            Return mUpgradeType
        End Get
        Set(ByVal value As Upgrade)
            mUpgradeType = value
        End Set
    End Property

    Private mInstalled As Boolean = False
    Public Property Installed() As Boolean
        Get
            Return mInstalled
        End Get
        Set(ByVal value As Boolean)
            mInstalled = value
        End Set
    End Property

    Private mImprovementInfo As ImprovementInputs = New ImprovementInputs
    Public Property ImprovementInfo() As ImprovementInputs
        Get
            Return mImprovementInfo
        End Get
        Set(ByVal value As ImprovementInputs)
            mImprovementInfo = value
        End Set
    End Property

    Public Sub New()
        ' Runs on the ImprovementInputs object created by the field initializer, which is already
        ' in place before the constructor body runs.
        Me.ImprovementInfo.ImproveID = 0
    End Sub
End Class
