Option Strict On

Imports AkWarmCalc
Imports AkWarmEnergyLibraryEntities
Imports BoilerplateLib

Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This label is Public, unlike the Friend fields around it, so code outside this assembly can
    ''' reach it. Narrowing it to Friend would break any such outside access.
    ''' </summary>
    Public WithEvents LabelCoolingSystemSetpoint As System.Windows.Forms.Label
    ''' <summary>
    ''' These four client-name controls are also Public, so other assemblies can reach them, not
    ''' only code in this project.
    ''' </summary>
    Public WithEvents txtClientFirst2 As System.Windows.Forms.TextBox
    Public WithEvents txtClientLast2 As System.Windows.Forms.TextBox
    Public WithEvents LabelClientLast2 As System.Windows.Forms.Label
    Public WithEvents LabelClientFirst2 As System.Windows.Forms.Label

#Region "Custom Events"

#End Region

End Class
