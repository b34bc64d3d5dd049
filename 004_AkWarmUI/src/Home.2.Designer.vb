Partial Class Home
    Inherits System.Windows.Forms.Form

#Region "Initialize Component"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Home))
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'PanelYearBuilt
        '
        Me.PanelYearBuilt.Size = New System.Drawing.Size(236, 32)
        Me.PanelYearBuilt.TabIndex = 5
        '
        'NumericTextBoxYearBuilt
        '
        Me.NumericTextBoxYearBuilt.AllowDecimal = False
        Me.NumericTextBoxYearBuilt.AllowNegative = False
        Me.NumericTextBoxYearBuilt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxYearBuilt.FormatString = "####"
        Me.NumericTextBoxYearBuilt.Location = New System.Drawing.Point(135, 6)
        Me.NumericTextBoxYearBuilt.Margin = New System.Windows.Forms.Padding(4, 4, 25, 4)
        Me.NumericTextBoxYearBuilt.Name = "NumericTextBoxYearBuilt"
        Me.NumericTextBoxYearBuilt.Size = New System.Drawing.Size(76, 22)
        Me.NumericTextBoxYearBuilt.TabIndex = 5
        Me.NumericTextBoxYearBuilt.Text = "0"
        Me.NumericTextBoxYearBuilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxYearBuilt.Value = 0
        '
        '_lbl_3
        '
        Me._lbl_3.AutoSize = True
        Me._lbl_3.BackColor = System.Drawing.Color.Transparent
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_3.Location = New System.Drawing.Point(1, 9)
        Me._lbl_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(111, 14)
        Me._lbl_3.TabIndex = 7
        Me._lbl_3.Text = "&Year Built, 4 Digits:"
        '
        'PanelNumLivingUnits
        '
        Me.PanelNumLivingUnits.AutoSize = True
        Me.PanelNumLivingUnits.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelNumLivingUnits.Controls.Add(Me.NumericTextBoxLivingUnits)
        Me.PanelNumLivingUnits.Controls.Add(Me.lblLivingUnits)
        Me.PanelNumLivingUnits.Location = New System.Drawing.Point(0, 152)
        Me.PanelNumLivingUnits.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelNumLivingUnits.Name = "PanelNumLivingUnits"
        Me.PanelNumLivingUnits.Size = New System.Drawing.Size(333, 32)
        Me.PanelNumLivingUnits.TabIndex = 4
        Me.PanelNumLivingUnits.Visible = False
        '
        'NumericTextBoxLivingUnits
        '
        Me.NumericTextBoxLivingUnits.AllowDecimal = False
        Me.NumericTextBoxLivingUnits.AllowNegative = False
        Me.NumericTextBoxLivingUnits.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxLivingUnits.FormatString = ""
        Me.NumericTextBoxLivingUnits.Location = New System.Drawing.Point(233, 6)
        Me.NumericTextBoxLivingUnits.Margin = New System.Windows.Forms.Padding(4, 4, 25, 4)
        Me.NumericTextBoxLivingUnits.Name = "NumericTextBoxLivingUnits"
        Me.NumericTextBoxLivingUnits.Size = New System.Drawing.Size(75, 22)
        Me.NumericTextBoxLivingUnits.TabIndex = 4
        Me.NumericTextBoxLivingUnits.Text = "0"
        Me.NumericTextBoxLivingUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxLivingUnits.Value = 0
        '
        'lblLivingUnits
        '
        Me.lblLivingUnits.AutoSize = True
        Me.lblLivingUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblLivingUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLivingUnits.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLivingUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLivingUnits.Location = New System.Drawing.Point(1, 9)
        Me.lblLivingUnits.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLivingUnits.Name = "lblLivingUnits"
        Me.lblLivingUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLivingUnits.Size = New System.Drawing.Size(192, 14)
        Me.lblLivingUnits.TabIndex = 5
        Me.lblLivingUnits.Text = "Number of Living Units in Building:"
        '
        'PanelUnitLocation
        '
        Me.PanelUnitLocation.AutoSize = True
        Me.PanelUnitLocation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelUnitLocation.Controls.Add(Me.cboUnitLoc)
        Me.PanelUnitLocation.Controls.Add(Me.lblUnitLoc)
        Me.PanelUnitLocation.Location = New System.Drawing.Point(0, 31)
        Me.PanelUnitLocation.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelUnitLocation.Name = "PanelUnitLocation"
        Me.PanelUnitLocation.Size = New System.Drawing.Size(291, 31)
        Me.PanelUnitLocation.TabIndex = 2
        Me.PanelUnitLocation.Visible = False
        '
        'cboUnitLoc
        '
        Me.cboUnitLoc.BackColor = System.Drawing.SystemColors.Window
        Me.cboUnitLoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUnitLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitLoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnitLoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUnitLoc.Location = New System.Drawing.Point(102, 5)
        Me.cboUnitLoc.Margin = New System.Windows.Forms.Padding(4, 4, 25, 4)
        Me.cboUnitLoc.Name = "cboUnitLoc"
        Me.cboUnitLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUnitLoc.Size = New System.Drawing.Size(164, 22)
        Me.cboUnitLoc.TabIndex = 2
        '
        'lblUnitLoc
        '
        Me.lblUnitLoc.AutoSize = True
        Me.lblUnitLoc.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitLoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnitLoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitLoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUnitLoc.Location = New System.Drawing.Point(1, 8)
        Me.lblUnitLoc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUnitLoc.Name = "lblUnitLoc"
        Me.lblUnitLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnitLoc.Size = New System.Drawing.Size(83, 14)
        Me.lblUnitLoc.TabIndex = 9
        Me.lblUnitLoc.Text = "Unit Location:"
        '
        'cboHouseType
        '
        Me.cboHouseType.BackColor = System.Drawing.SystemColors.Window
        Me.cboHouseType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHouseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHouseType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHouseType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHouseType.Location = New System.Drawing.Point(108, 34)
        Me.cboHouseType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHouseType.Name = "cboHouseType"
        Me.cboHouseType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHouseType.Size = New System.Drawing.Size(236, 22)
        Me.cboHouseType.TabIndex = 1
        '
        '_lbl_1
        '
        Me._lbl_1.AutoSize = True
        Me._lbl_1.BackColor = System.Drawing.Color.Transparent
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_1.Location = New System.Drawing.Point(8, 37)
        Me._lbl_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(77, 14)
        Me._lbl_1.TabIndex = 0
        Me._lbl_1.Text = "House &Type:"
        '
        'RadioGroupBoxWindshielding
        '
        Me.RadioGroupBoxWindshielding.Controls.Add(Me.cmdShieldHelp)
        Me.RadioGroupBoxWindshielding.Controls.Add(Me.optExposed)
        Me.RadioGroupBoxWindshielding.Controls.Add(Me.optAverage)
        Me.RadioGroupBoxWindshielding.Controls.Add(Me.optShielded)
        Me.RadioGroupBoxWindshielding.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold)
        Me.RadioGroupBoxWindshielding.Location = New System.Drawing.Point(7, 7)
        Me.RadioGroupBoxWindshielding.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxWindshielding.Name = "RadioGroupBoxWindshielding"
        Me.RadioGroupBoxWindshielding.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxWindshielding.Size = New System.Drawing.Size(385, 64)
        Me.RadioGroupBoxWindshielding.TabIndex = 13
        Me.RadioGroupBoxWindshielding.TabStop = False
        Me.RadioGroupBoxWindshielding.Text = "Wind Shielding"
        Me.RadioGroupBoxWindshielding.Value = "0"
        '
        'cmdShieldHelp
        '
        Me.cmdShieldHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShieldHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShieldHelp.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShieldHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShieldHelp.Location = New System.Drawing.Point(344, 15)
        Me.cmdShieldHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShieldHelp.Name = "cmdShieldHelp"
        Me.cmdShieldHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShieldHelp.Size = New System.Drawing.Size(33, 35)
        Me.cmdShieldHelp.TabIndex = 13
        Me.cmdShieldHelp.Text = "?"
        Me.cmdShieldHelp.UseVisualStyleBackColor = False
        '
        'optExposed
        '
        Me.optExposed.AutoSize = True
        Me.optExposed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optExposed.Location = New System.Drawing.Point(215, 24)
        Me.optExposed.Margin = New System.Windows.Forms.Padding(4)
        Me.optExposed.Name = "optExposed"
        Me.optExposed.Size = New System.Drawing.Size(71, 18)
        Me.optExposed.TabIndex = 2
        Me.optExposed.Tag = "2"
        Me.optExposed.Text = "Exposed"
        Me.optExposed.UseVisualStyleBackColor = True
        '
        'optAverage
        '
        Me.optAverage.AutoSize = True
        Me.optAverage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAverage.Location = New System.Drawing.Point(113, 24)
        Me.optAverage.Margin = New System.Windows.Forms.Padding(4)
        Me.optAverage.Name = "optAverage"
        Me.optAverage.Size = New System.Drawing.Size(70, 18)
        Me.optAverage.TabIndex = 1
        Me.optAverage.Tag = "1"
        Me.optAverage.Text = "Average"
        Me.optAverage.UseVisualStyleBackColor = True
        '
        'optShielded
        '
        Me.optShielded.AutoSize = True
        Me.optShielded.Checked = True
        Me.optShielded.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShielded.Location = New System.Drawing.Point(16, 24)
        Me.optShielded.Margin = New System.Windows.Forms.Padding(4)
        Me.optShielded.Name = "optShielded"
        Me.optShielded.Size = New System.Drawing.Size(71, 18)
        Me.optShielded.TabIndex = 0
        Me.optShielded.TabStop = True
        Me.optShielded.Tag = "0"
        Me.optShielded.Text = "Shielded"
        Me.optShielded.UseVisualStyleBackColor = True
        '
        'fraActualEnergy
        '
        Me.fraActualEnergy.BackColor = System.Drawing.SystemColors.Control
        Me.fraActualEnergy.Controls.Add(Me.NumericTextBoxFuelCost)
        Me.fraActualEnergy.Controls.Add(Me.NumericTextBoxElectricCost)
        Me.fraActualEnergy.Controls.Add(Me._lbl_7)
        Me.fraActualEnergy.Controls.Add(Me._lbl_6)
        Me.fraActualEnergy.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraActualEnergy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraActualEnergy.Location = New System.Drawing.Point(7, 79)
        Me.fraActualEnergy.Margin = New System.Windows.Forms.Padding(4)
        Me.fraActualEnergy.Name = "fraActualEnergy"
        Me.fraActualEnergy.Padding = New System.Windows.Forms.Padding(0)
        Me.fraActualEnergy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraActualEnergy.Size = New System.Drawing.Size(385, 101)
        Me.fraActualEnergy.TabIndex = 14
        Me.fraActualEnergy.TabStop = False
        Me.fraActualEnergy.Text = "Actual Energy Costs"
        '
        'NumericTextBoxFuelCost
        '
        Me.NumericTextBoxFuelCost.AllowDecimal = True
        Me.NumericTextBoxFuelCost.AllowNegative = False
        Me.NumericTextBoxFuelCost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxFuelCost.FormatString = "$#,##0.00"
        Me.NumericTextBoxFuelCost.Location = New System.Drawing.Point(167, 64)
        Me.NumericTextBoxFuelCost.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxFuelCost.Name = "NumericTextBoxFuelCost"
        Me.NumericTextBoxFuelCost.Size = New System.Drawing.Size(132, 22)
        Me.NumericTextBoxFuelCost.TabIndex = 3
        Me.NumericTextBoxFuelCost.Text = "$0.00"
        Me.NumericTextBoxFuelCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxFuelCost.Value = 0
        '
        'NumericTextBoxElectricCost
        '
        Me.NumericTextBoxElectricCost.AllowDecimal = True
        Me.NumericTextBoxElectricCost.AllowNegative = False
        Me.NumericTextBoxElectricCost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxElectricCost.FormatString = "$#,##0.00"
        Me.NumericTextBoxElectricCost.Location = New System.Drawing.Point(167, 29)
        Me.NumericTextBoxElectricCost.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxElectricCost.Name = "NumericTextBoxElectricCost"
        Me.NumericTextBoxElectricCost.Size = New System.Drawing.Size(132, 22)
        Me.NumericTextBoxElectricCost.TabIndex = 1
        Me.NumericTextBoxElectricCost.Text = "$0.00"
        Me.NumericTextBoxElectricCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxElectricCost.Value = 0
        '
        '_lbl_7
        '
        Me._lbl_7.AutoSize = True
        Me._lbl_7.BackColor = System.Drawing.Color.Transparent
        Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_7.Location = New System.Drawing.Point(24, 71)
        Me._lbl_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_7.Name = "_lbl_7"
        Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_7.Size = New System.Drawing.Size(102, 14)
        Me._lbl_7.TabIndex = 2
        Me._lbl_7.Text = "Annual Fuel Cost:"
        '
        '_lbl_6
        '
        Me._lbl_6.AutoSize = True
        Me._lbl_6.BackColor = System.Drawing.Color.Transparent
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_6.Location = New System.Drawing.Point(24, 34)
        Me._lbl_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(119, 14)
        Me._lbl_6.TabIndex = 0
        Me._lbl_6.Text = "Annual &Electric Cost:"
        '
        'tabNotes
        '
        Me.tabNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabNotes.ContextMenuStrip = Me.ContextMenuStripRichTextBox
        Me.tabNotes.Controls.Add(Me.TabPage1)
        Me.tabNotes.Controls.Add(Me.TabPage2)
        Me.tabNotes.Controls.Add(Me.TabPage3)
        Me.tabNotes.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabNotes.Location = New System.Drawing.Point(7, 188)
        Me.tabNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.SelectedIndex = 0
        Me.tabNotes.Size = New System.Drawing.Size(562, 409)
        Me.tabNotes.TabIndex = 15
        '
        'ContextMenuStripRichTextBox
        '
        Me.ContextMenuStripRichTextBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RTBUndoToolStripMenuItem, Me.ToolStripSeparator2, Me.RTBCutToolStripMenuItem, Me.RTBCopyToolStripMenuItem, Me.RTBPasteToolStripMenuItem, Me.ToolStripSeparator3, Me.RTBSelectAllToolStripMenuItem, Me.ToolStripSeparator4, Me.RTBZoomToolStripMenuItem})
        Me.ContextMenuStripRichTextBox.Name = "ContextMenuStrip1"
        Me.ContextMenuStripRichTextBox.ShowImageMargin = False
        Me.ContextMenuStripRichTextBox.Size = New System.Drawing.Size(98, 154)
        '
        'RTBUndoToolStripMenuItem
        '
        Me.RTBUndoToolStripMenuItem.Name = "RTBUndoToolStripMenuItem"
        Me.RTBUndoToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBUndoToolStripMenuItem.Text = "Undo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(94, 6)
        '
        'RTBCutToolStripMenuItem
        '
        Me.RTBCutToolStripMenuItem.Name = "RTBCutToolStripMenuItem"
        Me.RTBCutToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBCutToolStripMenuItem.Text = "Cut"
        '
        'RTBCopyToolStripMenuItem
        '
        Me.RTBCopyToolStripMenuItem.Name = "RTBCopyToolStripMenuItem"
        Me.RTBCopyToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBCopyToolStripMenuItem.Text = "Copy"
        '
        'RTBPasteToolStripMenuItem
        '
        Me.RTBPasteToolStripMenuItem.Name = "RTBPasteToolStripMenuItem"
        Me.RTBPasteToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBPasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(94, 6)
        '
        'RTBSelectAllToolStripMenuItem
        '
        Me.RTBSelectAllToolStripMenuItem.Name = "RTBSelectAllToolStripMenuItem"
        Me.RTBSelectAllToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBSelectAllToolStripMenuItem.Text = "Select All"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(94, 6)
        '
        'RTBZoomToolStripMenuItem
        '
        Me.RTBZoomToolStripMenuItem.Name = "RTBZoomToolStripMenuItem"
        Me.RTBZoomToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.RTBZoomToolStripMenuItem.Text = "Zoom"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RichTextBoxSOLNORIANotes)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(554, 379)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notes to SOLNORIA"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RichTextBoxSOLNORIANotes
        '
        Me.RichTextBoxSOLNORIANotes.ContextMenuStrip = Me.ContextMenuStripRichTextBox
        Me.RichTextBoxSOLNORIANotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxSOLNORIANotes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxSOLNORIANotes.Location = New System.Drawing.Point(4, 4)
        Me.RichTextBoxSOLNORIANotes.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBoxSOLNORIANotes.Name = "RichTextBoxSOLNORIANotes"
        Me.RichTextBoxSOLNORIANotes.Size = New System.Drawing.Size(546, 371)
        Me.RichTextBoxSOLNORIANotes.TabIndex = 0
        Me.RichTextBoxSOLNORIANotes.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RichTextBoxHomeownerNotes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(554, 379)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Notes to Homeowner"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'RichTextBoxHomeownerNotes
        '
        Me.RichTextBoxHomeownerNotes.ContextMenuStrip = Me.ContextMenuStripRichTextBox
        Me.RichTextBoxHomeownerNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxHomeownerNotes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxHomeownerNotes.Location = New System.Drawing.Point(4, 4)
        Me.RichTextBoxHomeownerNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBoxHomeownerNotes.Name = "RichTextBoxHomeownerNotes"
        Me.RichTextBoxHomeownerNotes.Size = New System.Drawing.Size(546, 371)
        Me.RichTextBoxHomeownerNotes.TabIndex = 37
        Me.RichTextBoxHomeownerNotes.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BoilerplateSelectionControlGeneral)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(554, 379)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Boilerplate Selections"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BoilerplateSelectionControlGeneral
        '
        Me.BoilerplateSelectionControlGeneral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BoilerplateSelectionControlGeneral.Category = "misc"
        Me.BoilerplateSelectionControlGeneral.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoilerplateSelectionControlGeneral.Location = New System.Drawing.Point(5, 10)
        Me.BoilerplateSelectionControlGeneral.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BoilerplateSelectionControlGeneral.Name = "BoilerplateSelectionControlGeneral"
        Me.BoilerplateSelectionControlGeneral.SelectedBoilerplate = Nothing
        Me.BoilerplateSelectionControlGeneral.Size = New System.Drawing.Size(593, 340)
        Me.BoilerplateSelectionControlGeneral.TabIndex = 0
        '
        'TabShell
        '
        Me.TabShell.Controls.Add(Me.PanelShellComponentsList)
        Me.TabShell.Controls.Add(Me.PanelShellInputs)
        Me.TabShell.Controls.Add(Me.PanelShellComponentsListPlaceholder)
        Me.TabShell.Controls.Add(Me.ImprovementInputsControlShellComponent)
        Me.TabShell.Location = New System.Drawing.Point(4, 36)
        Me.TabShell.Margin = New System.Windows.Forms.Padding(4)
        Me.TabShell.Name = "TabShell"
        Me.TabShell.Padding = New System.Windows.Forms.Padding(4)
        Me.TabShell.Size = New System.Drawing.Size(992, 605)
        Me.TabShell.TabIndex = 2
        Me.TabShell.Text = "Shell"
        Me.TabShell.UseVisualStyleBackColor = True
        '
        'PanelShellComponentsList
        '
        Me.PanelShellComponentsList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelShellComponentsList.CausesValidation = False
        Me.PanelShellComponentsList.Controls.Add(Me.ButtonAddNewShellComponent)
        Me.PanelShellComponentsList.Controls.Add(Me.ButtonAddGarage)
        Me.PanelShellComponentsList.Controls.Add(Me.ButtonDeleteComponent)
        Me.PanelShellComponentsList.Controls.Add(Me.DataGridViewShellComponentsByCategory)
        Me.PanelShellComponentsList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelShellComponentsList.Location = New System.Drawing.Point(0, 0)
        Me.PanelShellComponentsList.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelShellComponentsList.Name = "PanelShellComponentsList"
        Me.PanelShellComponentsList.Size = New System.Drawing.Size(481, 381)
        Me.PanelShellComponentsList.TabIndex = 213
        '
        'ButtonAddNewShellComponent
        '
        Me.ButtonAddNewShellComponent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddNewShellComponent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddNewShellComponent.Location = New System.Drawing.Point(0, 341)
        Me.ButtonAddNewShellComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAddNewShellComponent.Name = "ButtonAddNewShellComponent"
        Me.ButtonAddNewShellComponent.Size = New System.Drawing.Size(149, 36)
        Me.ButtonAddNewShellComponent.TabIndex = 1
        Me.ButtonAddNewShellComponent.Text = "Add &Component..."
        Me.ButtonAddNewShellComponent.UseVisualStyleBackColor = True
        '
        'ButtonAddGarage
        '
        Me.ButtonAddGarage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddGarage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddGarage.Location = New System.Drawing.Point(157, 341)
        Me.ButtonAddGarage.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAddGarage.Name = "ButtonAddGarage"
        Me.ButtonAddGarage.Size = New System.Drawing.Size(117, 36)
        Me.ButtonAddGarage.TabIndex = 2
        Me.ButtonAddGarage.Text = "Add &Garage..."
        Me.ButtonAddGarage.UseVisualStyleBackColor = True
        '
        'ButtonDeleteComponent
        '
        Me.ButtonDeleteComponent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDeleteComponent.CausesValidation = False
        Me.ButtonDeleteComponent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteComponent.Location = New System.Drawing.Point(339, 341)
        Me.ButtonDeleteComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonDeleteComponent.Name = "ButtonDeleteComponent"
        Me.ButtonDeleteComponent.Size = New System.Drawing.Size(141, 36)
        Me.ButtonDeleteComponent.TabIndex = 3
        Me.ButtonDeleteComponent.Text = "Delete Component"
        Me.ButtonDeleteComponent.UseVisualStyleBackColor = True
        Me.ButtonDeleteComponent.Visible = False
        '
        'DataGridViewShellComponentsByCategory
        '
        Me.DataGridViewShellComponentsByCategory.AllowUserToAddRows = False
        Me.DataGridViewShellComponentsByCategory.AllowUserToDeleteRows = False
        Me.DataGridViewShellComponentsByCategory.AllowUserToResizeColumns = False
        Me.DataGridViewShellComponentsByCategory.AllowUserToResizeRows = False
        Me.DataGridViewShellComponentsByCategory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewShellComponentsByCategory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewShellComponentsByCategory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewShellComponentsByCategory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnID, Me.ColumnCategory, Me.ColumnComponentType, Me.ColumnComponentName, Me.ColumnRValue, Me.ColumnArea})
        Me.DataGridViewShellComponentsByCategory.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewShellComponentsByCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewShellComponentsByCategory.MultiSelect = False
        Me.DataGridViewShellComponentsByCategory.Name = "DataGridViewShellComponentsByCategory"
        Me.DataGridViewShellComponentsByCategory.ReadOnly = True
        Me.DataGridViewShellComponentsByCategory.RowHeadersVisible = False
        dataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewShellComponentsByCategory.RowsDefaultCellStyle = dataGridViewCellStyle1
        Me.DataGridViewShellComponentsByCategory.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewShellComponentsByCategory.RowTemplate.Height = 24
        Me.DataGridViewShellComponentsByCategory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewShellComponentsByCategory.Size = New System.Drawing.Size(481, 332)
        Me.DataGridViewShellComponentsByCategory.TabIndex = 0
        '
        'ColumnID
        '
        Me.ColumnID.HeaderText = "ID"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.ReadOnly = True
        Me.ColumnID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnID.Visible = False
        Me.ColumnID.Width = 24
        '
        'ColumnCategory
        '
        Me.ColumnCategory.HeaderText = "Category"
        Me.ColumnCategory.Name = "ColumnCategory"
        Me.ColumnCategory.ReadOnly = True
        Me.ColumnCategory.Visible = False
        Me.ColumnCategory.Width = 55
        '
        'ColumnComponentType
        '
        Me.ColumnComponentType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnComponentType.HeaderText = "Component Type"
        Me.ColumnComponentType.Name = "ColumnComponentType"
        Me.ColumnComponentType.ReadOnly = True
        Me.ColumnComponentType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnComponentName
        '
        Me.ColumnComponentName.HeaderText = "Name"
        Me.ColumnComponentName.Name = "ColumnComponentName"
        Me.ColumnComponentName.ReadOnly = True
        Me.ColumnComponentName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnComponentName.Width = 46
        '
        'ColumnRValue
        '
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle2.Format = "N1"
        dataGridViewCellStyle2.NullValue = Nothing
        Me.ColumnRValue.DefaultCellStyle = dataGridViewCellStyle2
        Me.ColumnRValue.HeaderText = "R-Value"
        Me.ColumnRValue.Name = "ColumnRValue"
        Me.ColumnRValue.ReadOnly = True
        Me.ColumnRValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRValue.Width = 60
        '
        'ColumnArea
        '
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle3.Format = "N0"
        dataGridViewCellStyle3.NullValue = Nothing
        Me.ColumnArea.DefaultCellStyle = dataGridViewCellStyle3
        Me.ColumnArea.HeaderText = "Area"
        Me.ColumnArea.Name = "ColumnArea"
        Me.ColumnArea.ReadOnly = True
        Me.ColumnArea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnArea.Width = 41
        '
        'PanelShellInputs
        '
        Me.PanelShellInputs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelShellInputs.AutoScroll = True
        Me.PanelShellInputs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelShellInputs.Location = New System.Drawing.Point(489, 0)
        Me.PanelShellInputs.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelShellInputs.Name = "PanelShellInputs"
        Me.PanelShellInputs.Size = New System.Drawing.Size(503, 605)
        Me.PanelShellInputs.TabIndex = 1
        '
        'PanelShellComponentsListPlaceholder
        '
        Me.PanelShellComponentsListPlaceholder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelShellComponentsListPlaceholder.Location = New System.Drawing.Point(0, 0)
        Me.PanelShellComponentsListPlaceholder.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelShellComponentsListPlaceholder.Name = "PanelShellComponentsListPlaceholder"
        Me.PanelShellComponentsListPlaceholder.Size = New System.Drawing.Size(481, 364)
        Me.PanelShellComponentsListPlaceholder.TabIndex = 215
        '
        'ImprovementInputsControlShellComponent
        '
        Me.ImprovementInputsControlShellComponent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImprovementInputsControlShellComponent.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlShellComponent.BoilerplateCategory = "None"
        Me.ImprovementInputsControlShellComponent.Datasource = Nothing
        Me.ImprovementInputsControlShellComponent.DisplayMember = ""
        Me.ImprovementInputsControlShellComponent.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlShellComponent.ImprovementInputs = CType(resources.GetObject("ImprovementInputsControlShellComponent.ImprovementInputs"), Object)
        Me.ImprovementInputsControlShellComponent.Location = New System.Drawing.Point(0, 389)
        Me.ImprovementInputsControlShellComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.ImprovementInputsControlShellComponent.MinimumSize = New System.Drawing.Size(299, 140)
        Me.ImprovementInputsControlShellComponent.Name = "ImprovementInputsControlShellComponent"
        Me.ImprovementInputsControlShellComponent.SelectedIndex = -1
        Me.ImprovementInputsControlShellComponent.Size = New System.Drawing.Size(481, 216)
        Me.ImprovementInputsControlShellComponent.TabIndex = 0
        Me.ImprovementInputsControlShellComponent.ValueMember = ""
        '
        'TabAir
        '
        Me.TabAir.Controls.Add(Me.SplitContainerAir)
        Me.TabAir.Location = New System.Drawing.Point(4, 36)
        Me.TabAir.Margin = New System.Windows.Forms.Padding(4)
        Me.TabAir.Name = "TabAir"
        Me.TabAir.Padding = New System.Windows.Forms.Padding(4)
        Me.TabAir.Size = New System.Drawing.Size(992, 605)
        Me.TabAir.TabIndex = 3
        Me.TabAir.Text = "Air"
        Me.TabAir.UseVisualStyleBackColor = True
        '
        'SplitContainerAir
        '
        Me.SplitContainerAir.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainerAir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAir.IsSplitterFixed = True
        Me.SplitContainerAir.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerAir.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerAir.Name = "SplitContainerAir"
        '
        'SplitContainerAir.Panel1
        '
        Me.SplitContainerAir.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerAir.Panel1.Controls.Add(Me.NumericUpDownCeilingHeight)
        Me.SplitContainerAir.Panel1.Controls.Add(Me.LabelCeilingHeight)
        Me.SplitContainerAir.Panel1.Controls.Add(Me.RadioGroupBoxVentilationSystemType)
        Me.SplitContainerAir.Panel1.Controls.Add(Me.LabelCeilingHeightFeet)
        Me.SplitContainerAir.Panel1.Controls.Add(Me.cmdHtHelp)
        Me.SplitContainerAir.Panel1.Controls.Add(Me.fraEnergyBlower)
        '
        'SplitContainerAir.Panel2
        '
        Me.SplitContainerAir.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerAir.Panel2.Controls.Add(Me.GroupBoxVentilationImprovements)
        Me.SplitContainerAir.Panel2.Controls.Add(Me.GroupBoxAirImprovements)
        Me.SplitContainerAir.Size = New System.Drawing.Size(984, 597)
        Me.SplitContainerAir.SplitterDistance = 492
        Me.SplitContainerAir.SplitterWidth = 1
        Me.SplitContainerAir.TabIndex = 0
        '
        'NumericUpDownCeilingHeight
        '
        Me.NumericUpDownCeilingHeight.DecimalPlaces = 1
        Me.NumericUpDownCeilingHeight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownCeilingHeight.Location = New System.Drawing.Point(203, 24)
        Me.NumericUpDownCeilingHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericUpDownCeilingHeight.Name = "NumericUpDownCeilingHeight"
        Me.NumericUpDownCeilingHeight.Size = New System.Drawing.Size(84, 22)
        Me.NumericUpDownCeilingHeight.TabIndex = 1
        Me.NumericUpDownCeilingHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCeilingHeight
        '
        Me.LabelCeilingHeight.BackColor = System.Drawing.Color.Transparent
        Me.LabelCeilingHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCeilingHeight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCeilingHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCeilingHeight.Location = New System.Drawing.Point(7, 16)
        Me.LabelCeilingHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCeilingHeight.Name = "LabelCeilingHeight"
        Me.LabelCeilingHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCeilingHeight.Size = New System.Drawing.Size(188, 43)
        Me.LabelCeilingHeight.TabIndex = 0
        Me.LabelCeilingHeight.Text = "Average &Ceiling Height to Ground or Exposed Floor:"
        '
        'RadioGroupBoxVentilationSystemType
        '
        Me.RadioGroupBoxVentilationSystemType.Controls.Add(Me.PanelVentSystemDetails)
        Me.RadioGroupBoxVentilationSystemType.Controls.Add(Me.optVentTypeHRV)
        Me.RadioGroupBoxVentilationSystemType.Controls.Add(Me.optVentTypeNoHRV)
        Me.RadioGroupBoxVentilationSystemType.Controls.Add(Me.optVentTypeNone)
        Me.RadioGroupBoxVentilationSystemType.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxVentilationSystemType.Location = New System.Drawing.Point(5, 354)
        Me.RadioGroupBoxVentilationSystemType.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxVentilationSystemType.Name = "RadioGroupBoxVentilationSystemType"
        Me.RadioGroupBoxVentilationSystemType.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxVentilationSystemType.Size = New System.Drawing.Size(482, 220)
        Me.RadioGroupBoxVentilationSystemType.TabIndex = 5
        Me.RadioGroupBoxVentilationSystemType.TabStop = False
        Me.RadioGroupBoxVentilationSystemType.Text = "Ve&ntilation System Type"
        Me.RadioGroupBoxVentilationSystemType.Value = "0"
        '
        'PanelVentSystemDetails
        '
        Me.PanelVentSystemDetails.Controls.Add(Me.CheckBoxVentSystemIsBalanced)
        Me.PanelVentSystemDetails.Controls.Add(Me.CheckBoxVentSystemIsControllable)
        Me.PanelVentSystemDetails.Controls.Add(Me.NumericTextBoxVentSystemMaxFlowRate)
        Me.PanelVentSystemDetails.Controls.Add(Me.LabelVentSystemMaxFlowRate)
        Me.PanelVentSystemDetails.Location = New System.Drawing.Point(8, 124)
        Me.PanelVentSystemDetails.Name = "PanelVentSystemDetails"
        Me.PanelVentSystemDetails.Size = New System.Drawing.Size(467, 89)
        Me.PanelVentSystemDetails.TabIndex = 6
        Me.PanelVentSystemDetails.Visible = False
        '
        'CheckBoxVentSystemIsBalanced
        '
        Me.CheckBoxVentSystemIsBalanced.AutoSize = True
        Me.CheckBoxVentSystemIsBalanced.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVentSystemIsBalanced.Location = New System.Drawing.Point(240, 44)
        Me.CheckBoxVentSystemIsBalanced.Name = "CheckBoxVentSystemIsBalanced"
        Me.CheckBoxVentSystemIsBalanced.Size = New System.Drawing.Size(193, 32)
        Me.CheckBoxVentSystemIsBalanced.TabIndex = 6
        Me.CheckBoxVentSystemIsBalanced.Text = "System is Balanced Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with Supply and Exhaust Fans "
        Me.CheckBoxVentSystemIsBalanced.UseVisualStyleBackColor = True
        '
        'CheckBoxVentSystemIsControllable
        '
        Me.CheckBoxVentSystemIsControllable.AutoSize = True
        Me.CheckBoxVentSystemIsControllable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVentSystemIsControllable.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxVentSystemIsControllable.Name = "CheckBoxVentSystemIsControllable"
        Me.CheckBoxVentSystemIsControllable.Size = New System.Drawing.Size(351, 32)
        Me.CheckBoxVentSystemIsControllable.TabIndex = 3
        Me.CheckBoxVentSystemIsControllable.Text = "System has controls to operate at less than maximum flow," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e.g. clock timer, speed controller, or " & _
            "humidistat. "
        Me.CheckBoxVentSystemIsControllable.UseVisualStyleBackColor = True
        '
        'NumericTextBoxVentSystemMaxFlowRate
        '
        Me.NumericTextBoxVentSystemMaxFlowRate.AllowDecimal = True
        Me.NumericTextBoxVentSystemMaxFlowRate.AllowNegative = False
        Me.NumericTextBoxVentSystemMaxFlowRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxVentSystemMaxFlowRate.FormatString = "#,###"
        Me.NumericTextBoxVentSystemMaxFlowRate.Location = New System.Drawing.Point(147, 49)
        Me.NumericTextBoxVentSystemMaxFlowRate.Name = "NumericTextBoxVentSystemMaxFlowRate"
        Me.NumericTextBoxVentSystemMaxFlowRate.Size = New System.Drawing.Size(56, 22)
        Me.NumericTextBoxVentSystemMaxFlowRate.TabIndex = 5
        Me.NumericTextBoxVentSystemMaxFlowRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxVentSystemMaxFlowRate.Value = 0
        '
        'LabelVentSystemMaxFlowRate
        '
        Me.LabelVentSystemMaxFlowRate.AutoSize = True
        Me.LabelVentSystemMaxFlowRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVentSystemMaxFlowRate.Location = New System.Drawing.Point(3, 52)
        Me.LabelVentSystemMaxFlowRate.Name = "LabelVentSystemMaxFlowRate"
        Me.LabelVentSystemMaxFlowRate.Size = New System.Drawing.Size(122, 14)
        Me.LabelVentSystemMaxFlowRate.TabIndex = 4
        Me.LabelVentSystemMaxFlowRate.Text = "Max. Flow Rate, cfm:"
        '
        'optVentTypeHRV
        '
        Me.optVentTypeHRV.BackColor = System.Drawing.SystemColors.Control
        Me.optVentTypeHRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVentTypeHRV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVentTypeHRV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVentTypeHRV.Location = New System.Drawing.Point(8, 90)
        Me.optVentTypeHRV.Margin = New System.Windows.Forms.Padding(4)
        Me.optVentTypeHRV.Name = "optVentTypeHRV"
        Me.optVentTypeHRV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVentTypeHRV.Size = New System.Drawing.Size(373, 26)
        Me.optVentTypeHRV.TabIndex = 2
        Me.optVentTypeHRV.Tag = "2"
        Me.optVentTypeHRV.Text = "Heat Recovery Ventilation"
        Me.optVentTypeHRV.UseVisualStyleBackColor = False
        '
        'optVentTypeNoHRV
        '
        Me.optVentTypeNoHRV.BackColor = System.Drawing.SystemColors.Control
        Me.optVentTypeNoHRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVentTypeNoHRV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVentTypeNoHRV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVentTypeNoHRV.Location = New System.Drawing.Point(8, 61)
        Me.optVentTypeNoHRV.Margin = New System.Windows.Forms.Padding(4)
        Me.optVentTypeNoHRV.Name = "optVentTypeNoHRV"
        Me.optVentTypeNoHRV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVentTypeNoHRV.Size = New System.Drawing.Size(373, 26)
        Me.optVentTypeNoHRV.TabIndex = 1
        Me.optVentTypeNoHRV.Tag = "1"
        Me.optVentTypeNoHRV.Text = "Continuous Ventilation without Heat Recovery"
        Me.optVentTypeNoHRV.UseVisualStyleBackColor = False
        '
        'optVentTypeNone
        '
        Me.optVentTypeNone.BackColor = System.Drawing.SystemColors.Control
        Me.optVentTypeNone.Checked = True
        Me.optVentTypeNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVentTypeNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVentTypeNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVentTypeNone.Location = New System.Drawing.Point(8, 32)
        Me.optVentTypeNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optVentTypeNone.Name = "optVentTypeNone"
        Me.optVentTypeNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVentTypeNone.Size = New System.Drawing.Size(369, 26)
        Me.optVentTypeNone.TabIndex = 0
        Me.optVentTypeNone.TabStop = True
        Me.optVentTypeNone.Tag = "0"
        Me.optVentTypeNone.Text = "No Continuous Ventilation"
        Me.optVentTypeNone.UseVisualStyleBackColor = False
        '
        'LabelCeilingHeightFeet
        '
        Me.LabelCeilingHeightFeet.AutoSize = True
        Me.LabelCeilingHeightFeet.BackColor = System.Drawing.Color.Transparent
        Me.LabelCeilingHeightFeet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCeilingHeightFeet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCeilingHeightFeet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCeilingHeightFeet.Location = New System.Drawing.Point(307, 26)
        Me.LabelCeilingHeightFeet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCeilingHeightFeet.Name = "LabelCeilingHeightFeet"
        Me.LabelCeilingHeightFeet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCeilingHeightFeet.Size = New System.Drawing.Size(30, 14)
        Me.LabelCeilingHeightFeet.TabIndex = 2
        Me.LabelCeilingHeightFeet.Text = "feet"
        '
        'cmdHtHelp
        '
        Me.cmdHtHelp.AutoSize = True
        Me.cmdHtHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHtHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHtHelp.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHtHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHtHelp.Location = New System.Drawing.Point(360, 19)
        Me.cmdHtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHtHelp.Name = "cmdHtHelp"
        Me.cmdHtHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHtHelp.Size = New System.Drawing.Size(39, 40)
        Me.cmdHtHelp.TabIndex = 3
        Me.cmdHtHelp.Text = "?"
        Me.cmdHtHelp.UseVisualStyleBackColor = False
        '
        'fraEnergyBlower
        '
        Me.fraEnergyBlower.BackColor = System.Drawing.SystemColors.Control
        Me.fraEnergyBlower.Controls.Add(Me.TextBoxEnACH)
        Me.fraEnergyBlower.Controls.Add(Me.NumericTextBoxCFM50)
        Me.fraEnergyBlower.Controls.Add(Me.ArithExpressionControlEnVolume)
        Me.fraEnergyBlower.Controls.Add(Me.RadioGroupBoxBlowerTestOrEst)
        Me.fraEnergyBlower.Controls.Add(Me.LabelAirChanges)
        Me.fraEnergyBlower.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEnergyBlower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEnergyBlower.Location = New System.Drawing.Point(3, 61)
    End Sub
#End Region

End Class
