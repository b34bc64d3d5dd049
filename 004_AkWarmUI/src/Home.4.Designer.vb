Partial Class Home
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Home))
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'LabelHeaterImprovementUpgradeOptions
        '
        Me.LabelHeaterImprovementUpgradeOptions.Location = New System.Drawing.Point(0, 0)
        Me.LabelHeaterImprovementUpgradeOptions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHeaterImprovementUpgradeOptions.Name = "LabelHeaterImprovementUpgradeOptions"
        Me.LabelHeaterImprovementUpgradeOptions.Size = New System.Drawing.Size(213, 14)
        Me.LabelHeaterImprovementUpgradeOptions.TabIndex = 0
        Me.LabelHeaterImprovementUpgradeOptions.Text = "P&ossible Upgrades to Existing System:"
        '
        'DataGridViewHeaterUpgradeImprovements
        '
        Me.DataGridViewHeaterUpgradeImprovements.AllowUserToAddRows = False
        Me.DataGridViewHeaterUpgradeImprovements.AllowUserToDeleteRows = False
        Me.DataGridViewHeaterUpgradeImprovements.AllowUserToResizeColumns = False
        Me.DataGridViewHeaterUpgradeImprovements.AllowUserToResizeRows = False
        Me.DataGridViewHeaterUpgradeImprovements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridViewHeaterUpgradeImprovements.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridViewHeaterUpgradeImprovements.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewHeaterUpgradeImprovements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewHeaterUpgradeImprovements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnUpgradeDevice, Me.ColumnEvaluate, Me.ColumnDetails})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewHeaterUpgradeImprovements.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewHeaterUpgradeImprovements.Location = New System.Drawing.Point(0, 24)
        Me.DataGridViewHeaterUpgradeImprovements.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewHeaterUpgradeImprovements.MultiSelect = False
        Me.DataGridViewHeaterUpgradeImprovements.Name = "DataGridViewHeaterUpgradeImprovements"
        Me.DataGridViewHeaterUpgradeImprovements.RowHeadersVisible = False
        Me.DataGridViewHeaterUpgradeImprovements.RowTemplate.Height = 24
        Me.DataGridViewHeaterUpgradeImprovements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewHeaterUpgradeImprovements.ShowEditingIcon = False
        Me.DataGridViewHeaterUpgradeImprovements.Size = New System.Drawing.Size(456, 148)
        Me.DataGridViewHeaterUpgradeImprovements.TabIndex = 1
        '
        'ColumnUpgradeDevice
        '
        Me.ColumnUpgradeDevice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnUpgradeDevice.HeaderText = "Upgrade Device"
        Me.ColumnUpgradeDevice.Name = "ColumnUpgradeDevice"
        Me.ColumnUpgradeDevice.ReadOnly = True
        Me.ColumnUpgradeDevice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnEvaluate
        '
        Me.ColumnEvaluate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColumnEvaluate.HeaderText = "Evaluate?"
        Me.ColumnEvaluate.Name = "ColumnEvaluate"
        Me.ColumnEvaluate.Width = 65
        '
        'ColumnDetails
        '
        Me.ColumnDetails.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColumnDetails.HeaderText = "Details"
        Me.ColumnDetails.Name = "ColumnDetails"
        Me.ColumnDetails.ReadOnly = True
        Me.ColumnDetails.Width = 48
        '
        'PanelHeatingSystemReplacement
        '
        Me.PanelHeatingSystemReplacement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelHeatingSystemReplacement.Controls.Add(Me.ImprovementInputsControlNewHeater)
        Me.PanelHeatingSystemReplacement.Location = New System.Drawing.Point(13, 124)
        Me.PanelHeatingSystemReplacement.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelHeatingSystemReplacement.Name = "PanelHeatingSystemReplacement"
        Me.PanelHeatingSystemReplacement.Size = New System.Drawing.Size(450, 166)
        Me.PanelHeatingSystemReplacement.TabIndex = 2
        Me.PanelHeatingSystemReplacement.Visible = False
        '
        'ImprovementInputsControlNewHeater
        '
        Me.ImprovementInputsControlNewHeater.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlNewHeater.BoilerplateCategory = "htgreplace"
        Me.ImprovementInputsControlNewHeater.Datasource = Nothing
        Me.ImprovementInputsControlNewHeater.DisplayMember = ""
        Me.ImprovementInputsControlNewHeater.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImprovementInputsControlNewHeater.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlNewHeater.IDLabel = "Type of New System to Evaluate:"
        Me.ImprovementInputsControlNewHeater.ImprovementInputs = CType(resources.GetObject("ImprovementInputsControlNewHeater.ImprovementInputs"), Object)
        Me.ImprovementInputsControlNewHeater.Location = New System.Drawing.Point(0, 0)
        Me.ImprovementInputsControlNewHeater.Margin = New System.Windows.Forms.Padding(4)
        Me.ImprovementInputsControlNewHeater.MinimumSize = New System.Drawing.Size(299, 140)
        Me.ImprovementInputsControlNewHeater.Name = "ImprovementInputsControlNewHeater"
        Me.ImprovementInputsControlNewHeater.SelectedIndex = -1
        Me.ImprovementInputsControlNewHeater.Size = New System.Drawing.Size(450, 166)
        Me.ImprovementInputsControlNewHeater.TabIndex = 0
        Me.ImprovementInputsControlNewHeater.ValueMember = ""
        '
        'GroupBoxHeatDistribution
        '
        Me.GroupBoxHeatDistribution.Controls.Add(Me.LabelHeatDistributionSummary)
        Me.GroupBoxHeatDistribution.Controls.Add(Me.ButtonEditHeatDistribution)
        Me.GroupBoxHeatDistribution.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHeatDistribution.Location = New System.Drawing.Point(21, 12)
        Me.GroupBoxHeatDistribution.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxHeatDistribution.Name = "GroupBoxHeatDistribution"
        Me.GroupBoxHeatDistribution.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxHeatDistribution.Size = New System.Drawing.Size(429, 104)
        Me.GroupBoxHeatDistribution.TabIndex = 0
        Me.GroupBoxHeatDistribution.TabStop = False
        Me.GroupBoxHeatDistribution.Text = "Heat &Distribution:"
        Me.GroupBoxHeatDistribution.Visible = False
        '
        'LabelHeatDistributionSummary
        '
        Me.LabelHeatDistributionSummary.AutoSize = True
        Me.LabelHeatDistributionSummary.Location = New System.Drawing.Point(8, 22)
        Me.LabelHeatDistributionSummary.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHeatDistributionSummary.Name = "LabelHeatDistributionSummary"
        Me.LabelHeatDistributionSummary.Size = New System.Drawing.Size(172, 56)
        Me.LabelHeatDistributionSummary.TabIndex = 0
        Me.LabelHeatDistributionSummary.Text = "LabelHeatDistributionSummary" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  -Line2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  -Line3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  -Line4"
        '
        'ButtonEditHeatDistribution
        '
        Me.ButtonEditHeatDistribution.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonEditHeatDistribution.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonEditHeatDistribution.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEditHeatDistribution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonEditHeatDistribution.Location = New System.Drawing.Point(359, 65)
        Me.ButtonEditHeatDistribution.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEditHeatDistribution.Name = "ButtonEditHeatDistribution"
        Me.ButtonEditHeatDistribution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonEditHeatDistribution.Size = New System.Drawing.Size(63, 30)
        Me.ButtonEditHeatDistribution.TabIndex = 1
        Me.ButtonEditHeatDistribution.Text = "Edit..."
        Me.ButtonEditHeatDistribution.UseVisualStyleBackColor = False
        '
        'TabPageSecondaryHeater
        '
        Me.TabPageSecondaryHeater.BackColor = System.Drawing.Color.Transparent
        Me.TabPageSecondaryHeater.Location = New System.Drawing.Point(4, 26)
        Me.TabPageSecondaryHeater.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageSecondaryHeater.Name = "TabPageSecondaryHeater"
        Me.TabPageSecondaryHeater.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageSecondaryHeater.Size = New System.Drawing.Size(972, 432)
        Me.TabPageSecondaryHeater.TabIndex = 1
        Me.TabPageSecondaryHeater.Text = "Secondary System"
        Me.TabPageSecondaryHeater.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(9, 43)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(211, 14)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Heating &Thermostat Setpoint, deg F:"
        '
        'TabHotWater
        '
        Me.TabHotWater.Controls.Add(Me.SplitContainerHotWater)
        Me.TabHotWater.Location = New System.Drawing.Point(4, 36)
        Me.TabHotWater.Margin = New System.Windows.Forms.Padding(4)
        Me.TabHotWater.Name = "TabHotWater"
        Me.TabHotWater.Padding = New System.Windows.Forms.Padding(4)
        Me.TabHotWater.Size = New System.Drawing.Size(992, 605)
        Me.TabHotWater.TabIndex = 5
        Me.TabHotWater.Text = "Hot Water"
        Me.TabHotWater.UseVisualStyleBackColor = True
        '
        'SplitContainerHotWater
        '
        Me.SplitContainerHotWater.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainerHotWater.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHotWater.IsSplitterFixed = True
        Me.SplitContainerHotWater.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerHotWater.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerHotWater.Name = "SplitContainerHotWater"
        '
        'SplitContainerHotWater.Panel1
        '
        Me.SplitContainerHotWater.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerHotWater.Panel1.Controls.Add(Me.fraHotWaterHeater)
        '
        'SplitContainerHotWater.Panel2
        '
        Me.SplitContainerHotWater.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerHotWater.Panel2.Controls.Add(Me.fraOtherMajor)
        Me.SplitContainerHotWater.Panel2.Controls.Add(Me.RadioGroupBoxMiscElectricUse)
        Me.SplitContainerHotWater.Size = New System.Drawing.Size(984, 597)
        Me.SplitContainerHotWater.SplitterDistance = 466
        Me.SplitContainerHotWater.SplitterWidth = 1
        Me.SplitContainerHotWater.TabIndex = 0
        '
        'fraHotWaterHeater
        '
        Me.fraHotWaterHeater.BackColor = System.Drawing.SystemColors.Control
        Me.fraHotWaterHeater.Controls.Add(Me.pnlDHWinfo)
        Me.fraHotWaterHeater.Controls.Add(Me.ComboBoxDHWFuelType)
        Me.fraHotWaterHeater.Controls.Add(Me.LabelDHWFuelType)
        Me.fraHotWaterHeater.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHotWaterHeater.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHotWaterHeater.Location = New System.Drawing.Point(4, 4)
        Me.fraHotWaterHeater.Margin = New System.Windows.Forms.Padding(4)
        Me.fraHotWaterHeater.Name = "fraHotWaterHeater"
        Me.fraHotWaterHeater.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHotWaterHeater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHotWaterHeater.Size = New System.Drawing.Size(467, 566)
        Me.fraHotWaterHeater.TabIndex = 0
        Me.fraHotWaterHeater.TabStop = False
        Me.fraHotWaterHeater.Text = "Hot Water Heater"
        '
        'pnlDHWinfo
        '
        Me.pnlDHWinfo.BackColor = System.Drawing.SystemColors.Control
        Me.pnlDHWinfo.Controls.Add(Me.NumericTextBoxEnergyFactor)
        Me.pnlDHWinfo.Controls.Add(Me.GroupBoxDHWReplacement)
        Me.pnlDHWinfo.Controls.Add(Me.HeaterSelectionControlDHW)
        Me.pnlDHWinfo.Controls.Add(Me.LinkLabelGAMA)
        Me.pnlDHWinfo.Controls.Add(Me.LabelEnergyFactor2)
        Me.pnlDHWinfo.Controls.Add(Me.RadioGroupBoxDHWLocation)
        Me.pnlDHWinfo.Controls.Add(Me.chkBlanket)
        Me.pnlDHWinfo.Controls.Add(Me.lblEnergyFactor)
        Me.pnlDHWinfo.Controls.Add(Me.LabelDHWEquipType)
        Me.pnlDHWinfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlDHWinfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDHWinfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlDHWinfo.Location = New System.Drawing.Point(3, 74)
        Me.pnlDHWinfo.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDHWinfo.Name = "pnlDHWinfo"
        Me.pnlDHWinfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlDHWinfo.Size = New System.Drawing.Size(460, 496)
        Me.pnlDHWinfo.TabIndex = 2
        Me.pnlDHWinfo.Visible = False
        '
        'NumericTextBoxEnergyFactor
        '
        Me.NumericTextBoxEnergyFactor.AllowDecimal = True
        Me.NumericTextBoxEnergyFactor.AllowNegative = False
        Me.NumericTextBoxEnergyFactor.FormatString = "###.##"
        Me.NumericTextBoxEnergyFactor.Location = New System.Drawing.Point(275, 42)
        Me.NumericTextBoxEnergyFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericTextBoxEnergyFactor.Name = "NumericTextBoxEnergyFactor"
        Me.NumericTextBoxEnergyFactor.Size = New System.Drawing.Size(60, 22)
        Me.NumericTextBoxEnergyFactor.TabIndex = 5
        Me.NumericTextBoxEnergyFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxEnergyFactor.Value = 0
        '
        'GroupBoxDHWReplacement
        '
        Me.GroupBoxDHWReplacement.Controls.Add(Me.ImprovementInputsControlDHW)
        Me.GroupBoxDHWReplacement.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDHWReplacement.Location = New System.Drawing.Point(3, 242)
        Me.GroupBoxDHWReplacement.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxDHWReplacement.Name = "GroupBoxDHWReplacement"
        Me.GroupBoxDHWReplacement.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxDHWReplacement.Size = New System.Drawing.Size(441, 241)
        Me.GroupBoxDHWReplacement.TabIndex = 8
        Me.GroupBoxDHWReplacement.TabStop = False
        Me.GroupBoxDHWReplacement.Text = "Replacement Hot Water Heater"
        '
        'ImprovementInputsControlDHW
        '
        Me.ImprovementInputsControlDHW.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlDHW.BoilerplateCategory = "None"
        Me.ImprovementInputsControlDHW.Datasource = Nothing
        Me.ImprovementInputsControlDHW.DisplayMember = ""
        Me.ImprovementInputsControlDHW.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlDHW.IDLabel = "Type of New System to Evaluate:"
        Me.ImprovementInputsControlDHW.ImprovementInputs = CType(resources.GetObject("ImprovementInputsControlDHW.ImprovementInputs"), Object)
        Me.ImprovementInputsControlDHW.Location = New System.Drawing.Point(7, 29)
        Me.ImprovementInputsControlDHW.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ImprovementInputsControlDHW.MinimumSize = New System.Drawing.Size(299, 140)
        Me.ImprovementInputsControlDHW.Name = "ImprovementInputsControlDHW"
        Me.ImprovementInputsControlDHW.SelectedIndex = -1
        Me.ImprovementInputsControlDHW.Size = New System.Drawing.Size(428, 204)
        Me.ImprovementInputsControlDHW.TabIndex = 0
        Me.ImprovementInputsControlDHW.ValueMember = ""
        '
        'HeaterSelectionControlDHW
        '
        Me.HeaterSelectionControlDHW.AutoSize = True
        Me.HeaterSelectionControlDHW.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeaterSelectionControlDHW.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaterSelectionControlDHW.HeaterType = DialogSelectHeater.HeaterType.DHW
        Me.HeaterSelectionControlDHW.Location = New System.Drawing.Point(100, 4)
        Me.HeaterSelectionControlDHW.Margin = New System.Windows.Forms.Padding(4)
        Me.HeaterSelectionControlDHW.Name = "HeaterSelectionControlDHW"
        Me.HeaterSelectionControlDHW.Size = New System.Drawing.Size(337, 24)
        Me.HeaterSelectionControlDHW.TabIndex = 1
        Me.HeaterSelectionControlDHW.Value = 0
        '
        'LinkLabelGAMA
        '
        Me.LinkLabelGAMA.AutoSize = True
        Me.LinkLabelGAMA.Location = New System.Drawing.Point(133, 46)
        Me.LinkLabelGAMA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabelGAMA.Name = "LinkLabelGAMA"
        Me.LinkLabelGAMA.Size = New System.Drawing.Size(34, 14)
        Me.LinkLabelGAMA.TabIndex = 3
        Me.LinkLabelGAMA.TabStop = True
        Me.LinkLabelGAMA.Text = "AHRI"
        '
        'LabelEnergyFactor2
        '
        Me.LabelEnergyFactor2.AutoSize = True
        Me.LabelEnergyFactor2.Location = New System.Drawing.Point(180, 46)
        Me.LabelEnergyFactor2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEnergyFactor2.Name = "LabelEnergyFactor2"
        Me.LabelEnergyFactor2.Size = New System.Drawing.Size(75, 14)
        Me.LabelEnergyFactor2.TabIndex = 4
        Me.LabelEnergyFactor2.Text = ", if Avaliable:"
        '
        'RadioGroupBoxDHWLocation
        '
        Me.RadioGroupBoxDHWLocation.Controls.Add(Me.optDHWLocUnCond)
        Me.RadioGroupBoxDHWLocation.Controls.Add(Me.optDWHLocSemiCond)
        Me.RadioGroupBoxDHWLocation.Controls.Add(Me.optDHWLocConditioned)
        Me.RadioGroupBoxDHWLocation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxDHWLocation.Location = New System.Drawing.Point(8, 107)
        Me.RadioGroupBoxDHWLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxDHWLocation.Name = "RadioGroupBoxDHWLocation"
        Me.RadioGroupBoxDHWLocation.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxDHWLocation.Size = New System.Drawing.Size(375, 122)
        Me.RadioGroupBoxDHWLocation.TabIndex = 7
        Me.RadioGroupBoxDHWLocation.TabStop = False
        Me.RadioGroupBoxDHWLocation.Text = "Location of Water Heater"
        Me.RadioGroupBoxDHWLocation.Value = "0"
        '
        'optDHWLocUnCond
        '
        Me.optDHWLocUnCond.BackColor = System.Drawing.SystemColors.Control
        Me.optDHWLocUnCond.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDHWLocUnCond.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDHWLocUnCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDHWLocUnCond.Location = New System.Drawing.Point(23, 86)
        Me.optDHWLocUnCond.Margin = New System.Windows.Forms.Padding(4)
        Me.optDHWLocUnCond.Name = "optDHWLocUnCond"
        Me.optDHWLocUnCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDHWLocUnCond.Size = New System.Drawing.Size(321, 26)
        Me.optDHWLocUnCond.TabIndex = 2
        Me.optDHWLocUnCond.Tag = "2"
        Me.optDHWLocUnCond.Text = "Un-Conditioned Space, < 50 deg F"
        Me.optDHWLocUnCond.UseVisualStyleBackColor = False
        '
        'optDWHLocSemiCond
        '
        Me.optDWHLocSemiCond.BackColor = System.Drawing.SystemColors.Control
        Me.optDWHLocSemiCond.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDWHLocSemiCond.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDWHLocSemiCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDWHLocSemiCond.Location = New System.Drawing.Point(23, 56)
        Me.optDWHLocSemiCond.Margin = New System.Windows.Forms.Padding(4)
        Me.optDWHLocSemiCond.Name = "optDWHLocSemiCond"
        Me.optDWHLocSemiCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDWHLocSemiCond.Size = New System.Drawing.Size(317, 26)
        Me.optDWHLocSemiCond.TabIndex = 1
        Me.optDWHLocSemiCond.Tag = "1"
        Me.optDWHLocSemiCond.Text = "Semi-Conditioned Space, 50-60 deg F"
        Me.optDWHLocSemiCond.UseVisualStyleBackColor = False
        '
        'optDHWLocConditioned
        '
        Me.optDHWLocConditioned.BackColor = System.Drawing.SystemColors.Control
        Me.optDHWLocConditioned.Checked = True
        Me.optDHWLocConditioned.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDHWLocConditioned.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDHWLocConditioned.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDHWLocConditioned.Location = New System.Drawing.Point(23, 28)
        Me.optDHWLocConditioned.Margin = New System.Windows.Forms.Padding(4)
        Me.optDHWLocConditioned.Name = "optDHWLocConditioned"
        Me.optDHWLocConditioned.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDHWLocConditioned.Size = New System.Drawing.Size(317, 26)
        Me.optDHWLocConditioned.TabIndex = 0
        Me.optDHWLocConditioned.TabStop = True
        Me.optDHWLocConditioned.Tag = "0"
        Me.optDHWLocConditioned.Text = "Conditioned Space, > 60 deg F"
        Me.optDHWLocConditioned.UseVisualStyleBackColor = False
        '
        'chkBlanket
        '
        Me.chkBlanket.BackColor = System.Drawing.SystemColors.Control
        Me.chkBlanket.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBlanket.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBlanket.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlanket.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBlanket.Location = New System.Drawing.Point(4, 74)
        Me.chkBlanket.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBlanket.Name = "chkBlanket"
        Me.chkBlanket.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBlanket.Size = New System.Drawing.Size(277, 26)
        Me.chkBlanket.TabIndex = 6
        Me.chkBlanket.Text = "&Insulating Water Heater Blanket?"
        Me.chkBlanket.UseVisualStyleBackColor = False
        '
        'lblEnergyFactor
        '
        Me.lblEnergyFactor.AutoSize = True
        Me.lblEnergyFactor.BackColor = System.Drawing.Color.Transparent
        Me.lblEnergyFactor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnergyFactor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnergyFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEnergyFactor.Location = New System.Drawing.Point(4, 46)
        Me.lblEnergyFactor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEnergyFactor.Name = "lblEnergyFactor"
        Me.lblEnergyFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnergyFactor.Size = New System.Drawing.Size(112, 14)
        Me.lblEnergyFactor.TabIndex = 2
        Me.lblEnergyFactor.Text = "&Energy Factor from"
        '
        'LabelDHWEquipType
        '
        Me.LabelDHWEquipType.AutoSize = True
        Me.LabelDHWEquipType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDHWEquipType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDHWEquipType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDHWEquipType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelDHWEquipType.Location = New System.Drawing.Point(4, 10)
        Me.LabelDHWEquipType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDHWEquipType.Name = "LabelDHWEquipType"
        Me.LabelDHWEquipType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDHWEquipType.Size = New System.Drawing.Size(77, 14)
        Me.LabelDHWEquipType.TabIndex = 0
        Me.LabelDHWEquipType.Text = "E&quip. Type:"
        '
        'ComboBoxDHWFuelType
        '
        Me.ComboBoxDHWFuelType.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxDHWFuelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxDHWFuelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDHWFuelType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDHWFuelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxDHWFuelType.Location = New System.Drawing.Point(116, 37)
        Me.ComboBoxDHWFuelType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxDHWFuelType.Name = "ComboBoxDHWFuelType"
        Me.ComboBoxDHWFuelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxDHWFuelType.Size = New System.Drawing.Size(264, 22)
        Me.ComboBoxDHWFuelType.TabIndex = 1
        '
        'LabelDHWFuelType
        '
        Me.LabelDHWFuelType.AutoSize = True
        Me.LabelDHWFuelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDHWFuelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDHWFuelType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDHWFuelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelDHWFuelType.Location = New System.Drawing.Point(8, 42)
        Me.LabelDHWFuelType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDHWFuelType.Name = "LabelDHWFuelType"
        Me.LabelDHWFuelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDHWFuelType.Size = New System.Drawing.Size(65, 14)
        Me.LabelDHWFuelType.TabIndex = 0
        Me.LabelDHWFuelType.Text = "F&uel Type:"
        '
        'fraOtherMajor
        '
        Me.fraOtherMajor.BackColor = System.Drawing.SystemColors.Control
        Me.fraOtherMajor.Controls.Add(Me.RadioGroupBoxRange)
        Me.fraOtherMajor.Controls.Add(Me.RadioGroupBoxDryer)
        Me.fraOtherMajor.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOtherMajor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOtherMajor.Location = New System.Drawing.Point(8, 7)
        Me.fraOtherMajor.Margin = New System.Windows.Forms.Padding(4)
        Me.fraOtherMajor.Name = "fraOtherMajor"
        Me.fraOtherMajor.Padding = New System.Windows.Forms.Padding(0)
        Me.fraOtherMajor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOtherMajor.Size = New System.Drawing.Size(385, 191)
        Me.fraOtherMajor.TabIndex = 0
        Me.fraOtherMajor.TabStop = False
        Me.fraOtherMajor.Text = "Other Major Appliances"
        '
        'RadioGroupBoxRange
        '
        Me.RadioGroupBoxRange.Controls.Add(Me.optRangePropane)
        Me.RadioGroupBoxRange.Controls.Add(Me.optRangeGas)
        Me.RadioGroupBoxRange.Controls.Add(Me.optRangeNone)
        Me.RadioGroupBoxRange.Controls.Add(Me.optRangeElectric)
        Me.RadioGroupBoxRange.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxRange.Location = New System.Drawing.Point(197, 37)
        Me.RadioGroupBoxRange.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxRange.Name = "RadioGroupBoxRange"
        Me.RadioGroupBoxRange.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxRange.Size = New System.Drawing.Size(161, 137)
        Me.RadioGroupBoxRange.TabIndex = 1
        Me.RadioGroupBoxRange.TabStop = False
        Me.RadioGroupBoxRange.Text = "Range"
        Me.RadioGroupBoxRange.Value = "1"
        '
        'optRangePropane
        '
        Me.optRangePropane.BackColor = System.Drawing.SystemColors.Control
        Me.optRangePropane.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRangePropane.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRangePropane.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRangePropane.Location = New System.Drawing.Point(8, 101)
        Me.optRangePropane.Margin = New System.Windows.Forms.Padding(4)
        Me.optRangePropane.Name = "optRangePropane"
        Me.optRangePropane.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRangePropane.Size = New System.Drawing.Size(121, 26)
        Me.optRangePropane.TabIndex = 3
        Me.optRangePropane.Tag = "3"
        Me.optRangePropane.Text = "Propane"
        Me.optRangePropane.UseVisualStyleBackColor = False
        '
        'optRangeGas
        '
        Me.optRangeGas.BackColor = System.Drawing.SystemColors.Control
        Me.optRangeGas.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRangeGas.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRangeGas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRangeGas.Location = New System.Drawing.Point(8, 76)
        Me.optRangeGas.Margin = New System.Windows.Forms.Padding(4)
        Me.optRangeGas.Name = "optRangeGas"
        Me.optRangeGas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRangeGas.Size = New System.Drawing.Size(121, 26)
        Me.optRangeGas.TabIndex = 2
        Me.optRangeGas.Tag = "2"
        Me.optRangeGas.Text = "Natural Gas"
        Me.optRangeGas.UseVisualStyleBackColor = False
        '
        'optRangeNone
        '
        Me.optRangeNone.BackColor = System.Drawing.SystemColors.Control
        Me.optRangeNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRangeNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRangeNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRangeNone.Location = New System.Drawing.Point(8, 26)
        Me.optRangeNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optRangeNone.Name = "optRangeNone"
        Me.optRangeNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRangeNone.Size = New System.Drawing.Size(121, 26)
        Me.optRangeNone.TabIndex = 0
        Me.optRangeNone.Tag = "-9"
        Me.optRangeNone.Text = "None"
        Me.optRangeNone.UseVisualStyleBackColor = False
        '
        'optRangeElectric
        '
        Me.optRangeElectric.BackColor = System.Drawing.SystemColors.Control
        Me.optRangeElectric.Checked = True
        Me.optRangeElectric.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRangeElectric.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRangeElectric.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRangeElectric.Location = New System.Drawing.Point(8, 52)
        Me.optRangeElectric.Margin = New System.Windows.Forms.Padding(4)
        Me.optRangeElectric.Name = "optRangeElectric"
        Me.optRangeElectric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRangeElectric.Size = New System.Drawing.Size(121, 26)
        Me.optRangeElectric.TabIndex = 1
        Me.optRangeElectric.TabStop = True
        Me.optRangeElectric.Tag = "1"
        Me.optRangeElectric.Text = "Electric"
        Me.optRangeElectric.UseVisualStyleBackColor = False
        '
        'RadioGroupBoxDryer
        '
        Me.RadioGroupBoxDryer.Controls.Add(Me.optDryerNone)
        Me.RadioGroupBoxDryer.Controls.Add(Me.optDryerPropane)
        Me.RadioGroupBoxDryer.Controls.Add(Me.optDryerElectric)
        Me.RadioGroupBoxDryer.Controls.Add(Me.optDryerGas)
        Me.RadioGroupBoxDryer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxDryer.Location = New System.Drawing.Point(20, 37)
        Me.RadioGroupBoxDryer.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxDryer.Name = "RadioGroupBoxDryer"
        Me.RadioGroupBoxDryer.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxDryer.Size = New System.Drawing.Size(161, 137)
        Me.RadioGroupBoxDryer.TabIndex = 0
        Me.RadioGroupBoxDryer.TabStop = False
        Me.RadioGroupBoxDryer.Text = "Dryer"
        Me.RadioGroupBoxDryer.Value = "1"
        '
        'optDryerNone
        '
        Me.optDryerNone.BackColor = System.Drawing.SystemColors.Control
        Me.optDryerNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDryerNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDryerNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDryerNone.Location = New System.Drawing.Point(8, 26)
        Me.optDryerNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optDryerNone.Name = "optDryerNone"
        Me.optDryerNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDryerNone.Size = New System.Drawing.Size(121, 26)
        Me.optDryerNone.TabIndex = 0
        Me.optDryerNone.Tag = "-9"
        Me.optDryerNone.Text = "None"
        Me.optDryerNone.UseVisualStyleBackColor = False
        '
        'optDryerPropane
        '
        Me.optDryerPropane.BackColor = System.Drawing.SystemColors.Control
        Me.optDryerPropane.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDryerPropane.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDryerPropane.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDryerPropane.Location = New System.Drawing.Point(8, 101)
        Me.optDryerPropane.Margin = New System.Windows.Forms.Padding(4)
        Me.optDryerPropane.Name = "optDryerPropane"
        Me.optDryerPropane.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDryerPropane.Size = New System.Drawing.Size(121, 26)
        Me.optDryerPropane.TabIndex = 3
        Me.optDryerPropane.Tag = "3"
        Me.optDryerPropane.Text = "Propane"
        Me.optDryerPropane.UseVisualStyleBackColor = False
        '
        'optDryerElectric
        '
        Me.optDryerElectric.BackColor = System.Drawing.SystemColors.Control
        Me.optDryerElectric.Checked = True
        Me.optDryerElectric.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDryerElectric.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDryerElectric.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDryerElectric.Location = New System.Drawing.Point(8, 52)
        Me.optDryerElectric.Margin = New System.Windows.Forms.Padding(4)
        Me.optDryerElectric.Name = "optDryerElectric"
        Me.optDryerElectric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDryerElectric.Size = New System.Drawing.Size(121, 26)
        Me.optDryerElectric.TabIndex = 1
        Me.optDryerElectric.TabStop = True
        Me.optDryerElectric.Tag = "1"
        Me.optDryerElectric.Text = "Electric"
        Me.optDryerElectric.UseVisualStyleBackColor = False
        '
        'optDryerGas
        '
        Me.optDryerGas.BackColor = System.Drawing.SystemColors.Control
        Me.optDryerGas.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDryerGas.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDryerGas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDryerGas.Location = New System.Drawing.Point(8, 76)
        Me.optDryerGas.Margin = New System.Windows.Forms.Padding(4)
        Me.optDryerGas.Name = "optDryerGas"
        Me.optDryerGas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDryerGas.Size = New System.Drawing.Size(121, 26)
        Me.optDryerGas.TabIndex = 2
        Me.optDryerGas.Tag = "2"
        Me.optDryerGas.Text = "Natural Gas"
        Me.optDryerGas.UseVisualStyleBackColor = False
        '
        'RadioGroupBoxMiscElectricUse
        '
        Me.RadioGroupBoxMiscElectricUse.Controls.Add(Me.optOtherUseHigh)
        Me.RadioGroupBoxMiscElectricUse.Controls.Add(Me.lblMiscElec)
        Me.RadioGroupBoxMiscElectricUse.Controls.Add(Me.optOtherUseAverage)
        Me.RadioGroupBoxMiscElectricUse.Controls.Add(Me.optOtherUseLow)
        Me.RadioGroupBoxMiscElectricUse.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxMiscElectricUse.Location = New System.Drawing.Point(8, 224)
        Me.RadioGroupBoxMiscElectricUse.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxMiscElectricUse.Name = "RadioGroupBoxMiscElectricUse"
        Me.RadioGroupBoxMiscElectricUse.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxMiscElectricUse.Size = New System.Drawing.Size(380, 119)
        Me.RadioGroupBoxMiscElectricUse.TabIndex = 1
        Me.RadioGroupBoxMiscElectricUse.TabStop = False
        Me.RadioGroupBoxMiscElectricUse.Text = "Miscellaneous  Electric Use"
        Me.RadioGroupBoxMiscElectricUse.Value = "0"
        '
        'optOtherUseHigh
        '
        Me.optOtherUseHigh.BackColor = System.Drawing.SystemColors.Control
        Me.optOtherUseHigh.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOtherUseHigh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherUseHigh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOtherUseHigh.Location = New System.Drawing.Point(277, 80)
        Me.optOtherUseHigh.Margin = New System.Windows.Forms.Padding(4)
        Me.optOtherUseHigh.Name = "optOtherUseHigh"
        Me.optOtherUseHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOtherUseHigh.Size = New System.Drawing.Size(81, 26)
        Me.optOtherUseHigh.TabIndex = 3
        Me.optOtherUseHigh.Tag = "2"
        Me.optOtherUseHigh.Text = "High"
        Me.optOtherUseHigh.UseVisualStyleBackColor = False
        '
        'lblMiscElec
        '
        Me.lblMiscElec.BackColor = System.Drawing.Color.Transparent
        Me.lblMiscElec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiscElec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiscElec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMiscElec.Location = New System.Drawing.Point(12, 25)
        Me.lblMiscElec.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMiscElec.Name = "lblMiscElec"
        Me.lblMiscElec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiscElec.Size = New System.Drawing.Size(353, 52)
        Me.lblMiscElec.TabIndex = 0
        Me.lblMiscElec.Text = "For a House this Size, the Electric Use of the Lights and Other Appliances is:"
        '
        'optOtherUseAverage
        '
        Me.optOtherUseAverage.BackColor = System.Drawing.SystemColors.Control
        Me.optOtherUseAverage.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOtherUseAverage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherUseAverage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOtherUseAverage.Location = New System.Drawing.Point(133, 80)
        Me.optOtherUseAverage.Margin = New System.Windows.Forms.Padding(4)
        Me.optOtherUseAverage.Name = "optOtherUseAverage"
        Me.optOtherUseAverage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOtherUseAverage.Size = New System.Drawing.Size(89, 26)
        Me.optOtherUseAverage.TabIndex = 2
        Me.optOtherUseAverage.Tag = "1"
        Me.optOtherUseAverage.Text = "Average"
        Me.optOtherUseAverage.UseVisualStyleBackColor = False
        '
        'optOtherUseLow
        '
        Me.optOtherUseLow.BackColor = System.Drawing.SystemColors.Control
        Me.optOtherUseLow.Checked = True
        Me.optOtherUseLow.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOtherUseLow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherUseLow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOtherUseLow.Location = New System.Drawing.Point(13, 80)
        Me.optOtherUseLow.Margin = New System.Windows.Forms.Padding(4)
        Me.optOtherUseLow.Name = "optOtherUseLow"
        Me.optOtherUseLow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOtherUseLow.Size = New System.Drawing.Size(81, 26)
        Me.optOtherUseLow.TabIndex = 1
        Me.optOtherUseLow.TabStop = True
        Me.optOtherUseLow.Tag = "0"
        Me.optOtherUseLow.Text = "Low"
        Me.optOtherUseLow.UseVisualStyleBackColor = False
        '
        'TabCooling
        '
        Me.TabCooling.Controls.Add(Me.GroupBoxCoolingSystem)
        Me.TabCooling.Location = New System.Drawing.Point(4, 36)
        Me.TabCooling.Name = "TabCooling"
        Me.TabCooling.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCooling.Size = New System.Drawing.Size(992, 605)
        Me.TabCooling.TabIndex = 6
        Me.TabCooling.Text = "Cooling"
        Me.TabCooling.UseVisualStyleBackColor = True
        '
        'GroupBoxCoolingSystem
        '
        Me.GroupBoxCoolingSystem.Controls.Add(Me.PanelCoolingSystemDetails)
        Me.GroupBoxCoolingSystem.Controls.Add(Me.CheckBoxCoolingSystemIsPresent)
        Me.GroupBoxCoolingSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCoolingSystem.Location = New System.Drawing.Point(8, 22)
        Me.GroupBoxCoolingSystem.Name = "GroupBoxCoolingSystem"
        Me.GroupBoxCoolingSystem.Size = New System.Drawing.Size(383, 255)
        Me.GroupBoxCoolingSystem.TabIndex = 2
        Me.GroupBoxCoolingSystem.TabStop = False
        Me.GroupBoxCoolingSystem.Text = "Cooling System"
        '
        'PanelCoolingSystemDetails
        '
        Me.PanelCoolingSystemDetails.Controls.Add(Me.GroupBoxCoolingSystemDistribution)
        Me.PanelCoolingSystemDetails.Controls.Add(Me.NumericTextBoxCoolingSystemSEER)
        Me.PanelCoolingSystemDetails.Controls.Add(Me.LabelCoolingSystemSEER)
        Me.PanelCoolingSystemDetails.Controls.Add(Me.NumericTextBoxCoolingSystemSetpoint)
        Me.PanelCoolingSystemDetails.Controls.Add(Me.LabelCoolingSystemSetpoint)
        Me.PanelCoolingSystemDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCoolingSystemDetails.Location = New System.Drawing.Point(17, 46)
        Me.PanelCoolingSystemDetails.Name = "PanelCoolingSystemDetails"
        Me.PanelCoolingSystemDetails.Size = New System.Drawing.Size(353, 203)
        Me.PanelCoolingSystemDetails.TabIndex = 1
        Me.PanelCoolingSystemDetails.Visible = False
        '
        'GroupBoxCoolingSystemDistribution
        '
        Me.GroupBoxCoolingSystemDistribution.Controls.Add(Me.ComboBoxCoolingSystemDistributionType)
        Me.GroupBoxCoolingSystemDistribution.Controls.Add(Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec)
        Me.GroupBoxCoolingSystemDistribution.Controls.Add(Me.CheckBoxCoolingSystemDistributionInConditionedSpace)
        Me.GroupBoxCoolingSystemDistribution.Controls.Add(Me.LabelCoolingDistributionType)
        Me.GroupBoxCoolingSystemDistribution.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCoolingSystemDistribution.Location = New System.Drawing.Point(7, 74)
        Me.GroupBoxCoolingSystemDistribution.Name = "GroupBoxCoolingSystemDistribution"
        Me.GroupBoxCoolingSystemDistribution.Size = New System.Drawing.Size(339, 117)
        Me.GroupBoxCoolingSystemDistribution.TabIndex = 6
        Me.GroupBoxCoolingSystemDistribution.TabStop = False
        Me.GroupBoxCoolingSystemDistribution.Text = "Distribution"
        '
        'ComboBoxCoolingSystemDistributionType
        '
        Me.ComboBoxCoolingSystemDistributionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCoolingSystemDistributionType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCoolingSystemDistributionType.FormattingEnabled = True
        Me.ComboBoxCoolingSystemDistributionType.Location = New System.Drawing.Point(153, 24)
        Me.ComboBoxCoolingSystemDistributionType.Name = "ComboBoxCoolingSystemDistributionType"
        Me.ComboBoxCoolingSystemDistributionType.Size = New System.Drawing.Size(166, 22)
        Me.ComboBoxCoolingSystemDistributionType.TabIndex = 6
        '
        'CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec
        '
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.AutoSize = True
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Location = New System.Drawing.Point(18, 84)
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Name = "CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec"
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Size = New System.Drawing.Size(224, 18)
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.TabIndex = 4
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.Text = "Meets IECC Reduced Leakage Spec "
        Me.CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec.UseVisualStyleBackColor = True
        '
        'CheckBoxCoolingSystemDistributionInConditionedSpace
        '
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.AutoSize = True
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.Location = New System.Drawing.Point(18, 56)
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.Name = "CheckBoxCoolingSystemDistributionInConditionedSpace"
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.Size = New System.Drawing.Size(204, 18)
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.TabIndex = 3
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.Text = "Is Entirely in Conditioned Space?"
        Me.CheckBoxCoolingSystemDistributionInConditionedSpace.UseVisualStyleBackColor = True
        '
        'LabelCoolingDistributionType
        '
        Me.LabelCoolingDistributionType.AutoSize = True
        Me.LabelCoolingDistributionType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCoolingDistributionType.Location = New System.Drawing.Point(15, 27)
        Me.LabelCoolingDistributionType.Name = "LabelCoolingDistributionType"
        Me.LabelCoolingDistributionType.Size = New System.Drawing.Size(104, 14)
        Me.LabelCoolingDistributionType.TabIndex = 0
        Me.LabelCoolingDistributionType.Text = "Distribution Type:"
        '
        'NumericTextBoxCoolingSystemSEER
        '
        Me.NumericTextBoxCoolingSystemSEER.AllowDecimal = True
        Me.NumericTextBoxCoolingSystemSEER.AllowNegative = False
        Me.NumericTextBoxCoolingSystemSEER.FormatString = "###.#"
        Me.NumericTextBoxCoolingSystemSEER.Location = New System.Drawing.Point(270, 42)
        Me.NumericTextBoxCoolingSystemSEER.Name = "NumericTextBoxCoolingSystemSEER"
        Me.NumericTextBoxCoolingSystemSEER.Size = New System.Drawing.Size(64, 22)
        Me.NumericTextBoxCoolingSystemSEER.TabIndex = 5
    End Sub
End Class
