Partial Class Home
    Inherits System.Windows.Forms.Form

    'The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Home))
        Me.fraEnergyBlower.Margin = New System.Windows.Forms.Padding(4)
        Me.fraEnergyBlower.Name = "fraEnergyBlower"
        Me.fraEnergyBlower.Padding = New System.Windows.Forms.Padding(0)
        Me.fraEnergyBlower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraEnergyBlower.Size = New System.Drawing.Size(482, 285)
        Me.fraEnergyBlower.TabIndex = 4
        Me.fraEnergyBlower.TabStop = False
        Me.fraEnergyBlower.Text = "Air &Tightness"
        '
        'TextBoxEnACH
        '
        Me.TextBoxEnACH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxEnACH.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEnACH.Location = New System.Drawing.Point(247, 261)
        Me.TextBoxEnACH.Name = "TextBoxEnACH"
        Me.TextBoxEnACH.ReadOnly = True
        Me.TextBoxEnACH.Size = New System.Drawing.Size(204, 15)
        Me.TextBoxEnACH.TabIndex = 4
        Me.TextBoxEnACH.TabStop = False
        Me.TextBoxEnACH.Text = "(XX.XX ACH @ 50 Pa)"
        '
        'NumericTextBoxCFM50
        '
        Me.NumericTextBoxCFM50.AllowDecimal = True
        Me.NumericTextBoxCFM50.AllowNegative = False
        Me.NumericTextBoxCFM50.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxCFM50.FormatString = "#,##0"
        Me.NumericTextBoxCFM50.Location = New System.Drawing.Point(245, 230)
        Me.NumericTextBoxCFM50.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericTextBoxCFM50.Name = "NumericTextBoxCFM50"
        Me.NumericTextBoxCFM50.Size = New System.Drawing.Size(77, 22)
        Me.NumericTextBoxCFM50.TabIndex = 3
        Me.NumericTextBoxCFM50.Text = "0"
        Me.NumericTextBoxCFM50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxCFM50.Value = 0
        '
        'ArithExpressionControlEnVolume
        '
        Me.ArithExpressionControlEnVolume.ArithExpression = resources.GetObject("ArithExpressionControlEnVolume.ArithExpression")
        Me.ArithExpressionControlEnVolume.ButtonText = "Estimate From Floor Area"
        Me.ArithExpressionControlEnVolume.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArithExpressionControlEnVolume.FormatString = ""
        Me.ArithExpressionControlEnVolume.Location = New System.Drawing.Point(8, 86)
        Me.ArithExpressionControlEnVolume.Margin = New System.Windows.Forms.Padding(4)
        Me.ArithExpressionControlEnVolume.MinimumSize = New System.Drawing.Size(209, 97)
        Me.ArithExpressionControlEnVolume.Name = "ArithExpressionControlEnVolume"
        Me.ArithExpressionControlEnVolume.ShowButton = False
        Me.ArithExpressionControlEnVolume.Size = New System.Drawing.Size(446, 131)
        Me.ArithExpressionControlEnVolume.TabIndex = 1
        Me.ArithExpressionControlEnVolume.Title = "Heated Volume Calculations, cubic feet:"
        '
        'RadioGroupBoxBlowerTestOrEst
        '
        Me.RadioGroupBoxBlowerTestOrEst.Controls.Add(Me.optACEstimated)
        Me.RadioGroupBoxBlowerTestOrEst.Controls.Add(Me.optACBlowerTest)
        Me.RadioGroupBoxBlowerTestOrEst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxBlowerTestOrEst.Location = New System.Drawing.Point(8, 19)
        Me.RadioGroupBoxBlowerTestOrEst.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxBlowerTestOrEst.Name = "RadioGroupBoxBlowerTestOrEst"
        Me.RadioGroupBoxBlowerTestOrEst.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxBlowerTestOrEst.Size = New System.Drawing.Size(377, 58)
        Me.RadioGroupBoxBlowerTestOrEst.TabIndex = 0
        Me.RadioGroupBoxBlowerTestOrEst.TabStop = False
        Me.RadioGroupBoxBlowerTestOrEst.Value = "0"
        '
        'optACEstimated
        '
        Me.optACEstimated.AutoSize = True
        Me.optACEstimated.BackColor = System.Drawing.SystemColors.Control
        Me.optACEstimated.Cursor = System.Windows.Forms.Cursors.Default
        Me.optACEstimated.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optACEstimated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optACEstimated.Location = New System.Drawing.Point(179, 22)
        Me.optACEstimated.Margin = New System.Windows.Forms.Padding(4)
        Me.optACEstimated.Name = "optACEstimated"
        Me.optACEstimated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optACEstimated.Size = New System.Drawing.Size(147, 18)
        Me.optACEstimated.TabIndex = 1
        Me.optACEstimated.Tag = "1"
        Me.optACEstimated.Text = "Estimated Air Changes"
        Me.optACEstimated.UseVisualStyleBackColor = False
        '
        'optACBlowerTest
        '
        Me.optACBlowerTest.AutoSize = True
        Me.optACBlowerTest.BackColor = System.Drawing.SystemColors.Control
        Me.optACBlowerTest.Checked = True
        Me.optACBlowerTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.optACBlowerTest.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optACBlowerTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optACBlowerTest.Location = New System.Drawing.Point(8, 22)
        Me.optACBlowerTest.Margin = New System.Windows.Forms.Padding(4)
        Me.optACBlowerTest.Name = "optACBlowerTest"
        Me.optACBlowerTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optACBlowerTest.Size = New System.Drawing.Size(121, 18)
        Me.optACBlowerTest.TabIndex = 0
        Me.optACBlowerTest.TabStop = True
        Me.optACBlowerTest.Tag = "0"
        Me.optACBlowerTest.Text = "Blower Door Test"
        Me.optACBlowerTest.UseVisualStyleBackColor = False
        '
        'LabelAirChanges
        '
        Me.LabelAirChanges.AutoSize = True
        Me.LabelAirChanges.BackColor = System.Drawing.Color.Transparent
        Me.LabelAirChanges.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAirChanges.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAirChanges.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelAirChanges.Location = New System.Drawing.Point(5, 235)
        Me.LabelAirChanges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAirChanges.Name = "LabelAirChanges"
        Me.LabelAirChanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAirChanges.Size = New System.Drawing.Size(178, 14)
        Me.LabelAirChanges.TabIndex = 2
        Me.LabelAirChanges.Text = "Blower Door CFM at 50 Pascals:"
        '
        'GroupBoxVentilationImprovements
        '
        Me.GroupBoxVentilationImprovements.Controls.Add(Me.ImprovementInputsControlVentilationImprovements)
        Me.GroupBoxVentilationImprovements.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxVentilationImprovements.Location = New System.Drawing.Point(4, 305)
        Me.GroupBoxVentilationImprovements.Name = "GroupBoxVentilationImprovements"
        Me.GroupBoxVentilationImprovements.Size = New System.Drawing.Size(487, 249)
        Me.GroupBoxVentilationImprovements.TabIndex = 2
        Me.GroupBoxVentilationImprovements.TabStop = False
        Me.GroupBoxVentilationImprovements.Text = "Ventilation Improvements"
        '
        'ImprovementInputsControlVentilationImprovements
        '
        Me.ImprovementInputsControlVentilationImprovements.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImprovementInputsControlVentilationImprovements.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlVentilationImprovements.BoilerplateCategory = "vent"
        Me.ImprovementInputsControlVentilationImprovements.Datasource = Nothing
        Me.ImprovementInputsControlVentilationImprovements.DisplayMember = ""
        Me.ImprovementInputsControlVentilationImprovements.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlVentilationImprovements.ImprovementInputs = resources.GetObject("ImprovementInputsControlVentilationImprovements.ImprovementInputs")
        Me.ImprovementInputsControlVentilationImprovements.Location = New System.Drawing.Point(8, 27)
        Me.ImprovementInputsControlVentilationImprovements.MinimumSize = New System.Drawing.Size(277, 152)
        Me.ImprovementInputsControlVentilationImprovements.Name = "ImprovementInputsControlVentilationImprovements"
        Me.ImprovementInputsControlVentilationImprovements.SelectedIndex = -1
        Me.ImprovementInputsControlVentilationImprovements.Size = New System.Drawing.Size(473, 216)
        Me.ImprovementInputsControlVentilationImprovements.TabIndex = 1
        Me.ImprovementInputsControlVentilationImprovements.ValueMember = ""
        '
        'GroupBoxAirImprovements
        '
        Me.GroupBoxAirImprovements.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxAirImprovements.Controls.Add(Me.PanelAirLeakageImprovementInputs)
        Me.GroupBoxAirImprovements.Controls.Add(Me.ImprovementInputsControlAirLeakage)
        Me.GroupBoxAirImprovements.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAirImprovements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxAirImprovements.Location = New System.Drawing.Point(4, 16)
        Me.GroupBoxAirImprovements.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxAirImprovements.Name = "GroupBoxAirImprovements"
        Me.GroupBoxAirImprovements.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBoxAirImprovements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBoxAirImprovements.Size = New System.Drawing.Size(487, 282)
        Me.GroupBoxAirImprovements.TabIndex = 0
        Me.GroupBoxAirImprovements.TabStop = False
        Me.GroupBoxAirImprovements.Text = "Air &Leakage Improvements"
        '
        'PanelAirLeakageImprovementInputs
        '
        Me.PanelAirLeakageImprovementInputs.CausesValidation = False
        Me.PanelAirLeakageImprovementInputs.Controls.Add(Me.NumericTextBoxAirReduction)
        Me.PanelAirLeakageImprovementInputs.Controls.Add(Me.NumericTextBoxAirCost)
        Me.PanelAirLeakageImprovementInputs.Controls.Add(Me.lblAirReduction)
        Me.PanelAirLeakageImprovementInputs.Controls.Add(Me.lblAirCost)
        Me.PanelAirLeakageImprovementInputs.Location = New System.Drawing.Point(7, 202)
        Me.PanelAirLeakageImprovementInputs.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelAirLeakageImprovementInputs.Name = "PanelAirLeakageImprovementInputs"
        Me.PanelAirLeakageImprovementInputs.Size = New System.Drawing.Size(457, 73)
        Me.PanelAirLeakageImprovementInputs.TabIndex = 1
        Me.PanelAirLeakageImprovementInputs.Visible = False
        '
        'NumericTextBoxAirReduction
        '
        Me.NumericTextBoxAirReduction.AllowDecimal = True
        Me.NumericTextBoxAirReduction.AllowNegative = False
        Me.NumericTextBoxAirReduction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxAirReduction.FormatString = ""
        Me.NumericTextBoxAirReduction.Location = New System.Drawing.Point(315, 7)
        Me.NumericTextBoxAirReduction.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericTextBoxAirReduction.Name = "NumericTextBoxAirReduction"
        Me.NumericTextBoxAirReduction.Size = New System.Drawing.Size(75, 22)
        Me.NumericTextBoxAirReduction.TabIndex = 1
        Me.NumericTextBoxAirReduction.Text = "0"
        Me.NumericTextBoxAirReduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxAirReduction.Value = 0
        '
        'NumericTextBoxAirCost
        '
        Me.NumericTextBoxAirCost.AllowDecimal = True
        Me.NumericTextBoxAirCost.AllowNegative = False
        Me.NumericTextBoxAirCost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxAirCost.FormatString = "$#,##0.00"
        Me.NumericTextBoxAirCost.Location = New System.Drawing.Point(315, 42)
        Me.NumericTextBoxAirCost.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericTextBoxAirCost.Name = "NumericTextBoxAirCost"
        Me.NumericTextBoxAirCost.Size = New System.Drawing.Size(75, 22)
        Me.NumericTextBoxAirCost.TabIndex = 3
        Me.NumericTextBoxAirCost.Text = "$0.00"
        Me.NumericTextBoxAirCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxAirCost.Value = 0
        '
        'lblAirReduction
        '
        Me.lblAirReduction.AutoSize = True
        Me.lblAirReduction.BackColor = System.Drawing.Color.Transparent
        Me.lblAirReduction.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirReduction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirReduction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAirReduction.Location = New System.Drawing.Point(4, 11)
        Me.lblAirReduction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAirReduction.Name = "lblAirReduction"
        Me.lblAirReduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirReduction.Size = New System.Drawing.Size(250, 14)
        Me.lblAirReduction.TabIndex = 0
        Me.lblAirReduction.Text = "Reduction in Air Leakage, CFM at 50 Pascals:"
        '
        'lblAirCost
        '
        Me.lblAirCost.AutoSize = True
        Me.lblAirCost.BackColor = System.Drawing.Color.Transparent
        Me.lblAirCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirCost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAirCost.Location = New System.Drawing.Point(4, 46)
        Me.lblAirCost.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAirCost.Name = "lblAirCost"
        Me.lblAirCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirCost.Size = New System.Drawing.Size(192, 14)
        Me.lblAirCost.TabIndex = 2
        Me.lblAirCost.Text = "Cost of Achieving that Reduction:"
        '
        'ImprovementInputsControlAirLeakage
        '
        Me.ImprovementInputsControlAirLeakage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImprovementInputsControlAirLeakage.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlAirLeakage.BoilerplateCategory = "None"
        Me.ImprovementInputsControlAirLeakage.Datasource = Nothing
        Me.ImprovementInputsControlAirLeakage.DisplayMember = ""
        Me.ImprovementInputsControlAirLeakage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlAirLeakage.IDLabel = "Evaluate Air Tightening?"
        Me.ImprovementInputsControlAirLeakage.ImprovementInputs = resources.GetObject("ImprovementInputsControlAirLeakage.ImprovementInputs")
        Me.ImprovementInputsControlAirLeakage.Location = New System.Drawing.Point(8, 28)
        Me.ImprovementInputsControlAirLeakage.Margin = New System.Windows.Forms.Padding(4)
        Me.ImprovementInputsControlAirLeakage.MinimumSize = New System.Drawing.Size(299, 140)
        Me.ImprovementInputsControlAirLeakage.Name = "ImprovementInputsControlAirLeakage"
        Me.ImprovementInputsControlAirLeakage.SelectedIndex = -1
        Me.ImprovementInputsControlAirLeakage.ShowCostInputs = False
        Me.ImprovementInputsControlAirLeakage.Size = New System.Drawing.Size(473, 166)
        Me.ImprovementInputsControlAirLeakage.TabIndex = 0
        Me.ImprovementInputsControlAirLeakage.ValueMember = ""
        '
        'TabHeater
        '
        Me.TabHeater.Controls.Add(Me.NumericTextBoxHtgSetpoint)
        Me.TabHeater.Controls.Add(Me.ImprovementInputsControlHeaterSetback)
        Me.TabHeater.Controls.Add(Me.RadioGroupBoxNightSetbackThermostat)
        Me.TabHeater.Controls.Add(Me.TabControlHeaters)
        Me.TabHeater.Controls.Add(Me.Label13)
        Me.TabHeater.Location = New System.Drawing.Point(4, 36)
        Me.TabHeater.Margin = New System.Windows.Forms.Padding(4)
        Me.TabHeater.Name = "TabHeater"
        Me.TabHeater.Padding = New System.Windows.Forms.Padding(4)
        Me.TabHeater.Size = New System.Drawing.Size(992, 605)
        Me.TabHeater.TabIndex = 4
        Me.TabHeater.Text = "Heater"
        Me.TabHeater.UseVisualStyleBackColor = True
        '
        'NumericTextBoxHtgSetpoint
        '
        Me.NumericTextBoxHtgSetpoint.AllowDecimal = True
        Me.NumericTextBoxHtgSetpoint.AllowNegative = False
        Me.NumericTextBoxHtgSetpoint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxHtgSetpoint.FormatString = "##.#"
        Me.NumericTextBoxHtgSetpoint.Location = New System.Drawing.Point(266, 40)
        Me.NumericTextBoxHtgSetpoint.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxHtgSetpoint.Name = "NumericTextBoxHtgSetpoint"
        Me.NumericTextBoxHtgSetpoint.Size = New System.Drawing.Size(56, 22)
        Me.NumericTextBoxHtgSetpoint.TabIndex = 1
        Me.NumericTextBoxHtgSetpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxHtgSetpoint.Value = 0
        '
        'ImprovementInputsControlHeaterSetback
        '
        Me.ImprovementInputsControlHeaterSetback.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImprovementInputsControlHeaterSetback.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ImprovementInputsControlHeaterSetback.BoilerplateCategory = "None"
        Me.ImprovementInputsControlHeaterSetback.Datasource = Nothing
        Me.ImprovementInputsControlHeaterSetback.DisplayMember = ""
        Me.ImprovementInputsControlHeaterSetback.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImprovementInputsControlHeaterSetback.IDLabel = "Evaluate Setback Therm. Improvement?"
        Me.ImprovementInputsControlHeaterSetback.ImprovementInputs = resources.GetObject("ImprovementInputsControlHeaterSetback.ImprovementInputs")
        Me.ImprovementInputsControlHeaterSetback.Location = New System.Drawing.Point(597, 6)
        Me.ImprovementInputsControlHeaterSetback.Margin = New System.Windows.Forms.Padding(4)
        Me.ImprovementInputsControlHeaterSetback.MaximumSize = New System.Drawing.Size(420, 200)
        Me.ImprovementInputsControlHeaterSetback.MinimumSize = New System.Drawing.Size(299, 140)
        Me.ImprovementInputsControlHeaterSetback.Name = "ImprovementInputsControlHeaterSetback"
        Me.ImprovementInputsControlHeaterSetback.SelectedIndex = -1
        Me.ImprovementInputsControlHeaterSetback.Size = New System.Drawing.Size(391, 140)
        Me.ImprovementInputsControlHeaterSetback.TabIndex = 3
        Me.ImprovementInputsControlHeaterSetback.ValueMember = ""
        '
        'RadioGroupBoxNightSetbackThermostat
        '
        Me.RadioGroupBoxNightSetbackThermostat.Controls.Add(Me.optSetbackAll)
        Me.RadioGroupBoxNightSetbackThermostat.Controls.Add(Me.optSetbackHalf)
        Me.RadioGroupBoxNightSetbackThermostat.Controls.Add(Me.optSetbackNone)
        Me.RadioGroupBoxNightSetbackThermostat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxNightSetbackThermostat.Location = New System.Drawing.Point(355, 11)
        Me.RadioGroupBoxNightSetbackThermostat.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxNightSetbackThermostat.Name = "RadioGroupBoxNightSetbackThermostat"
        Me.RadioGroupBoxNightSetbackThermostat.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxNightSetbackThermostat.Size = New System.Drawing.Size(227, 108)
        Me.RadioGroupBoxNightSetbackThermostat.TabIndex = 2
        Me.RadioGroupBoxNightSetbackThermostat.TabStop = False
        Me.RadioGroupBoxNightSetbackThermostat.Text = "Night Setback Thermostat"
        Me.RadioGroupBoxNightSetbackThermostat.Value = "0"
        '
        'optSetbackAll
        '
        Me.optSetbackAll.AutoSize = True
        Me.optSetbackAll.BackColor = System.Drawing.SystemColors.Control
        Me.optSetbackAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSetbackAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSetbackAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSetbackAll.Location = New System.Drawing.Point(8, 73)
        Me.optSetbackAll.Margin = New System.Windows.Forms.Padding(4)
        Me.optSetbackAll.Name = "optSetbackAll"
        Me.optSetbackAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSetbackAll.Size = New System.Drawing.Size(144, 18)
        Me.optSetbackAll.TabIndex = 2
        Me.optSetbackAll.Tag = "2"
        Me.optSetbackAll.Text = "Controls All the Home"
        Me.optSetbackAll.UseVisualStyleBackColor = False
        '
        'optSetbackHalf
        '
        Me.optSetbackHalf.AutoSize = True
        Me.optSetbackHalf.BackColor = System.Drawing.SystemColors.Control
        Me.optSetbackHalf.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSetbackHalf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSetbackHalf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSetbackHalf.Location = New System.Drawing.Point(8, 48)
        Me.optSetbackHalf.Margin = New System.Windows.Forms.Padding(4)
        Me.optSetbackHalf.Name = "optSetbackHalf"
        Me.optSetbackHalf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSetbackHalf.Size = New System.Drawing.Size(152, 18)
        Me.optSetbackHalf.TabIndex = 1
        Me.optSetbackHalf.Tag = "1"
        Me.optSetbackHalf.Text = "Controls Half the Home"
        Me.optSetbackHalf.UseVisualStyleBackColor = False
        '
        'optSetbackNone
        '
        Me.optSetbackNone.AutoSize = True
        Me.optSetbackNone.BackColor = System.Drawing.SystemColors.Control
        Me.optSetbackNone.Checked = True
        Me.optSetbackNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSetbackNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSetbackNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSetbackNone.Location = New System.Drawing.Point(8, 24)
        Me.optSetbackNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optSetbackNone.Name = "optSetbackNone"
        Me.optSetbackNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSetbackNone.Size = New System.Drawing.Size(54, 18)
        Me.optSetbackNone.TabIndex = 0
        Me.optSetbackNone.TabStop = True
        Me.optSetbackNone.Tag = "0"
        Me.optSetbackNone.Text = "None"
        Me.optSetbackNone.UseVisualStyleBackColor = False
        '
        'TabControlHeaters
        '
        Me.TabControlHeaters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlHeaters.Controls.Add(Me.TabPagePrimaryHeater)
        Me.TabControlHeaters.Controls.Add(Me.TabPageSecondaryHeater)
        Me.TabControlHeaters.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlHeaters.Location = New System.Drawing.Point(0, 127)
        Me.TabControlHeaters.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControlHeaters.Name = "TabControlHeaters"
        Me.TabControlHeaters.SelectedIndex = 0
        Me.TabControlHeaters.Size = New System.Drawing.Size(980, 462)
        Me.TabControlHeaters.TabIndex = 4
        '
        'TabPagePrimaryHeater
        '
        Me.TabPagePrimaryHeater.BackColor = System.Drawing.Color.Transparent
        Me.TabPagePrimaryHeater.Controls.Add(Me.SplitContainerHeatingSystem)
        Me.TabPagePrimaryHeater.Location = New System.Drawing.Point(4, 26)
        Me.TabPagePrimaryHeater.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPagePrimaryHeater.Name = "TabPagePrimaryHeater"
        Me.TabPagePrimaryHeater.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPagePrimaryHeater.Size = New System.Drawing.Size(972, 432)
        Me.TabPagePrimaryHeater.TabIndex = 0
        Me.TabPagePrimaryHeater.Text = "Primary System"
        Me.TabPagePrimaryHeater.UseVisualStyleBackColor = True
        '
        'SplitContainerHeatingSystem
        '
        Me.SplitContainerHeatingSystem.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SplitContainerHeatingSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHeatingSystem.IsSplitterFixed = True
        Me.SplitContainerHeatingSystem.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerHeatingSystem.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerHeatingSystem.Name = "SplitContainerHeatingSystem"
        '
        'SplitContainerHeatingSystem.Panel1
        '
        Me.SplitContainerHeatingSystem.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerHeatingSystem.Panel1.Controls.Add(Me.lblEquipType)
        Me.SplitContainerHeatingSystem.Panel1.Controls.Add(Me.HeaterSelectionControlSpaceHeater)
        Me.SplitContainerHeatingSystem.Panel1.Controls.Add(Me.LabelHeaterFuelType)
        Me.SplitContainerHeatingSystem.Panel1.Controls.Add(Me.cboHeaterFuel)
        Me.SplitContainerHeatingSystem.Panel1.Controls.Add(Me.PanelHeaterInputs)
        '
        'SplitContainerHeatingSystem.Panel2
        '
        Me.SplitContainerHeatingSystem.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerHeatingSystem.Panel2.Controls.Add(Me.PanelHeaterImprovements)
        Me.SplitContainerHeatingSystem.Panel2.Controls.Add(Me.GroupBoxHeatDistribution)
        Me.SplitContainerHeatingSystem.Panel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainerHeatingSystem.Size = New System.Drawing.Size(964, 424)
        Me.SplitContainerHeatingSystem.SplitterDistance = 478
        Me.SplitContainerHeatingSystem.SplitterWidth = 1
        Me.SplitContainerHeatingSystem.TabIndex = 0
        '
        'lblEquipType
        '
        Me.lblEquipType.AutoSize = True
        Me.lblEquipType.BackColor = System.Drawing.Color.Transparent
        Me.lblEquipType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEquipType.Location = New System.Drawing.Point(7, 60)
        Me.lblEquipType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEquipType.Name = "lblEquipType"
        Me.lblEquipType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipType.Size = New System.Drawing.Size(73, 14)
        Me.lblEquipType.TabIndex = 2
        Me.lblEquipType.Text = "E&quip Type:"
        Me.lblEquipType.Visible = False
        '
        'HeaterSelectionControlSpaceHeater
        '
        Me.HeaterSelectionControlSpaceHeater.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaterSelectionControlSpaceHeater.AutoSize = True
        Me.HeaterSelectionControlSpaceHeater.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeaterSelectionControlSpaceHeater.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaterSelectionControlSpaceHeater.HeaterType = AkWarmUI.DialogSelectHeater.HeaterType.Space
        Me.HeaterSelectionControlSpaceHeater.Location = New System.Drawing.Point(100, 53)
        Me.HeaterSelectionControlSpaceHeater.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.HeaterSelectionControlSpaceHeater.MaximumSize = New System.Drawing.Size(400, 40)
        Me.HeaterSelectionControlSpaceHeater.Name = "HeaterSelectionControlSpaceHeater"
        Me.HeaterSelectionControlSpaceHeater.Size = New System.Drawing.Size(355, 24)
        Me.HeaterSelectionControlSpaceHeater.TabIndex = 3
        Me.HeaterSelectionControlSpaceHeater.Value = CType(0, Short)
        Me.HeaterSelectionControlSpaceHeater.Visible = False
        '
        'LabelHeaterFuelType
        '
        Me.LabelHeaterFuelType.AutoSize = True
        Me.LabelHeaterFuelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeaterFuelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelHeaterFuelType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeaterFuelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelHeaterFuelType.Location = New System.Drawing.Point(7, 17)
        Me.LabelHeaterFuelType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHeaterFuelType.Name = "LabelHeaterFuelType"
        Me.LabelHeaterFuelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHeaterFuelType.Size = New System.Drawing.Size(65, 14)
        Me.LabelHeaterFuelType.TabIndex = 0
        Me.LabelHeaterFuelType.Text = "F&uel Type:"
        '
        'cboHeaterFuel
        '
        Me.cboHeaterFuel.BackColor = System.Drawing.SystemColors.Window
        Me.cboHeaterFuel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHeaterFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeaterFuel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeaterFuel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHeaterFuel.Location = New System.Drawing.Point(103, 12)
        Me.cboHeaterFuel.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHeaterFuel.Name = "cboHeaterFuel"
        Me.cboHeaterFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHeaterFuel.Size = New System.Drawing.Size(264, 22)
        Me.cboHeaterFuel.TabIndex = 1
        '
        'PanelHeaterInputs
        '
        Me.PanelHeaterInputs.Controls.Add(Me.LinkLabelAHRI)
        Me.PanelHeaterInputs.Controls.Add(Me.NumericTextBoxAFUE)
        Me.PanelHeaterInputs.Controls.Add(Me.NumericTextBoxCombustEffic)
        Me.PanelHeaterInputs.Controls.Add(Me.lblAFUEpct)
        Me.PanelHeaterInputs.Controls.Add(Me.lblCombustPct)
        Me.PanelHeaterInputs.Controls.Add(Me.lblAFUE)
        Me.PanelHeaterInputs.Controls.Add(Me.lblCombustEffic)
        Me.PanelHeaterInputs.Controls.Add(Me.GroupBoxHeaterUpgradeDevicesPresent)
        Me.PanelHeaterInputs.Controls.Add(Me.RadioGroupBoxHeaterLoad)
        Me.PanelHeaterInputs.Location = New System.Drawing.Point(0, 94)
        Me.PanelHeaterInputs.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelHeaterInputs.Name = "PanelHeaterInputs"
        Me.PanelHeaterInputs.Size = New System.Drawing.Size(487, 318)
        Me.PanelHeaterInputs.TabIndex = 4
        Me.PanelHeaterInputs.Visible = False
        '
        'LinkLabelAHRI
        '
        Me.LinkLabelAHRI.AutoSize = True
        Me.LinkLabelAHRI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelAHRI.Location = New System.Drawing.Point(197, 173)
        Me.LinkLabelAHRI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabelAHRI.Name = "LinkLabelAHRI"
        Me.LinkLabelAHRI.Size = New System.Drawing.Size(97, 14)
        Me.LinkLabelAHRI.TabIndex = 8
        Me.LinkLabelAHRI.TabStop = True
        Me.LinkLabelAHRI.Text = "(AHRI Directory)"
        '
        'NumericTextBoxAFUE
        '
        Me.NumericTextBoxAFUE.AllowDecimal = True
        Me.NumericTextBoxAFUE.AllowNegative = False
        Me.NumericTextBoxAFUE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxAFUE.FormatString = "###.#"
        Me.NumericTextBoxAFUE.Location = New System.Drawing.Point(357, 169)
        Me.NumericTextBoxAFUE.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxAFUE.Name = "NumericTextBoxAFUE"
        Me.NumericTextBoxAFUE.Size = New System.Drawing.Size(68, 22)
        Me.NumericTextBoxAFUE.TabIndex = 5
        Me.NumericTextBoxAFUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxAFUE.Value = 0
        '
        'NumericTextBoxCombustEffic
        '
        Me.NumericTextBoxCombustEffic.AllowDecimal = True
        Me.NumericTextBoxCombustEffic.AllowNegative = False
        Me.NumericTextBoxCombustEffic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxCombustEffic.FormatString = "###.#"
        Me.NumericTextBoxCombustEffic.Location = New System.Drawing.Point(357, 133)
        Me.NumericTextBoxCombustEffic.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxCombustEffic.Name = "NumericTextBoxCombustEffic"
        Me.NumericTextBoxCombustEffic.Size = New System.Drawing.Size(68, 22)
        Me.NumericTextBoxCombustEffic.TabIndex = 2
        Me.NumericTextBoxCombustEffic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxCombustEffic.Value = 0
        '
        'lblAFUEpct
        '
        Me.lblAFUEpct.AutoSize = True
        Me.lblAFUEpct.BackColor = System.Drawing.Color.Transparent
        Me.lblAFUEpct.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAFUEpct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAFUEpct.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAFUEpct.Location = New System.Drawing.Point(432, 178)
        Me.lblAFUEpct.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAFUEpct.Name = "lblAFUEpct"
        Me.lblAFUEpct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAFUEpct.Size = New System.Drawing.Size(19, 14)
        Me.lblAFUEpct.TabIndex = 6
        Me.lblAFUEpct.Text = "%"
        '
        'lblCombustPct
        '
        Me.lblCombustPct.AutoSize = True
        Me.lblCombustPct.BackColor = System.Drawing.Color.Transparent
        Me.lblCombustPct.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCombustPct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombustPct.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCombustPct.Location = New System.Drawing.Point(432, 137)
        Me.lblCombustPct.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCombustPct.Name = "lblCombustPct"
        Me.lblCombustPct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCombustPct.Size = New System.Drawing.Size(19, 14)
        Me.lblCombustPct.TabIndex = 3
        Me.lblCombustPct.Text = "%"
        '
        'lblAFUE
        '
        Me.lblAFUE.AutoSize = True
        Me.lblAFUE.BackColor = System.Drawing.Color.Transparent
        Me.lblAFUE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAFUE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAFUE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAFUE.Location = New System.Drawing.Point(36, 173)
        Me.lblAFUE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAFUE.Name = "lblAFUE"
        Me.lblAFUE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAFUE.Size = New System.Drawing.Size(153, 14)
        Me.lblAFUE.TabIndex = 4
        Me.lblAFUE.Text = "Certified &AFUE, if Available:"
        '
        'lblCombustEffic
        '
        Me.lblCombustEffic.AutoSize = True
        Me.lblCombustEffic.BackColor = System.Drawing.Color.Transparent
        Me.lblCombustEffic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCombustEffic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombustEffic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCombustEffic.Location = New System.Drawing.Point(37, 137)
        Me.lblCombustEffic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCombustEffic.Name = "lblCombustEffic"
        Me.lblCombustEffic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCombustEffic.Size = New System.Drawing.Size(223, 14)
        Me.lblCombustEffic.TabIndex = 1
        Me.lblCombustEffic.Text = "&Combustion Test Efficiency, if Available:"
        '
        'GroupBoxHeaterUpgradeDevicesPresent
        '
        Me.GroupBoxHeaterUpgradeDevicesPresent.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxHeaterUpgradeDevicesPresent.Controls.Add(Me.CheckedListBoxHeaterInstalledUpgrades)
        Me.GroupBoxHeaterUpgradeDevicesPresent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHeaterUpgradeDevicesPresent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxHeaterUpgradeDevicesPresent.Location = New System.Drawing.Point(103, 4)
        Me.GroupBoxHeaterUpgradeDevicesPresent.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxHeaterUpgradeDevicesPresent.Name = "GroupBoxHeaterUpgradeDevicesPresent"
        Me.GroupBoxHeaterUpgradeDevicesPresent.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBoxHeaterUpgradeDevicesPresent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBoxHeaterUpgradeDevicesPresent.Size = New System.Drawing.Size(237, 122)
        Me.GroupBoxHeaterUpgradeDevicesPresent.TabIndex = 0
        Me.GroupBoxHeaterUpgradeDevicesPresent.TabStop = False
        Me.GroupBoxHeaterUpgradeDevicesPresent.Text = "Upgrade Devices Present"
        '
        'CheckedListBoxHeaterInstalledUpgrades
        '
        Me.CheckedListBoxHeaterInstalledUpgrades.BackColor = System.Drawing.SystemColors.Control
        Me.CheckedListBoxHeaterInstalledUpgrades.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBoxHeaterInstalledUpgrades.CheckOnClick = True
        Me.CheckedListBoxHeaterInstalledUpgrades.FormattingEnabled = True
        Me.CheckedListBoxHeaterInstalledUpgrades.Location = New System.Drawing.Point(17, 26)
        Me.CheckedListBoxHeaterInstalledUpgrades.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckedListBoxHeaterInstalledUpgrades.Name = "CheckedListBoxHeaterInstalledUpgrades"
        Me.CheckedListBoxHeaterInstalledUpgrades.Size = New System.Drawing.Size(216, 34)
        Me.CheckedListBoxHeaterInstalledUpgrades.TabIndex = 0
        '
        'RadioGroupBoxHeaterLoad
        '
        Me.RadioGroupBoxHeaterLoad.BackColor = System.Drawing.SystemColors.Control
        Me.RadioGroupBoxHeaterLoad.Controls.Add(Me.optHeaterUseModerate)
        Me.RadioGroupBoxHeaterLoad.Controls.Add(Me.optHeaterUseSmall)
        Me.RadioGroupBoxHeaterLoad.Controls.Add(Me.optHeaterUseSome)
        Me.RadioGroupBoxHeaterLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxHeaterLoad.Location = New System.Drawing.Point(20, 264)
        Me.RadioGroupBoxHeaterLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxHeaterLoad.Name = "RadioGroupBoxHeaterLoad"
        Me.RadioGroupBoxHeaterLoad.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxHeaterLoad.Size = New System.Drawing.Size(403, 50)
        Me.RadioGroupBoxHeaterLoad.TabIndex = 7
        Me.RadioGroupBoxHeaterLoad.TabStop = False
        Me.RadioGroupBoxHeaterLoad.Text = "A&mount of Total Heating Load Supplied by System"
        Me.RadioGroupBoxHeaterLoad.Value = "1"
        Me.RadioGroupBoxHeaterLoad.Visible = False
        '
        'optHeaterUseModerate
        '
        Me.optHeaterUseModerate.BackColor = System.Drawing.SystemColors.Control
        Me.optHeaterUseModerate.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHeaterUseModerate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHeaterUseModerate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHeaterUseModerate.Location = New System.Drawing.Point(249, 22)
        Me.optHeaterUseModerate.Margin = New System.Windows.Forms.Padding(4)
        Me.optHeaterUseModerate.Name = "optHeaterUseModerate"
        Me.optHeaterUseModerate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHeaterUseModerate.Size = New System.Drawing.Size(145, 22)
        Me.optHeaterUseModerate.TabIndex = 2
        Me.optHeaterUseModerate.Tag = "2"
        Me.optHeaterUseModerate.Text = "Moderate (40%)"
        Me.optHeaterUseModerate.UseVisualStyleBackColor = False
        '
        'optHeaterUseSmall
        '
        Me.optHeaterUseSmall.BackColor = System.Drawing.SystemColors.Control
        Me.optHeaterUseSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHeaterUseSmall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHeaterUseSmall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHeaterUseSmall.Location = New System.Drawing.Point(8, 22)
        Me.optHeaterUseSmall.Margin = New System.Windows.Forms.Padding(4)
        Me.optHeaterUseSmall.Name = "optHeaterUseSmall"
        Me.optHeaterUseSmall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHeaterUseSmall.Size = New System.Drawing.Size(113, 22)
        Me.optHeaterUseSmall.TabIndex = 0
        Me.optHeaterUseSmall.Tag = "0"
        Me.optHeaterUseSmall.Text = "Small (10%)"
        Me.optHeaterUseSmall.UseVisualStyleBackColor = False
        '
        'optHeaterUseSome
        '
        Me.optHeaterUseSome.BackColor = System.Drawing.SystemColors.Control
        Me.optHeaterUseSome.Checked = True
        Me.optHeaterUseSome.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHeaterUseSome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHeaterUseSome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHeaterUseSome.Location = New System.Drawing.Point(128, 22)
        Me.optHeaterUseSome.Margin = New System.Windows.Forms.Padding(4)
        Me.optHeaterUseSome.Name = "optHeaterUseSome"
        Me.optHeaterUseSome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHeaterUseSome.Size = New System.Drawing.Size(113, 22)
        Me.optHeaterUseSome.TabIndex = 1
        Me.optHeaterUseSome.TabStop = True
        Me.optHeaterUseSome.Tag = "1"
        Me.optHeaterUseSome.Text = "Some (25%)"
        Me.optHeaterUseSome.UseVisualStyleBackColor = False
        '
        'PanelHeaterImprovements
        '
        Me.PanelHeaterImprovements.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelHeaterImprovements.Controls.Add(Me.RadioGroupBoxHeaterImprovementType)
        Me.PanelHeaterImprovements.Controls.Add(Me.PanelHeatingSystemUpgrade)
        Me.PanelHeaterImprovements.Controls.Add(Me.PanelHeatingSystemReplacement)
        Me.PanelHeaterImprovements.Location = New System.Drawing.Point(4, 125)
        Me.PanelHeaterImprovements.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelHeaterImprovements.Name = "PanelHeaterImprovements"
        Me.PanelHeaterImprovements.Size = New System.Drawing.Size(480, 298)
        Me.PanelHeaterImprovements.TabIndex = 37
        Me.PanelHeaterImprovements.Visible = False
        '
        'RadioGroupBoxHeaterImprovementType
        '
        Me.RadioGroupBoxHeaterImprovementType.Controls.Add(Me.optHeaterImproveTypeNew)
        Me.RadioGroupBoxHeaterImprovementType.Controls.Add(Me.optImproveTypeNone)
        Me.RadioGroupBoxHeaterImprovementType.Controls.Add(Me.optImproveTypeUpgrade)
        Me.RadioGroupBoxHeaterImprovementType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxHeaterImprovementType.Location = New System.Drawing.Point(109, 4)
        Me.RadioGroupBoxHeaterImprovementType.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxHeaterImprovementType.Name = "RadioGroupBoxHeaterImprovementType"
        Me.RadioGroupBoxHeaterImprovementType.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxHeaterImprovementType.Size = New System.Drawing.Size(251, 107)
        Me.RadioGroupBoxHeaterImprovementType.TabIndex = 1
        Me.RadioGroupBoxHeaterImprovementType.TabStop = False
        Me.RadioGroupBoxHeaterImprovementType.Text = "&Improvement Type to Evaluate"
        Me.RadioGroupBoxHeaterImprovementType.Value = "0"
        '
        'optHeaterImproveTypeNew
        '
        Me.optHeaterImproveTypeNew.AutoSize = True
        Me.optHeaterImproveTypeNew.BackColor = System.Drawing.SystemColors.Control
        Me.optHeaterImproveTypeNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHeaterImproveTypeNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHeaterImproveTypeNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHeaterImproveTypeNew.Location = New System.Drawing.Point(13, 74)
        Me.optHeaterImproveTypeNew.Margin = New System.Windows.Forms.Padding(4)
        Me.optHeaterImproveTypeNew.Name = "optHeaterImproveTypeNew"
        Me.optHeaterImproveTypeNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHeaterImproveTypeNew.Size = New System.Drawing.Size(129, 18)
        Me.optHeaterImproveTypeNew.TabIndex = 2
        Me.optHeaterImproveTypeNew.Tag = "2"
        Me.optHeaterImproveTypeNew.Text = "Install New System"
        Me.optHeaterImproveTypeNew.UseVisualStyleBackColor = False
        '
        'optImproveTypeNone
        '
        Me.optImproveTypeNone.AutoSize = True
        Me.optImproveTypeNone.BackColor = System.Drawing.SystemColors.Control
        Me.optImproveTypeNone.Checked = True
        Me.optImproveTypeNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optImproveTypeNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optImproveTypeNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optImproveTypeNone.Location = New System.Drawing.Point(13, 25)
        Me.optImproveTypeNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optImproveTypeNone.Name = "optImproveTypeNone"
        Me.optImproveTypeNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optImproveTypeNone.Size = New System.Drawing.Size(54, 18)
        Me.optImproveTypeNone.TabIndex = 0
        Me.optImproveTypeNone.TabStop = True
        Me.optImproveTypeNone.Tag = "0"
        Me.optImproveTypeNone.Text = "None"
        Me.optImproveTypeNone.UseVisualStyleBackColor = False
        '
        'optImproveTypeUpgrade
        '
        Me.optImproveTypeUpgrade.AutoSize = True
        Me.optImproveTypeUpgrade.BackColor = System.Drawing.SystemColors.Control
        Me.optImproveTypeUpgrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.optImproveTypeUpgrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optImproveTypeUpgrade.ForeColor = System.Drawing.Color.Black
        Me.optImproveTypeUpgrade.Location = New System.Drawing.Point(13, 50)
        Me.optImproveTypeUpgrade.Margin = New System.Windows.Forms.Padding(4)
        Me.optImproveTypeUpgrade.Name = "optImproveTypeUpgrade"
        Me.optImproveTypeUpgrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optImproveTypeUpgrade.Size = New System.Drawing.Size(160, 18)
        Me.optImproveTypeUpgrade.TabIndex = 1
        Me.optImproveTypeUpgrade.Tag = "1"
        Me.optImproveTypeUpgrade.Text = "Upgrade Existing System"
        Me.optImproveTypeUpgrade.UseVisualStyleBackColor = False
        '
        'PanelHeatingSystemUpgrade
        '
        Me.PanelHeatingSystemUpgrade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelHeatingSystemUpgrade.Controls.Add(Me.LabelHeaterImprovementUpgradeOptions)
        Me.PanelHeatingSystemUpgrade.Controls.Add(Me.DataGridViewHeaterUpgradeImprovements)
        Me.PanelHeatingSystemUpgrade.Location = New System.Drawing.Point(17, 119)
        Me.PanelHeatingSystemUpgrade.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelHeatingSystemUpgrade.Name = "PanelHeatingSystemUpgrade"
        Me.PanelHeatingSystemUpgrade.Size = New System.Drawing.Size(460, 174)
        Me.PanelHeatingSystemUpgrade.TabIndex = 2
        Me.PanelHeatingSystemUpgrade.Visible = False
        '
        'LabelHeaterImprovementUpgradeOptions
        '
        Me.LabelHeaterImprovementUpgradeOptions.AutoSize = True
    End Sub

End Class
