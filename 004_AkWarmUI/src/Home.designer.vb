Partial Class Home
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControlHomeInputs = New System.Windows.Forms.TabControl
        Me.tabClient = New System.Windows.Forms.TabPage
        Me.SplitContainerClientTab = New System.Windows.Forms.SplitContainer
        Me.fraClientAddr = New System.Windows.Forms.GroupBox
        Me.TextBoxClientEmail = New System.Windows.Forms.TextBox
        Me.LabelClientEmail = New System.Windows.Forms.Label
        Me.chkSameAsHome = New System.Windows.Forms.CheckBox
        Me.txtClientAddr1 = New System.Windows.Forms.TextBox
        Me.txtClientAddr2 = New System.Windows.Forms.TextBox
        Me.txtClientZip = New System.Windows.Forms.TextBox
        Me.txtClientCity = New System.Windows.Forms.TextBox
        Me.txtClientState = New System.Windows.Forms.TextBox
        Me.txtClientPhone = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.fraHomeAddr = New System.Windows.Forms.GroupBox
        Me.ComboBoxHomeCity = New System.Windows.Forms.ComboBox
        Me.txtHomeZip = New System.Windows.Forms.MaskedTextBox
        Me.cboGasUtility = New System.Windows.Forms.ComboBox
        Me.cboElectricUtility = New System.Windows.Forms.ComboBox
        Me.cboReferenceCity = New System.Windows.Forms.ComboBox
        Me.txtHomeAddr = New System.Windows.Forms.TextBox
        Me.txtHomeState = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.fraClientName = New System.Windows.Forms.GroupBox
        Me.LabelClientFirst2 = New System.Windows.Forms.Label
        Me.LabelClientLast2 = New System.Windows.Forms.Label
        Me.txtClientFirst2 = New System.Windows.Forms.TextBox
        Me.txtClientLast2 = New System.Windows.Forms.TextBox
        Me.txtClientFirst = New System.Windows.Forms.TextBox
        Me.txtClientLast = New System.Windows.Forms.TextBox
        Me.LabelClientFirst = New System.Windows.Forms.Label
        Me.LabelClientLast = New System.Windows.Forms.Label
        Me.pnlRater = New System.Windows.Forms.GroupBox
        Me.TextBoxRaterFax = New System.Windows.Forms.TextBox
        Me.LabelRaterFax = New System.Windows.Forms.Label
        Me.TextBoxRaterEmail = New System.Windows.Forms.TextBox
        Me.TextBoxRaterPhone = New System.Windows.Forms.TextBox
        Me.TextBoxRaterCityStateZip = New System.Windows.Forms.TextBox
        Me.TextBoxRaterAddress = New System.Windows.Forms.TextBox
        Me.TextBoxRaterCompany = New System.Windows.Forms.TextBox
        Me.TextBoxRaterName = New System.Windows.Forms.TextBox
        Me.LabelRaterEmail = New System.Windows.Forms.Label
        Me.LabelRaterPhone = New System.Windows.Forms.Label
        Me.LabelRaterCityStateZip = New System.Windows.Forms.Label
        Me.LabelRaterAddress = New System.Windows.Forms.Label
        Me.LabelRaterCompany = New System.Windows.Forms.Label
        Me.LabelRaterName = New System.Windows.Forms.Label
        Me.ButtonSaveRaterToDefaults = New System.Windows.Forms.Button
        Me.fraRatingInfo = New System.Windows.Forms.GroupBox
        Me.DateTimePickerRatingDate = New System.Windows.Forms.DateTimePicker
        Me.cboRatingType = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.SplitContainerGeneral = New System.Windows.Forms.SplitContainer
        Me.fraOccupancy = New System.Windows.Forms.GroupBox
        Me.NumericTextBoxOccupants = New NumericTextBox
        Me.RadioGroupBoxOccupancy = New RadioGroupBox
        Me.optOccupancyRental = New System.Windows.Forms.RadioButton
        Me.optOccupancyOwner = New System.Windows.Forms.RadioButton
        Me._lbl_0 = New System.Windows.Forms.Label
        Me.fraHouseType = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanelHouseType = New System.Windows.Forms.TableLayoutPanel
        Me.PanelMobileHomeSN = New System.Windows.Forms.Panel
        Me.txtMobileSN = New System.Windows.Forms.TextBox
        Me.lblMobileSN = New System.Windows.Forms.Label
        Me.ArithExpressionControlCommonWallArea = New ArithExpressionControl
        Me.ArithExpressionControlFloorArea = New ArithExpressionControl
        Me.ArithExpressionControlGarageArea = New ArithExpressionControl
        Me.PanelNumBedrooms = New System.Windows.Forms.Panel
        Me.NumericTextBoxBedrooms = New NumericTextBox
        Me._lbl_5 = New System.Windows.Forms.Label
        Me.PanelYearBuilt = New System.Windows.Forms.Panel
        Me.NumericTextBoxYearBuilt = New NumericTextBox
        Me._lbl_3 = New System.Windows.Forms.Label
        Me.PanelNumLivingUnits = New System.Windows.Forms.Panel
        Me.NumericTextBoxLivingUnits = New NumericTextBox
        Me.lblLivingUnits = New System.Windows.Forms.Label
        Me.PanelUnitLocation = New System.Windows.Forms.Panel
        Me.cboUnitLoc = New System.Windows.Forms.ComboBox
        Me.lblUnitLoc = New System.Windows.Forms.Label
        Me.cboHouseType = New System.Windows.Forms.ComboBox
        Me._lbl_1 = New System.Windows.Forms.Label
        Me.RadioGroupBoxWindshielding = New RadioGroupBox
        Me.cmdShieldHelp = New System.Windows.Forms.Button
        Me.optExposed = New System.Windows.Forms.RadioButton
        Me.optAverage = New System.Windows.Forms.RadioButton
        Me.optShielded = New System.Windows.Forms.RadioButton
        Me.fraActualEnergy = New System.Windows.Forms.GroupBox
        Me.NumericTextBoxFuelCost = New NumericTextBox
        Me.NumericTextBoxElectricCost = New NumericTextBox
        Me._lbl_7 = New System.Windows.Forms.Label
        Me._lbl_6 = New System.Windows.Forms.Label
        Me.tabNotes = New System.Windows.Forms.TabControl
        Me.ContextMenuStripRichTextBox = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RTBUndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RTBCutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RTBCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RTBPasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.RTBSelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.RTBZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.RichTextBoxSOLNORIANotes = New System.Windows.Forms.RichTextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.RichTextBoxHomeownerNotes = New System.Windows.Forms.RichTextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BoilerplateSelectionControlGeneral = New BoilerplateSelectionControl
        Me.TabShell = New System.Windows.Forms.TabPage
        Me.PanelShellComponentsList = New System.Windows.Forms.Panel
        Me.ButtonAddNewShellComponent = New System.Windows.Forms.Button
        Me.ButtonAddGarage = New System.Windows.Forms.Button
        Me.ButtonDeleteComponent = New System.Windows.Forms.Button
        Me.DataGridViewShellComponentsByCategory = New System.Windows.Forms.DataGridView
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnComponentType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnComponentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnRValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelShellInputs = New System.Windows.Forms.Panel
        Me.PanelShellComponentsListPlaceholder = New System.Windows.Forms.Panel
        Me.ImprovementInputsControlShellComponent = New ImprovementInputsControl
        Me.TabAir = New System.Windows.Forms.TabPage
        Me.SplitContainerAir = New System.Windows.Forms.SplitContainer
        Me.NumericUpDownCeilingHeight = New System.Windows.Forms.NumericUpDown
        Me.LabelCeilingHeight = New System.Windows.Forms.Label
        Me.RadioGroupBoxVentilationSystemType = New RadioGroupBox
        Me.PanelVentSystemDetails = New System.Windows.Forms.Panel
        Me.CheckBoxVentSystemIsBalanced = New System.Windows.Forms.CheckBox
        Me.CheckBoxVentSystemIsControllable = New System.Windows.Forms.CheckBox
        Me.NumericTextBoxVentSystemMaxFlowRate = New NumericTextBox
        Me.LabelVentSystemMaxFlowRate = New System.Windows.Forms.Label
        Me.optVentTypeHRV = New System.Windows.Forms.RadioButton
        Me.optVentTypeNoHRV = New System.Windows.Forms.RadioButton
        Me.optVentTypeNone = New System.Windows.Forms.RadioButton
        Me.LabelCeilingHeightFeet = New System.Windows.Forms.Label
        Me.cmdHtHelp = New System.Windows.Forms.Button
        Me.fraEnergyBlower = New System.Windows.Forms.GroupBox
        Me.TextBoxEnACH = New System.Windows.Forms.TextBox
        Me.NumericTextBoxCFM50 = New NumericTextBox
        Me.ArithExpressionControlEnVolume = New ArithExpressionControl
        Me.RadioGroupBoxBlowerTestOrEst = New RadioGroupBox
        Me.optACEstimated = New System.Windows.Forms.RadioButton
        Me.optACBlowerTest = New System.Windows.Forms.RadioButton
        Me.LabelAirChanges = New System.Windows.Forms.Label
        Me.GroupBoxVentilationImprovements = New System.Windows.Forms.GroupBox
        Me.ImprovementInputsControlVentilationImprovements = New ImprovementInputsControl
        Me.GroupBoxAirImprovements = New System.Windows.Forms.GroupBox
        Me.PanelAirLeakageImprovementInputs = New System.Windows.Forms.Panel
        Me.NumericTextBoxAirReduction = New NumericTextBox
        Me.NumericTextBoxAirCost = New NumericTextBox
        Me.lblAirReduction = New System.Windows.Forms.Label
        Me.lblAirCost = New System.Windows.Forms.Label
        Me.ImprovementInputsControlAirLeakage = New ImprovementInputsControl
        Me.TabHeater = New System.Windows.Forms.TabPage
        Me.NumericTextBoxHtgSetpoint = New NumericTextBox
        Me.ImprovementInputsControlHeaterSetback = New ImprovementInputsControl
        Me.RadioGroupBoxNightSetbackThermostat = New RadioGroupBox
        Me.optSetbackAll = New System.Windows.Forms.RadioButton
        Me.optSetbackHalf = New System.Windows.Forms.RadioButton
        Me.optSetbackNone = New System.Windows.Forms.RadioButton
        Me.TabControlHeaters = New System.Windows.Forms.TabControl
        Me.TabPagePrimaryHeater = New System.Windows.Forms.TabPage
        Me.SplitContainerHeatingSystem = New System.Windows.Forms.SplitContainer
        Me.lblEquipType = New System.Windows.Forms.Label
        Me.HeaterSelectionControlSpaceHeater = New HeaterSelectionControl
        Me.LabelHeaterFuelType = New System.Windows.Forms.Label
        Me.cboHeaterFuel = New System.Windows.Forms.ComboBox
        Me.PanelHeaterInputs = New System.Windows.Forms.Panel
        Me.LinkLabelAHRI = New System.Windows.Forms.LinkLabel
        Me.NumericTextBoxAFUE = New NumericTextBox
        Me.NumericTextBoxCombustEffic = New NumericTextBox
        Me.lblAFUEpct = New System.Windows.Forms.Label
        Me.lblCombustPct = New System.Windows.Forms.Label
        Me.lblAFUE = New System.Windows.Forms.Label
        Me.lblCombustEffic = New System.Windows.Forms.Label
        Me.GroupBoxHeaterUpgradeDevicesPresent = New System.Windows.Forms.GroupBox
        Me.CheckedListBoxHeaterInstalledUpgrades = New System.Windows.Forms.CheckedListBox
        Me.RadioGroupBoxHeaterLoad = New RadioGroupBox
        Me.optHeaterUseModerate = New System.Windows.Forms.RadioButton
        Me.optHeaterUseSmall = New System.Windows.Forms.RadioButton
        Me.optHeaterUseSome = New System.Windows.Forms.RadioButton
        Me.PanelHeaterImprovements = New System.Windows.Forms.Panel
        Me.RadioGroupBoxHeaterImprovementType = New RadioGroupBox
        Me.optHeaterImproveTypeNew = New System.Windows.Forms.RadioButton
        Me.optImproveTypeNone = New System.Windows.Forms.RadioButton
        Me.optImproveTypeUpgrade = New System.Windows.Forms.RadioButton
        Me.PanelHeatingSystemUpgrade = New System.Windows.Forms.Panel
        Me.LabelHeaterImprovementUpgradeOptions = New System.Windows.Forms.Label
        Me.DataGridViewHeaterUpgradeImprovements = New System.Windows.Forms.DataGridView
        Me.ColumnUpgradeDevice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnEvaluate = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColumnDetails = New System.Windows.Forms.DataGridViewButtonColumn
        Me.PanelHeatingSystemReplacement = New System.Windows.Forms.Panel
        Me.ImprovementInputsControlNewHeater = New ImprovementInputsControl
        Me.GroupBoxHeatDistribution = New System.Windows.Forms.GroupBox
        Me.LabelHeatDistributionSummary = New System.Windows.Forms.Label
        Me.ButtonEditHeatDistribution = New System.Windows.Forms.Button
        Me.TabPageSecondaryHeater = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabHotWater = New System.Windows.Forms.TabPage
        Me.SplitContainerHotWater = New System.Windows.Forms.SplitContainer
        Me.fraHotWaterHeater = New System.Windows.Forms.GroupBox
        Me.pnlDHWinfo = New System.Windows.Forms.Panel
        Me.NumericTextBoxEnergyFactor = New NumericTextBox
        Me.GroupBoxDHWReplacement = New System.Windows.Forms.GroupBox
        Me.ImprovementInputsControlDHW = New ImprovementInputsControl
        Me.HeaterSelectionControlDHW = New HeaterSelectionControl
        Me.LinkLabelGAMA = New System.Windows.Forms.LinkLabel
        Me.LabelEnergyFactor2 = New System.Windows.Forms.Label
        Me.RadioGroupBoxDHWLocation = New RadioGroupBox
        Me.optDHWLocUnCond = New System.Windows.Forms.RadioButton
        Me.optDWHLocSemiCond = New System.Windows.Forms.RadioButton
        Me.optDHWLocConditioned = New System.Windows.Forms.RadioButton
        Me.chkBlanket = New System.Windows.Forms.CheckBox
        Me.lblEnergyFactor = New System.Windows.Forms.Label
        Me.LabelDHWEquipType = New System.Windows.Forms.Label
        Me.ComboBoxDHWFuelType = New System.Windows.Forms.ComboBox
        Me.LabelDHWFuelType = New System.Windows.Forms.Label
        Me.fraOtherMajor = New System.Windows.Forms.GroupBox
        Me.RadioGroupBoxRange = New RadioGroupBox
        Me.optRangePropane = New System.Windows.Forms.RadioButton
        Me.optRangeGas = New System.Windows.Forms.RadioButton
        Me.optRangeNone = New System.Windows.Forms.RadioButton
        Me.optRangeElectric = New System.Windows.Forms.RadioButton
        Me.RadioGroupBoxDryer = New RadioGroupBox
        Me.optDryerNone = New System.Windows.Forms.RadioButton
        Me.optDryerPropane = New System.Windows.Forms.RadioButton
        Me.optDryerElectric = New System.Windows.Forms.RadioButton
        Me.optDryerGas = New System.Windows.Forms.RadioButton
        Me.RadioGroupBoxMiscElectricUse = New RadioGroupBox
        Me.optOtherUseHigh = New System.Windows.Forms.RadioButton
        Me.lblMiscElec = New System.Windows.Forms.Label
        Me.optOtherUseAverage = New System.Windows.Forms.RadioButton
        Me.optOtherUseLow = New System.Windows.Forms.RadioButton
        Me.TabCooling = New System.Windows.Forms.TabPage
        Me.GroupBoxCoolingSystem = New System.Windows.Forms.GroupBox
        Me.PanelCoolingSystemDetails = New System.Windows.Forms.Panel
        Me.GroupBoxCoolingSystemDistribution = New System.Windows.Forms.GroupBox
        Me.ComboBoxCoolingSystemDistributionType = New System.Windows.Forms.ComboBox
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace = New System.Windows.Forms.CheckBox
        Me.LabelCoolingDistributionType = New System.Windows.Forms.Label
        Me.NumericTextBoxCoolingSystemSEER = New NumericTextBox
        Me.LabelCoolingSystemSEER = New System.Windows.Forms.Label
        Me.NumericTextBoxCoolingSystemSetpoint = New NumericTextBox
        Me.LabelCoolingSystemSetpoint = New System.Windows.Forms.Label
        Me.CheckBoxCoolingSystemIsPresent = New System.Windows.Forms.CheckBox
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.ToolTipHints = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingToShellComponents = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingToHome = New System.Windows.Forms.BindingSource(Me.components)
        Me.HomeMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowBindingInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFormSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RaiseAnErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFileDebugInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BindingToHeaters = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingToDHWHeaters = New System.Windows.Forms.BindingSource(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.CalculationResultsControlHome = New CalculationResultsControl
        Me.TabControlHomeInputs.SuspendLayout()
        Me.tabClient.SuspendLayout()
        Me.SplitContainerClientTab.Panel1.SuspendLayout()
        Me.SplitContainerClientTab.Panel2.SuspendLayout()
        Me.SplitContainerClientTab.SuspendLayout()
        Me.fraClientAddr.SuspendLayout()
        Me.fraHomeAddr.SuspendLayout()
        Me.fraClientName.SuspendLayout()
        Me.pnlRater.SuspendLayout()
        Me.fraRatingInfo.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.SplitContainerGeneral.Panel1.SuspendLayout()
        Me.SplitContainerGeneral.Panel2.SuspendLayout()
        Me.SplitContainerGeneral.SuspendLayout()
        Me.fraOccupancy.SuspendLayout()
        Me.RadioGroupBoxOccupancy.SuspendLayout()
        Me.fraHouseType.SuspendLayout()
        Me.TableLayoutPanelHouseType.SuspendLayout()
        Me.PanelMobileHomeSN.SuspendLayout()
        Me.PanelNumBedrooms.SuspendLayout()
        Me.PanelYearBuilt.SuspendLayout()
        Me.PanelNumLivingUnits.SuspendLayout()
        Me.PanelUnitLocation.SuspendLayout()
        Me.RadioGroupBoxWindshielding.SuspendLayout()
        Me.fraActualEnergy.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.ContextMenuStripRichTextBox.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabShell.SuspendLayout()
        Me.PanelShellComponentsList.SuspendLayout()
        CType(Me.DataGridViewShellComponentsByCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAir.SuspendLayout()
        Me.SplitContainerAir.Panel1.SuspendLayout()
        Me.SplitContainerAir.Panel2.SuspendLayout()
        Me.SplitContainerAir.SuspendLayout()
        CType(Me.NumericUpDownCeilingHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadioGroupBoxVentilationSystemType.SuspendLayout()
        Me.PanelVentSystemDetails.SuspendLayout()
        Me.fraEnergyBlower.SuspendLayout()
        Me.RadioGroupBoxBlowerTestOrEst.SuspendLayout()
        Me.GroupBoxVentilationImprovements.SuspendLayout()
        Me.GroupBoxAirImprovements.SuspendLayout()
        Me.PanelAirLeakageImprovementInputs.SuspendLayout()
        Me.TabHeater.SuspendLayout()
        Me.RadioGroupBoxNightSetbackThermostat.SuspendLayout()
        Me.TabControlHeaters.SuspendLayout()
        Me.TabPagePrimaryHeater.SuspendLayout()
        Me.SplitContainerHeatingSystem.Panel1.SuspendLayout()
        Me.SplitContainerHeatingSystem.Panel2.SuspendLayout()
        Me.SplitContainerHeatingSystem.SuspendLayout()
        Me.PanelHeaterInputs.SuspendLayout()
        Me.GroupBoxHeaterUpgradeDevicesPresent.SuspendLayout()
        Me.RadioGroupBoxHeaterLoad.SuspendLayout()
        Me.PanelHeaterImprovements.SuspendLayout()
        Me.RadioGroupBoxHeaterImprovementType.SuspendLayout()
        Me.PanelHeatingSystemUpgrade.SuspendLayout()
        CType(Me.DataGridViewHeaterUpgradeImprovements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHeatingSystemReplacement.SuspendLayout()
        Me.GroupBoxHeatDistribution.SuspendLayout()
        Me.TabHotWater.SuspendLayout()
        Me.SplitContainerHotWater.Panel1.SuspendLayout()
        Me.SplitContainerHotWater.Panel2.SuspendLayout()
        Me.SplitContainerHotWater.SuspendLayout()
        Me.fraHotWaterHeater.SuspendLayout()
        Me.pnlDHWinfo.SuspendLayout()
        Me.GroupBoxDHWReplacement.SuspendLayout()
        Me.RadioGroupBoxDHWLocation.SuspendLayout()
        Me.fraOtherMajor.SuspendLayout()
        Me.RadioGroupBoxRange.SuspendLayout()
        Me.RadioGroupBoxDryer.SuspendLayout()
        Me.RadioGroupBoxMiscElectricUse.SuspendLayout()
        Me.TabCooling.SuspendLayout()
        Me.GroupBoxCoolingSystem.SuspendLayout()
        Me.PanelCoolingSystemDetails.SuspendLayout()
        Me.GroupBoxCoolingSystemDistribution.SuspendLayout()
        CType(Me.BindingToShellComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingToHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HomeMenuStrip.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingToHeaters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingToDHWHeaters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlHomeInputs
        '
        Me.TabControlHomeInputs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControlHomeInputs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControlHomeInputs.Controls.Add(Me.tabClient)
        Me.TabControlHomeInputs.Controls.Add(Me.tabGeneral)
        Me.TabControlHomeInputs.Controls.Add(Me.TabShell)
        Me.TabControlHomeInputs.Controls.Add(Me.TabAir)
        Me.TabControlHomeInputs.Controls.Add(Me.TabHeater)
        Me.TabControlHomeInputs.Controls.Add(Me.TabHotWater)
        Me.TabControlHomeInputs.Controls.Add(Me.TabCooling)
        Me.TabControlHomeInputs.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpNavigator(Me.TabControlHomeInputs, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.TabControlHomeInputs.ItemSize = New System.Drawing.Size(60, 32)
        Me.TabControlHomeInputs.Location = New System.Drawing.Point(0, 7)
        Me.TabControlHomeInputs.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControlHomeInputs.MinimumSize = New System.Drawing.Size(900, 600)
        Me.TabControlHomeInputs.Name = "TabControlHomeInputs"
        Me.TabControlHomeInputs.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControlHomeInputs, True)
        Me.TabControlHomeInputs.Size = New System.Drawing.Size(1000, 645)
        Me.TabControlHomeInputs.TabIndex = 0
        '
        'tabClient
        '
        Me.tabClient.AutoScroll = True
        Me.tabClient.Controls.Add(Me.SplitContainerClientTab)
        Me.tabClient.Location = New System.Drawing.Point(4, 36)
        Me.tabClient.Margin = New System.Windows.Forms.Padding(4)
        Me.tabClient.Name = "tabClient"
        Me.tabClient.Padding = New System.Windows.Forms.Padding(4)
        Me.tabClient.Size = New System.Drawing.Size(992, 605)
        Me.tabClient.TabIndex = 0
        Me.tabClient.Text = "Client"
        Me.tabClient.UseVisualStyleBackColor = True
        '
        'SplitContainerClientTab
        '
        Me.SplitContainerClientTab.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainerClientTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerClientTab.IsSplitterFixed = True
        Me.SplitContainerClientTab.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerClientTab.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerClientTab.Name = "SplitContainerClientTab"
        '
        'SplitContainerClientTab.Panel1
        '
        Me.SplitContainerClientTab.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerClientTab.Panel1.Controls.Add(Me.fraClientAddr)
        Me.SplitContainerClientTab.Panel1.Controls.Add(Me.fraHomeAddr)
        Me.SplitContainerClientTab.Panel1.Controls.Add(Me.fraClientName)
        Me.SplitContainerClientTab.Panel1MinSize = 50
        '
        'SplitContainerClientTab.Panel2
        '
        Me.SplitContainerClientTab.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerClientTab.Panel2.Controls.Add(Me.pnlRater)
        Me.SplitContainerClientTab.Panel2.Controls.Add(Me.fraRatingInfo)
        Me.SplitContainerClientTab.Panel2MinSize = 50
        Me.SplitContainerClientTab.Size = New System.Drawing.Size(984, 597)
        Me.SplitContainerClientTab.SplitterDistance = 486
        Me.SplitContainerClientTab.SplitterWidth = 1
        Me.SplitContainerClientTab.TabIndex = 0
        '
        'fraClientAddr
        '
        Me.fraClientAddr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraClientAddr.BackColor = System.Drawing.SystemColors.Control
        Me.fraClientAddr.Controls.Add(Me.TextBoxClientEmail)
        Me.fraClientAddr.Controls.Add(Me.LabelClientEmail)
        Me.fraClientAddr.Controls.Add(Me.chkSameAsHome)
        Me.fraClientAddr.Controls.Add(Me.txtClientAddr1)
        Me.fraClientAddr.Controls.Add(Me.txtClientAddr2)
        Me.fraClientAddr.Controls.Add(Me.txtClientZip)
        Me.fraClientAddr.Controls.Add(Me.txtClientCity)
        Me.fraClientAddr.Controls.Add(Me.txtClientState)
        Me.fraClientAddr.Controls.Add(Me.txtClientPhone)
        Me.fraClientAddr.Controls.Add(Me.Label43)
        Me.fraClientAddr.Controls.Add(Me.Label44)
        Me.fraClientAddr.Controls.Add(Me.Label45)
        Me.fraClientAddr.Controls.Add(Me.Label46)
        Me.fraClientAddr.Controls.Add(Me.Label47)
        Me.fraClientAddr.Controls.Add(Me.Label48)
        Me.fraClientAddr.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraClientAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraClientAddr.Location = New System.Drawing.Point(4, 366)
        Me.fraClientAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.fraClientAddr.Name = "fraClientAddr"
        Me.fraClientAddr.Padding = New System.Windows.Forms.Padding(0)
        Me.fraClientAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraClientAddr.Size = New System.Drawing.Size(478, 215)
        Me.fraClientAddr.TabIndex = 2
        Me.fraClientAddr.TabStop = False
        Me.fraClientAddr.Text = "Client Mailing Address"
        '
        'TextBoxClientEmail
        '
        Me.TextBoxClientEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxClientEmail.Location = New System.Drawing.Point(61, 176)
        Me.TextBoxClientEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxClientEmail.Name = "TextBoxClientEmail"
        Me.TextBoxClientEmail.Size = New System.Drawing.Size(360, 22)
        Me.TextBoxClientEmail.TabIndex = 14
        '
        'LabelClientEmail
        '
        Me.LabelClientEmail.AutoSize = True
        Me.LabelClientEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClientEmail.Location = New System.Drawing.Point(8, 180)
        Me.LabelClientEmail.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelClientEmail.Name = "LabelClientEmail"
        Me.LabelClientEmail.Size = New System.Drawing.Size(38, 14)
        Me.LabelClientEmail.TabIndex = 13
        Me.LabelClientEmail.Text = "Email:"
        '
        'chkSameAsHome
        '
        Me.chkSameAsHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSameAsHome.AutoSize = True
        Me.chkSameAsHome.BackColor = System.Drawing.SystemColors.Control
        Me.chkSameAsHome.Checked = True
        Me.chkSameAsHome.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSameAsHome.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSameAsHome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSameAsHome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSameAsHome.Location = New System.Drawing.Point(315, -1)
        Me.chkSameAsHome.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSameAsHome.Name = "chkSameAsHome"
        Me.chkSameAsHome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSameAsHome.Size = New System.Drawing.Size(154, 18)
        Me.chkSameAsHome.TabIndex = 0
        Me.chkSameAsHome.Text = "Sa&me as Home Address"
        Me.chkSameAsHome.UseVisualStyleBackColor = False
        '
        'txtClientAddr1
        '
        Me.txtClientAddr1.AcceptsReturn = True
        Me.txtClientAddr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientAddr1.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientAddr1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientAddr1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientAddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientAddr1.Location = New System.Drawing.Point(119, 37)
        Me.txtClientAddr1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientAddr1.MaxLength = 0
        Me.txtClientAddr1.Name = "txtClientAddr1"
        Me.txtClientAddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientAddr1.Size = New System.Drawing.Size(349, 22)
        Me.txtClientAddr1.TabIndex = 2
        '
        'txtClientAddr2
        '
        Me.txtClientAddr2.AcceptsReturn = True
        Me.txtClientAddr2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientAddr2.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientAddr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientAddr2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientAddr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientAddr2.Location = New System.Drawing.Point(119, 71)
        Me.txtClientAddr2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientAddr2.MaxLength = 0
        Me.txtClientAddr2.Name = "txtClientAddr2"
        Me.txtClientAddr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientAddr2.Size = New System.Drawing.Size(349, 22)
        Me.txtClientAddr2.TabIndex = 4
        '
        'txtClientZip
        '
        Me.txtClientZip.AcceptsReturn = True
        Me.txtClientZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientZip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientZip.Location = New System.Drawing.Point(140, 140)
        Me.txtClientZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientZip.MaxLength = 0
        Me.txtClientZip.Name = "txtClientZip"
        Me.txtClientZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientZip.Size = New System.Drawing.Size(88, 22)
        Me.txtClientZip.TabIndex = 10
        '
        'txtClientCity
        '
        Me.txtClientCity.AcceptsReturn = True
        Me.txtClientCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientCity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientCity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientCity.Location = New System.Drawing.Point(71, 104)
        Me.txtClientCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientCity.MaxLength = 0
        Me.txtClientCity.Name = "txtClientCity"
        Me.txtClientCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientCity.Size = New System.Drawing.Size(269, 22)
        Me.txtClientCity.TabIndex = 6
        '
        'txtClientState
        '
        Me.txtClientState.AcceptsReturn = True
        Me.txtClientState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientState.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientState.Location = New System.Drawing.Point(427, 104)
        Me.txtClientState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientState.MaxLength = 0
        Me.txtClientState.Name = "txtClientState"
        Me.txtClientState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientState.Size = New System.Drawing.Size(40, 22)
        Me.txtClientState.TabIndex = 8
        '
        'txtClientPhone
        '
        Me.txtClientPhone.AcceptsReturn = True
        Me.txtClientPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientPhone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientPhone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientPhone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientPhone.Location = New System.Drawing.Point(299, 140)
        Me.txtClientPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientPhone.MaxLength = 0
        Me.txtClientPhone.Name = "txtClientPhone"
        Me.txtClientPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientPhone.Size = New System.Drawing.Size(179, 22)
        Me.txtClientPhone.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(237, 144)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(46, 14)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "&Phone:"
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(379, 108)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(41, 14)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "State:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label45.Location = New System.Drawing.Point(7, 108)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(31, 14)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "City:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(8, 145)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(107, 14)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Z&ip Code, 5 Digits:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(7, 74)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(82, 14)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Address Ln 2:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(7, 42)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(82, 14)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Address Ln 1:"
        '
        'fraHomeAddr
        '
        Me.fraHomeAddr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraHomeAddr.BackColor = System.Drawing.SystemColors.Control
        Me.fraHomeAddr.Controls.Add(Me.ComboBoxHomeCity)
        Me.fraHomeAddr.Controls.Add(Me.txtHomeZip)
        Me.fraHomeAddr.Controls.Add(Me.cboGasUtility)
        Me.fraHomeAddr.Controls.Add(Me.cboElectricUtility)
        Me.fraHomeAddr.Controls.Add(Me.cboReferenceCity)
        Me.fraHomeAddr.Controls.Add(Me.txtHomeAddr)
        Me.fraHomeAddr.Controls.Add(Me.txtHomeState)
        Me.fraHomeAddr.Controls.Add(Me.Label51)
        Me.fraHomeAddr.Controls.Add(Me.Label52)
        Me.fraHomeAddr.Controls.Add(Me.Label53)
        Me.fraHomeAddr.Controls.Add(Me.Label54)
        Me.fraHomeAddr.Controls.Add(Me.Label55)
        Me.fraHomeAddr.Controls.Add(Me.Label56)
        Me.fraHomeAddr.Controls.Add(Me.Label57)
        Me.fraHomeAddr.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHomeAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHomeAddr.Location = New System.Drawing.Point(4, 112)
        Me.fraHomeAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.fraHomeAddr.Name = "fraHomeAddr"
        Me.fraHomeAddr.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.fraHomeAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHomeAddr.Size = New System.Drawing.Size(478, 246)
        Me.fraHomeAddr.TabIndex = 1
        Me.fraHomeAddr.TabStop = False
        Me.fraHomeAddr.Text = "Home Location"
        '
        'ComboBoxHomeCity
        '
        Me.ComboBoxHomeCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxHomeCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxHomeCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxHomeCity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxHomeCity.FormattingEnabled = True
        Me.ComboBoxHomeCity.Location = New System.Drawing.Point(53, 100)
        Me.ComboBoxHomeCity.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxHomeCity.Name = "ComboBoxHomeCity"
        Me.ComboBoxHomeCity.Size = New System.Drawing.Size(289, 22)
        Me.ComboBoxHomeCity.TabIndex = 5
        '
        'txtHomeZip
        '
        Me.txtHomeZip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeZip.HidePromptOnLeave = True
        Me.txtHomeZip.Location = New System.Drawing.Point(136, 66)
        Me.txtHomeZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHomeZip.Mask = "\9\9000"
        Me.txtHomeZip.Name = "txtHomeZip"
        Me.txtHomeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtHomeZip.Size = New System.Drawing.Size(64, 22)
        Me.txtHomeZip.TabIndex = 3
        '
        'cboGasUtility
        '
        Me.cboGasUtility.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGasUtility.BackColor = System.Drawing.SystemColors.Window
        Me.cboGasUtility.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboGasUtility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGasUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGasUtility.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboGasUtility.Location = New System.Drawing.Point(136, 205)
        Me.cboGasUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGasUtility.Name = "cboGasUtility"
        Me.cboGasUtility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboGasUtility.Size = New System.Drawing.Size(318, 22)
        Me.cboGasUtility.TabIndex = 13
        '
        'cboElectricUtility
        '
        Me.cboElectricUtility.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboElectricUtility.BackColor = System.Drawing.SystemColors.Window
        Me.cboElectricUtility.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboElectricUtility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElectricUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboElectricUtility.ForeColor = System.Drawing.Color.Black
        Me.cboElectricUtility.Location = New System.Drawing.Point(136, 172)
        Me.cboElectricUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.cboElectricUtility.Name = "cboElectricUtility"
        Me.cboElectricUtility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboElectricUtility.Size = New System.Drawing.Size(318, 22)
        Me.cboElectricUtility.TabIndex = 11
        '
        'cboReferenceCity
        '
        Me.cboReferenceCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReferenceCity.BackColor = System.Drawing.SystemColors.Window
        Me.cboReferenceCity.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboReferenceCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReferenceCity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReferenceCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboReferenceCity.Location = New System.Drawing.Point(136, 138)
        Me.cboReferenceCity.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReferenceCity.Name = "cboReferenceCity"
        Me.cboReferenceCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboReferenceCity.Size = New System.Drawing.Size(318, 22)
        Me.cboReferenceCity.TabIndex = 9
        '
        'txtHomeAddr
        '
        Me.txtHomeAddr.AcceptsReturn = True
        Me.txtHomeAddr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHomeAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtHomeAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHomeAddr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHomeAddr.Location = New System.Drawing.Point(88, 29)
        Me.txtHomeAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHomeAddr.MaxLength = 0
        Me.txtHomeAddr.Name = "txtHomeAddr"
        Me.txtHomeAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHomeAddr.Size = New System.Drawing.Size(366, 22)
        Me.txtHomeAddr.TabIndex = 1
        '
        'txtHomeState
        '
        Me.txtHomeState.AcceptsReturn = True
        Me.txtHomeState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHomeState.BackColor = System.Drawing.SystemColors.Window
        Me.txtHomeState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHomeState.Enabled = False
        Me.txtHomeState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHomeState.Location = New System.Drawing.Point(414, 100)
        Me.txtHomeState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHomeState.MaxLength = 0
        Me.txtHomeState.Name = "txtHomeState"
        Me.txtHomeState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHomeState.Size = New System.Drawing.Size(40, 22)
        Me.txtHomeState.TabIndex = 7
        Me.txtHomeState.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label51.Location = New System.Drawing.Point(8, 209)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(92, 14)
        Me.Label51.TabIndex = 12
        Me.Label51.Text = "Nat'l Gas Utility:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label52.Location = New System.Drawing.Point(8, 176)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(84, 14)
        Me.Label52.TabIndex = 10
        Me.Label52.Text = "Electric Utility:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label53.Location = New System.Drawing.Point(8, 143)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(91, 14)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Reference &City:"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label54.Location = New System.Drawing.Point(366, 104)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(41, 14)
        Me.Label54.TabIndex = 6
        Me.Label54.Text = "State:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label55.Location = New System.Drawing.Point(8, 104)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
