Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, so any Handles clause on these controls follows the field: assigning a
    ''' different control to the field unhooks the old control's handlers and hooks the new one.
    ''' This field and the five after it are Public, reachable from outside the assembly, while the
    ''' Friend fields below are visible only within it.
    ''' </summary>
    Public WithEvents lblEquipType As System.Windows.Forms.Label
    Public WithEvents optHeaterImproveTypeNew As RadioButton
    Public WithEvents optImproveTypeUpgrade As System.Windows.Forms.RadioButton
    Public WithEvents optImproveTypeNone As System.Windows.Forms.RadioButton
    Public WithEvents ButtonEditHeatDistribution As System.Windows.Forms.Button
    Public WithEvents LabelHeaterFuelType As System.Windows.Forms.Label
    ''' <summary>
    ''' Public like the first six fields, unlike the Friend fields declared after them.
    ''' </summary>
    Public WithEvents GroupBoxHeaterUpgradeDevicesPresent As GroupBox
End Class
