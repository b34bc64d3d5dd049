Option Strict On
Imports AkWarmCalc
Imports BoilerplateLib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Home
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPageSecondaryHeater As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each SplitContainer's SplitterDistance must leave room for Panel1MinSize and Panel2MinSize
    ''' within the container's size. Setting it outside the range those minimums allow raises an
    ''' exception, which matters when the form is resized or restored to a saved layout.
    ''' </summary>
    Friend WithEvents SplitContainerClientTab As System.Windows.Forms.SplitContainer
    Friend WithEvents RadioGroupBoxHeaterImprovementType As RadioGroupBox
    ''' <summary>
    ''' A MaskedTextBox limits input to its Mask. Its Text may include or omit literals and prompt
    ''' characters depending on TextMaskFormat. MaskCompleted stays False until every required
    ''' position is filled.
    ''' </summary>
    Friend WithEvents txtHomeZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ComboBoxHomeCity As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' An ErrorProvider shows an icon beside any control given a message through SetError. The
    ''' message is stored in the provider per control, so one provider serves the whole form.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents LabelHeaterImprovementUpgradeOptions As System.Windows.Forms.Label
    Friend WithEvents GroupBoxHeatDistribution As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainerHeatingSystem As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerGeneral As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerAir As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerHotWater As System.Windows.Forms.SplitContainer
    Friend WithEvents QCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowBindingInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewShellComponentsByCategory As System.Windows.Forms.DataGridView
    Friend WithEvents ImprovementInputsControlDHW As ImprovementInputsControl
    Friend WithEvents ArithExpressionControlFloorArea As ArithExpressionControl
    Friend WithEvents RichTextBoxSOLNORIANotes As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBoxHomeownerNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents ImprovementInputsControlHeaterSetback As ImprovementInputsControl
    Friend WithEvents ImprovementInputsControlAirLeakage As ImprovementInputsControl
    Friend WithEvents GroupBoxDHWReplacement As System.Windows.Forms.GroupBox
    Friend WithEvents ArithExpressionControlEnVolume As ArithExpressionControl
    Friend WithEvents ButtonDeleteComponent As System.Windows.Forms.Button
    Friend WithEvents ImprovementInputsControlShellComponent As ImprovementInputsControl
    Friend WithEvents PanelShellComponentsList As System.Windows.Forms.Panel
    Friend WithEvents PanelShellInputs As System.Windows.Forms.Panel
    Friend WithEvents ShowFormSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so under Option Strict On reading it into a Double needs
    ''' an explicit conversion such as CDbl. Assigning a Value below Minimum or above Maximum in
    ''' code throws ArgumentOutOfRangeException, while typed input is clamped into that range.
    ''' </summary>
    Friend WithEvents NumericUpDownCeilingHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelRaterEmail As System.Windows.Forms.Label
    Friend WithEvents LabelRaterPhone As System.Windows.Forms.Label
    Friend WithEvents LabelRaterCityStateZip As System.Windows.Forms.Label
    Friend WithEvents LabelRaterAddress As System.Windows.Forms.Label
    Friend WithEvents LabelRaterCompany As System.Windows.Forms.Label
    Friend WithEvents LabelRaterName As System.Windows.Forms.Label
    Friend WithEvents TextBoxRaterAddress As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterCompany As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterEmail As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterPhone As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterCityStateZip As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRaterFax As System.Windows.Forms.TextBox
    Friend WithEvents LabelRaterFax As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting a DateTimePicker's Value outside MinDate to MaxDate throws
    ''' ArgumentOutOfRangeException. Value also carries a time of day, so comparisons of whole days
    ''' need its Date part.
    ''' </summary>
    Friend WithEvents DateTimePickerRatingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PanelShellComponentsListPlaceholder As System.Windows.Forms.Panel
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked when its link is clicked. Opening anything in response
    ''' is left to a handler.
    ''' </summary>
    Friend WithEvents LinkLabelGAMA As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelEnergyFactor2 As System.Windows.Forms.Label
    Friend WithEvents HeaterSelectionControlSpaceHeater As HeaterSelectionControl
    Friend WithEvents PanelHeaterInputs As System.Windows.Forms.Panel
    Friend WithEvents RTBSelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RTBZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabelAHRI As System.Windows.Forms.LinkLabel
    Friend WithEvents PrintInputsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArithExpressionControlGarageArea As ArithExpressionControl
    Friend WithEvents PanelMobileHomeSN As System.Windows.Forms.Panel
    Friend WithEvents PanelUnitLocation As System.Windows.Forms.Panel
    Friend WithEvents PanelNumLivingUnits As System.Windows.Forms.Panel
    Friend WithEvents PanelYearBuilt As System.Windows.Forms.Panel
    Friend WithEvents PanelNumBedrooms As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanelHouseType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ArithExpressionControlCommonWallArea As ArithExpressionControl
    Friend WithEvents PanelVentSystemDetails As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxVentSystemIsControllable As System.Windows.Forms.CheckBox
    Friend WithEvents NumericTextBoxVentSystemMaxFlowRate As NumericTextBox
    Friend WithEvents LabelVentSystemMaxFlowRate As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting a TabPage's Visible property does not remove its tab header. Hiding or showing a
    ''' whole tab in a TabControl takes removing it from TabPages and inserting it back, which
    ''' shifts the indexes of the pages after it.
    ''' </summary>
    Friend WithEvents TabCooling As System.Windows.Forms.TabPage
    Friend WithEvents PanelCoolingSystemDetails As System.Windows.Forms.Panel
    Friend WithEvents NumericTextBoxCoolingSystemSetpoint As NumericTextBox
    Friend WithEvents CheckBoxCoolingSystemIsPresent As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxCoolingSystem As System.Windows.Forms.GroupBox
    Friend WithEvents NumericTextBoxCoolingSystemSEER As NumericTextBox
    Friend WithEvents LabelCoolingSystemSEER As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCoolingSystemDistribution As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoolingSystemDistributionInConditionedSpace As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCoolingDistributionType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCoolingSystemDistributionType As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxVentSystemIsBalanced As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This is a public field, not a property, so any code can replace the Project this form works
    ''' on. Until something assigns it, the field is Nothing, and reading its members fails with a
    ''' NullReferenceException. Assigning it raises no event, so bound BindingSources keep whatever
    ''' DataSource they were last given.
    ''' </summary>
    Public ThisAkWarmProject As Project
    Private StatusText As String
    ''' <summary>
    ''' MDImain handles it to show the status text. RaiseEvent does nothing when no handler is
    ''' attached, so raising it early causes no error. The UpdateStatusTextEventHandler delegate
    ''' fixes the handler signature.
    ''' </summary>
    Friend Event UpdateStatusText As UpdateStatusTextEventHandler
    ''' <summary>
    ''' Date is a value type, so this field starts at Date.MinValue rather than Nothing. In VB,
    ''' comparing a Date with Nothing compares it against Date.MinValue, which tells an unassigned
    ''' value apart from a set one.
    ''' </summary>
    Private _ActiveEnergyLibraryVersion As Date

End Class
