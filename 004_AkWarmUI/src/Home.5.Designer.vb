Partial Class Home
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Home))
        '
        'NumericTextBoxCoolingSystemSEER
        '
        NumericTextBoxCoolingSystemSEER.TextAlign = HorizontalAlignment.Right
        NumericTextBoxCoolingSystemSEER.Value = 0
        '
        'LabelCoolingSystemSEER
        '
        LabelCoolingSystemSEER.AutoSize = True
        LabelCoolingSystemSEER.Location = New Point(4, 45)
        LabelCoolingSystemSEER.Name = "LabelCoolingSystemSEER"
        LabelCoolingSystemSEER.Size = New Size(228, 14)
        LabelCoolingSystemSEER.TabIndex = 4
        LabelCoolingSystemSEER.Text = "Seasonal Energy Efficiency Ratio (SEER):"
        '
        'NumericTextBoxCoolingSystemSetpoint
        '
        NumericTextBoxCoolingSystemSetpoint.AllowDecimal = True
        NumericTextBoxCoolingSystemSetpoint.AllowNegative = False
        NumericTextBoxCoolingSystemSetpoint.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        NumericTextBoxCoolingSystemSetpoint.FormatString = "##.#"
        NumericTextBoxCoolingSystemSetpoint.Location = New Point(270, 8)
        NumericTextBoxCoolingSystemSetpoint.Margin = New Padding(5, 6, 5, 6)
        NumericTextBoxCoolingSystemSetpoint.Name = "NumericTextBoxCoolingSystemSetpoint"
        NumericTextBoxCoolingSystemSetpoint.Size = New Size(64, 22)
        NumericTextBoxCoolingSystemSetpoint.TabIndex = 3
        NumericTextBoxCoolingSystemSetpoint.TextAlign = HorizontalAlignment.Right
        NumericTextBoxCoolingSystemSetpoint.Value = 0
        '
        'LabelCoolingSystemSetpoint
        '
        LabelCoolingSystemSetpoint.AutoSize = True
        LabelCoolingSystemSetpoint.BackColor = Color.Transparent
        LabelCoolingSystemSetpoint.Cursor = Cursors.Default
        LabelCoolingSystemSetpoint.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelCoolingSystemSetpoint.ForeColor = SystemColors.WindowText
        LabelCoolingSystemSetpoint.Location = New Point(4, 11)
        LabelCoolingSystemSetpoint.Margin = New Padding(4, 0, 4, 0)
        LabelCoolingSystemSetpoint.Name = "LabelCoolingSystemSetpoint"
        LabelCoolingSystemSetpoint.RightToLeft = RightToLeft.No
        LabelCoolingSystemSetpoint.Size = New Size(208, 14)
        LabelCoolingSystemSetpoint.TabIndex = 2
        LabelCoolingSystemSetpoint.Text = "Cooling &Thermostat Setpoint, deg F:"
        '
        'CheckBoxCoolingSystemIsPresent
        '
        CheckBoxCoolingSystemIsPresent.AutoSize = True
        CheckBoxCoolingSystemIsPresent.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        CheckBoxCoolingSystemIsPresent.Location = New Point(17, 22)
        CheckBoxCoolingSystemIsPresent.Name = "CheckBoxCoolingSystemIsPresent"
        CheckBoxCoolingSystemIsPresent.Size = New Size(184, 18)
        CheckBoxCoolingSystemIsPresent.TabIndex = 0
        CheckBoxCoolingSystemIsPresent.Text = "Is a Cooling System Present?"
        CheckBoxCoolingSystemIsPresent.UseVisualStyleBackColor = True
        '
        'btnCalculate
        '
        btnCalculate.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        btnCalculate.AutoSize = True
        btnCalculate.Font = New Font("Tahoma", 10.8!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        btnCalculate.ForeColor = Color.DarkGreen
        HelpProvider1.SetHelpKeyword(btnCalculate, "html\calculating_and_printing_results.htm")
        HelpProvider1.SetHelpNavigator(btnCalculate, HelpNavigator.Topic)
        btnCalculate.Location = New Point(824, 3)
        btnCalculate.Margin = New Padding(4)
        btnCalculate.Name = "btnCalculate"
        HelpProvider1.SetShowHelp(btnCalculate, True)
        btnCalculate.Size = New Size(165, 36)
        btnCalculate.TabIndex = 1
        btnCalculate.Text = "Calculate"
        btnCalculate.UseVisualStyleBackColor = True
        '
        'ToolTipHints
        '
        ToolTipHints.ShowAlways = True
        '
        'BindingToShellComponents
        '
        BindingToShellComponents.DataMember = "ShellComponents"
        BindingToShellComponents.DataSource = Me.BindingToHome
        '
        'BindingToHome
        '
        Me.BindingToHome.DataSource = GetType(AkWarmCalc.HomeInputs)
        '
        'HomeMenuStrip
        '
        HomeMenuStrip.Dock = DockStyle.None
        HomeMenuStrip.Items.AddRange(New ToolStripItem() {Me.FileMenu, QCToolStripMenuItem})
        HomeMenuStrip.Location = New Point(549, 7)
        HomeMenuStrip.Name = "HomeMenuStrip"
        HomeMenuStrip.Padding = New Padding(8, 2, 0, 2)
        HomeMenuStrip.Size = New Size(47, 24)
        HomeMenuStrip.TabIndex = 6
        HomeMenuStrip.Text = "MenuStrip"
        HomeMenuStrip.Visible = False
        '
        'FileMenu
        '
        FileMenu.DropDownItems.AddRange(New ToolStripItem() {SaveToolStripMenuItem, SaveAsToolStripMenuItem, ToolStripSeparator1, PrintInputsToolStripMenuItem})
        FileMenu.ImageTransparentColor = SystemColors.ActiveBorder
        FileMenu.MergeAction = MergeAction.MatchOnly
        FileMenu.MergeIndex = 0
        FileMenu.Name = "FileMenu"
        FileMenu.Size = New Size(37, 20)
        FileMenu.Text = "&File"
        '
        'SaveToolStripMenuItem
        '
        SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), Image)
        SaveToolStripMenuItem.ImageTransparentColor = Color.Black
        SaveToolStripMenuItem.MergeAction = MergeAction.Insert
        SaveToolStripMenuItem.MergeIndex = 5
        SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        SaveToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.S), Keys)
        SaveToolStripMenuItem.Size = New Size(144, 22)
        SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        SaveAsToolStripMenuItem.MergeAction = MergeAction.Insert
        SaveAsToolStripMenuItem.MergeIndex = 6
        SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        SaveAsToolStripMenuItem.Size = New Size(144, 22)
        SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.MergeAction = MergeAction.Insert
        ToolStripSeparator1.MergeIndex = 7
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(141, 6)
        '
        'PrintInputsToolStripMenuItem
        '
        PrintInputsToolStripMenuItem.Name = "PrintInputsToolStripMenuItem"
        PrintInputsToolStripMenuItem.Size = New Size(144, 22)
        PrintInputsToolStripMenuItem.Text = "&Print Inputs..."
        '
        'QCToolStripMenuItem
        '
        QCToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ShowBindingInfoToolStripMenuItem, ShowFormSizeToolStripMenuItem, RaiseAnErrorToolStripMenuItem, ShowFileDebugInfoToolStripMenuItem})
        QCToolStripMenuItem.Name = "QCToolStripMenuItem"
        QCToolStripMenuItem.Size = New Size(54, 20)
        QCToolStripMenuItem.Text = "Debug"
        QCToolStripMenuItem.Visible = False
        '
        'ShowBindingInfoToolStripMenuItem
        '
        ShowBindingInfoToolStripMenuItem.Name = "ShowBindingInfoToolStripMenuItem"
        ShowBindingInfoToolStripMenuItem.Size = New Size(186, 22)
        ShowBindingInfoToolStripMenuItem.Text = "Show Binding Info"
        '
        'ShowFormSizeToolStripMenuItem
        '
        ShowFormSizeToolStripMenuItem.Name = "ShowFormSizeToolStripMenuItem"
        ShowFormSizeToolStripMenuItem.Size = New Size(186, 22)
        ShowFormSizeToolStripMenuItem.Text = "Show Form Sizes"
        '
        'RaiseAnErrorToolStripMenuItem
        '
        RaiseAnErrorToolStripMenuItem.Name = "RaiseAnErrorToolStripMenuItem"
        RaiseAnErrorToolStripMenuItem.Size = New Size(186, 22)
        RaiseAnErrorToolStripMenuItem.Text = "Raise an Error"
        '
        'ShowFileDebugInfoToolStripMenuItem
        '
        ShowFileDebugInfoToolStripMenuItem.Name = "ShowFileDebugInfoToolStripMenuItem"
        ShowFileDebugInfoToolStripMenuItem.Size = New Size(186, 22)
        ShowFileDebugInfoToolStripMenuItem.Text = "Show File Debug Info"
        '
        'ErrorProvider1
        '
        ErrorProvider1.BlinkStyle = ErrorBlinkStyle.NeverBlink
        ErrorProvider1.ContainerControl = Me
        '
        'BindingToHeaters
        '
        BindingToHeaters.DataMember = "SpaceHeaters"
        BindingToHeaters.DataSource = Me.BindingToHome
        '
        'BindingToDHWHeaters
        '
        BindingToDHWHeaters.DataMember = "DHWheaters"
        BindingToDHWHeaters.DataSource = Me.BindingToHome
        '
        'HelpProvider1
        '
        HelpProvider1.HelpNamespace = "AkWarm.chm"
        '
        'CalculationResultsControlHome
        '
        CalculationResultsControlHome.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right, AnchorStyles)
        CalculationResultsControlHome.CalcResults = Nothing
        CalculationResultsControlHome.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        CalculationResultsControlHome.Location = New Point(0, 7)
        CalculationResultsControlHome.Margin = New Padding(5, 6, 5, 6)
        CalculationResultsControlHome.Name = "CalculationResultsControlHome"
        CalculationResultsControlHome.Size = New Size(992, 641)
        CalculationResultsControlHome.TabIndex = 7
        CalculationResultsControlHome.Visible = False
        '
        'Home
        '
        Me.AutoScaleDimensions = New SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New Size(1000, 625)
        Me.AutoValidate = Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New Size(1002, 652)
        Me.Controls.Add(Me.HomeMenuStrip)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.TabControlHomeInputs)
        Me.Controls.Add(Me.CalculationResultsControlHome)
        Me.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpNavigator(Me, Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Me.KeyPreview = True
        Me.Margin = New Padding(4)
        Me.MinimizeBox = False
        Me.MinimumSize = New Size(400, 200)
        Me.Name = "Home"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Home Description"
        Me.TabControlHomeInputs.ResumeLayout(False)
        Me.tabClient.ResumeLayout(False)
        Me.SplitContainerClientTab.Panel1.ResumeLayout(False)
        Me.SplitContainerClientTab.Panel2.ResumeLayout(False)
        Me.SplitContainerClientTab.ResumeLayout(False)
        Me.fraClientAddr.ResumeLayout(False)
        Me.fraClientAddr.PerformLayout()
        Me.fraHomeAddr.ResumeLayout(False)
        Me.fraHomeAddr.PerformLayout()
        Me.fraClientName.ResumeLayout(False)
        Me.fraClientName.PerformLayout()
        Me.pnlRater.ResumeLayout(False)
        Me.pnlRater.PerformLayout()
        Me.fraRatingInfo.ResumeLayout(False)
        Me.fraRatingInfo.PerformLayout()
        Me.tabGeneral.ResumeLayout(False)
        Me.SplitContainerGeneral.Panel1.ResumeLayout(False)
        Me.SplitContainerGeneral.Panel2.ResumeLayout(False)
        Me.SplitContainerGeneral.ResumeLayout(False)
        Me.fraOccupancy.ResumeLayout(False)
        Me.fraOccupancy.PerformLayout()
        Me.RadioGroupBoxOccupancy.ResumeLayout(False)
        Me.fraHouseType.ResumeLayout(False)
        Me.fraHouseType.PerformLayout()
        Me.TableLayoutPanelHouseType.ResumeLayout(False)
        Me.TableLayoutPanelHouseType.PerformLayout()
        Me.PanelMobileHomeSN.ResumeLayout(False)
        Me.PanelMobileHomeSN.PerformLayout()
        Me.PanelNumBedrooms.ResumeLayout(False)
        Me.PanelNumBedrooms.PerformLayout()
        Me.PanelYearBuilt.ResumeLayout(False)
        Me.PanelYearBuilt.PerformLayout()
        Me.PanelNumLivingUnits.ResumeLayout(False)
        Me.PanelNumLivingUnits.PerformLayout()
        Me.PanelUnitLocation.ResumeLayout(False)
        Me.PanelUnitLocation.PerformLayout()
        Me.RadioGroupBoxWindshielding.ResumeLayout(False)
        Me.RadioGroupBoxWindshielding.PerformLayout()
        Me.fraActualEnergy.ResumeLayout(False)
        Me.fraActualEnergy.PerformLayout()
        Me.tabNotes.ResumeLayout(False)
        Me.ContextMenuStripRichTextBox.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabShell.ResumeLayout(False)
        Me.PanelShellComponentsList.ResumeLayout(False)
        CType(Me.DataGridViewShellComponentsByCategory, ComponentModel.ISupportInitialize).EndInit()
        Me.TabAir.ResumeLayout(False)
        Me.SplitContainerAir.Panel1.ResumeLayout(False)
        Me.SplitContainerAir.Panel1.PerformLayout()
        Me.SplitContainerAir.Panel2.ResumeLayout(False)
        Me.SplitContainerAir.ResumeLayout(False)
        CType(Me.NumericUpDownCeilingHeight, ComponentModel.ISupportInitialize).EndInit()
        Me.RadioGroupBoxVentilationSystemType.ResumeLayout(False)
        Me.PanelVentSystemDetails.ResumeLayout(False)
        Me.PanelVentSystemDetails.PerformLayout()
        Me.fraEnergyBlower.ResumeLayout(False)
        Me.fraEnergyBlower.PerformLayout()
        Me.RadioGroupBoxBlowerTestOrEst.ResumeLayout(False)
        Me.RadioGroupBoxBlowerTestOrEst.PerformLayout()
        Me.GroupBoxVentilationImprovements.ResumeLayout(False)
        Me.GroupBoxAirImprovements.ResumeLayout(False)
        Me.PanelAirLeakageImprovementInputs.ResumeLayout(False)
        Me.PanelAirLeakageImprovementInputs.PerformLayout()
        Me.TabHeater.ResumeLayout(False)
        Me.TabHeater.PerformLayout()
        Me.RadioGroupBoxNightSetbackThermostat.ResumeLayout(False)
        Me.RadioGroupBoxNightSetbackThermostat.PerformLayout()
        Me.TabControlHeaters.ResumeLayout(False)
        Me.TabPagePrimaryHeater.ResumeLayout(False)
        Me.SplitContainerHeatingSystem.Panel1.ResumeLayout(False)
        Me.SplitContainerHeatingSystem.Panel1.PerformLayout()
        Me.SplitContainerHeatingSystem.Panel2.ResumeLayout(False)
        Me.SplitContainerHeatingSystem.ResumeLayout(False)
        Me.PanelHeaterInputs.ResumeLayout(False)
        Me.PanelHeaterInputs.PerformLayout()
        Me.GroupBoxHeaterUpgradeDevicesPresent.ResumeLayout(False)
        Me.RadioGroupBoxHeaterLoad.ResumeLayout(False)
        Me.PanelHeaterImprovements.ResumeLayout(False)
        Me.RadioGroupBoxHeaterImprovementType.ResumeLayout(False)
        Me.RadioGroupBoxHeaterImprovementType.PerformLayout()
        Me.PanelHeatingSystemUpgrade.ResumeLayout(False)
        Me.PanelHeatingSystemUpgrade.PerformLayout()
        CType(Me.DataGridViewHeaterUpgradeImprovements, ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHeatingSystemReplacement.ResumeLayout(False)
        Me.GroupBoxHeatDistribution.ResumeLayout(False)
        Me.GroupBoxHeatDistribution.PerformLayout()
        Me.TabHotWater.ResumeLayout(False)
        Me.SplitContainerHotWater.Panel1.ResumeLayout(False)
        Me.SplitContainerHotWater.Panel2.ResumeLayout(False)
        Me.SplitContainerHotWater.ResumeLayout(False)
        Me.fraHotWaterHeater.ResumeLayout(False)
        Me.fraHotWaterHeater.PerformLayout()
        Me.pnlDHWinfo.ResumeLayout(False)
        Me.pnlDHWinfo.PerformLayout()
        Me.GroupBoxDHWReplacement.ResumeLayout(False)
        Me.RadioGroupBoxDHWLocation.ResumeLayout(False)
        Me.fraOtherMajor.ResumeLayout(False)
        Me.RadioGroupBoxRange.ResumeLayout(False)
        Me.RadioGroupBoxDryer.ResumeLayout(False)
        Me.RadioGroupBoxMiscElectricUse.ResumeLayout(False)
        Me.TabCooling.ResumeLayout(False)
        Me.GroupBoxCoolingSystem.ResumeLayout(False)
        Me.GroupBoxCoolingSystem.PerformLayout()
        Me.PanelCoolingSystemDetails.ResumeLayout(False)
        Me.PanelCoolingSystemDetails.PerformLayout()
        Me.GroupBoxCoolingSystemDistribution.ResumeLayout(False)
        Me.GroupBoxCoolingSystemDistribution.PerformLayout()
        CType(Me.BindingToShellComponents, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingToHome, ComponentModel.ISupportInitialize).EndInit()
        Me.HomeMenuStrip.ResumeLayout(False)
        Me.HomeMenuStrip.PerformLayout()
        CType(Me.ErrorProvider1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingToHeaters, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingToDHWHeaters, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
