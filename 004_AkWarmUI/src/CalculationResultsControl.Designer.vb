<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculationResultsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculationResultsControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControlResults = New System.Windows.Forms.TabControl()
        Me.TabPageRating = New System.Windows.Forms.TabPage()
        Me.btnSaveOfficial = New System.Windows.Forms.Button()
        Me.cboPrintSelector = New System.Windows.Forms.ComboBox()
        Me.GroupBoxMessages = New System.Windows.Forms.GroupBox()
        Me.ButtonMoreMessages = New System.Windows.Forms.Button()
        Me.TextBoxMessages = New System.Windows.Forms.TextBox()
        Me.TextBoxEnergyRating = New System.Windows.Forms.TextBox()
        Me.LabelEnergyRating = New System.Windows.Forms.Label()
        Me.GroupBoxCO2Emissions = New System.Windows.Forms.GroupBox()
        Me.TextBoxCO2Emissions = New System.Windows.Forms.TextBox()
        Me.btnPrintRating = New System.Windows.Forms.Button()
        Me.LabelAnnualEnergyUse = New System.Windows.Forms.Label()
        Me.DataGridViewEnergyUse = New System.Windows.Forms.DataGridView()
        Me.ColumnUseType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFuelUse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelRatingStars = New System.Windows.Forms.Panel()
        Me.TabPageCostByComponent = New System.Windows.Forms.TabPage()
        Me.lblGraphTitle = New System.Windows.Forms.Label()
        Me.lblSavings = New System.Windows.Forms.Label()
        Me.lblTotalCost = New System.Windows.Forms.Label()
        Me.btnMakeBase = New System.Windows.Forms.Button()
        Me.btnCostGphToggle = New System.Windows.Forms.Button()
        Me.PanelCostByComponentGraph = New System.Windows.Forms.Panel()
        Me.TabPageImprovements = New System.Windows.Forms.TabPage()
        Me.pnlImproveProgress = New System.Windows.Forms.Panel()
        Me.lblProgBarImprovements = New System.Windows.Forms.Label()
        Me.progBarImprovements = New System.Windows.Forms.ProgressBar()
        Me.pnlImprovements = New System.Windows.Forms.Panel()
        Me.btnWordImpReport = New System.Windows.Forms.Button()
        Me.CalculationResultsImprovementsControl21 = New AkWarmUI.CalculationResultsImprovementsControl2()
        Me.LabelNoImprovements = New System.Windows.Forms.Label()
        Me.TabPageEnergyFlows = New System.Windows.Forms.TabPage()
        Me.ppviewFlows = New AkWarmReporting.PrintPreview()
        Me.TabPageReports = New System.Windows.Forms.TabPage()
        Me.ButtonPreviewReport = New System.Windows.Forms.Button()
        Me.DataRepeaterReportList = New Microsoft.VisualBasic.PowerPacks.DataRepeater()
        Me.PanelReportListItem = New System.Windows.Forms.Panel()
        Me.LabelReportDescription = New System.Windows.Forms.Label()
        Me.LabelReportTitle = New System.Windows.Forms.Label()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrProgBarImprovements = New System.Windows.Forms.Timer(Me.components)
        Me.btnPrintCostByComp = New System.Windows.Forms.Button()
        Me.TabControlResults.SuspendLayout()
        Me.TabPageRating.SuspendLayout()
        Me.GroupBoxMessages.SuspendLayout()
        Me.GroupBoxCO2Emissions.SuspendLayout()
        CType(Me.DataGridViewEnergyUse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCostByComponent.SuspendLayout()
        Me.TabPageImprovements.SuspendLayout()
        Me.pnlImproveProgress.SuspendLayout()
        Me.pnlImprovements.SuspendLayout()
        Me.TabPageEnergyFlows.SuspendLayout()
        Me.TabPageReports.SuspendLayout()
        Me.DataRepeaterReportList.ItemTemplate.SuspendLayout()
        Me.DataRepeaterReportList.SuspendLayout()
        Me.PanelReportListItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControlResults
        '
        Me.TabControlResults.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControlResults.Controls.Add(Me.TabPageRating)
        Me.TabControlResults.Controls.Add(Me.TabPageCostByComponent)
        Me.TabControlResults.Controls.Add(Me.TabPageImprovements)
        Me.TabControlResults.Controls.Add(Me.TabPageEnergyFlows)
        Me.TabControlResults.Controls.Add(Me.TabPageReports)
        Me.TabControlResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlResults.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlResults.ImageList = Me.imgList
        Me.TabControlResults.ItemSize = New System.Drawing.Size(50, 30)
        Me.TabControlResults.Location = New System.Drawing.Point(0, 0)
        Me.TabControlResults.Name = "TabControlResults"
        Me.TabControlResults.SelectedIndex = 0
        Me.TabControlResults.Size = New System.Drawing.Size(980, 539)
        Me.TabControlResults.TabIndex = 0
        '
        'TabPageRating
        '
        Me.TabPageRating.Controls.Add(Me.btnSaveOfficial)
        Me.TabPageRating.Controls.Add(Me.cboPrintSelector)
        Me.TabPageRating.Controls.Add(Me.GroupBoxMessages)
        Me.TabPageRating.Controls.Add(Me.TextBoxEnergyRating)
        Me.TabPageRating.Controls.Add(Me.LabelEnergyRating)
        Me.TabPageRating.Controls.Add(Me.GroupBoxCO2Emissions)
        Me.TabPageRating.Controls.Add(Me.btnPrintRating)
        Me.TabPageRating.Controls.Add(Me.LabelAnnualEnergyUse)
        Me.TabPageRating.Controls.Add(Me.DataGridViewEnergyUse)
        Me.TabPageRating.Controls.Add(Me.PanelRatingStars)
        Me.TabPageRating.ImageKey = "(none)"
        Me.TabPageRating.Location = New System.Drawing.Point(4, 34)
        Me.TabPageRating.Name = "TabPageRating"
        Me.TabPageRating.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRating.Size = New System.Drawing.Size(972, 501)
        Me.TabPageRating.TabIndex = 0
        Me.TabPageRating.Text = "Rating"
        Me.TabPageRating.UseVisualStyleBackColor = True
        '
        'btnSaveOfficial
        '
        Me.btnSaveOfficial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveOfficial.Image = CType(resources.GetObject("btnSaveOfficial.Image"), System.Drawing.Image)
        Me.btnSaveOfficial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveOfficial.Location = New System.Drawing.Point(788, 109)
        Me.btnSaveOfficial.Name = "btnSaveOfficial"
        Me.btnSaveOfficial.Size = New System.Drawing.Size(171, 52)
        Me.btnSaveOfficial.TabIndex = 9
        Me.btnSaveOfficial.Text = "Save as     " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Official Rating"
        Me.btnSaveOfficial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveOfficial.UseVisualStyleBackColor = True
        '
        'cboPrintSelector
        '
        Me.cboPrintSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPrintSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrintSelector.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrintSelector.FormattingEnabled = True
        Me.cboPrintSelector.Items.AddRange(New Object() {"All Pages", "Rating Certificate", "Features Report"})
        Me.cboPrintSelector.Location = New System.Drawing.Point(788, 469)
        Me.cboPrintSelector.Name = "cboPrintSelector"
        Me.cboPrintSelector.Size = New System.Drawing.Size(171, 25)
        Me.cboPrintSelector.TabIndex = 8
        '
        'GroupBoxMessages
        '
        Me.GroupBoxMessages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxMessages.Controls.Add(Me.ButtonMoreMessages)
        Me.GroupBoxMessages.Controls.Add(Me.TextBoxMessages)
        Me.GroupBoxMessages.Location = New System.Drawing.Point(673, 178)
        Me.GroupBoxMessages.Name = "GroupBoxMessages"
        Me.GroupBoxMessages.Size = New System.Drawing.Size(293, 64)
        Me.GroupBoxMessages.TabIndex = 7
        Me.GroupBoxMessages.TabStop = False
        Me.GroupBoxMessages.Text = "Rating Messages"
        '
        'ButtonMoreMessages
        '
        Me.ButtonMoreMessages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMoreMessages.AutoSize = True
        Me.ButtonMoreMessages.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonMoreMessages.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMoreMessages.Location = New System.Drawing.Point(226, 23)
        Me.ButtonMoreMessages.Name = "ButtonMoreMessages"
        Me.ButtonMoreMessages.Size = New System.Drawing.Size(60, 27)
        Me.ButtonMoreMessages.TabIndex = 1
        Me.ButtonMoreMessages.Text = "More..."
        Me.ButtonMoreMessages.UseVisualStyleBackColor = True
        '
        'TextBoxMessages
        '
        Me.TextBoxMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMessages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMessages.Location = New System.Drawing.Point(6, 27)
        Me.TextBoxMessages.Name = "TextBoxMessages"
        Me.TextBoxMessages.ReadOnly = True
        Me.TextBoxMessages.Size = New System.Drawing.Size(203, 22)
        Me.TextBoxMessages.TabIndex = 0
        '
        'TextBoxEnergyRating
        '
        Me.TextBoxEnergyRating.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEnergyRating.Location = New System.Drawing.Point(180, 204)
        Me.TextBoxEnergyRating.Name = "TextBoxEnergyRating"
        Me.TextBoxEnergyRating.ReadOnly = True
        Me.TextBoxEnergyRating.Size = New System.Drawing.Size(283, 24)
        Me.TextBoxEnergyRating.TabIndex = 6
        Me.TextBoxEnergyRating.Text = "00.0 Points, Three Stars Plus"
        Me.TextBoxEnergyRating.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelEnergyRating
        '
        Me.LabelEnergyRating.AutoSize = True
        Me.LabelEnergyRating.Location = New System.Drawing.Point(45, 207)
        Me.LabelEnergyRating.Name = "LabelEnergyRating"
        Me.LabelEnergyRating.Size = New System.Drawing.Size(111, 17)
        Me.LabelEnergyRating.TabIndex = 5
        Me.LabelEnergyRating.Text = "Energy Rating:"
        '
        'GroupBoxCO2Emissions
        '
        Me.GroupBoxCO2Emissions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCO2Emissions.Controls.Add(Me.TextBoxCO2Emissions)
        Me.GroupBoxCO2Emissions.Location = New System.Drawing.Point(158, 441)
        Me.GroupBoxCO2Emissions.Name = "GroupBoxCO2Emissions"
        Me.GroupBoxCO2Emissions.Size = New System.Drawing.Size(295, 52)
        Me.GroupBoxCO2Emissions.TabIndex = 4
        Me.GroupBoxCO2Emissions.TabStop = False
        Me.GroupBoxCO2Emissions.Text = "Carbon Dioxide Emissions"
        '
        'TextBoxCO2Emissions
        '
        Me.TextBoxCO2Emissions.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCO2Emissions.Location = New System.Drawing.Point(6, 22)
        Me.TextBoxCO2Emissions.Name = "TextBoxCO2Emissions"
        Me.TextBoxCO2Emissions.ReadOnly = True
        Me.TextBoxCO2Emissions.Size = New System.Drawing.Size(246, 24)
        Me.TextBoxCO2Emissions.TabIndex = 0
        Me.TextBoxCO2Emissions.TabStop = False
        Me.TextBoxCO2Emissions.Text = "000.000 Pounds per Year"
        Me.TextBoxCO2Emissions.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnPrintRating
        '
        Me.btnPrintRating.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintRating.Image = CType(resources.GetObject("btnPrintRating.Image"), System.Drawing.Image)
        Me.btnPrintRating.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintRating.Location = New System.Drawing.Point(788, 413)
        Me.btnPrintRating.Name = "btnPrintRating"
        Me.btnPrintRating.Size = New System.Drawing.Size(172, 54)
        Me.btnPrintRating.TabIndex = 3
        Me.btnPrintRating.Text = "Print Rating " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Report...   "
        Me.btnPrintRating.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintRating.UseVisualStyleBackColor = True
        '
        'LabelAnnualEnergyUse
        '
        Me.LabelAnnualEnergyUse.AutoSize = True
        Me.LabelAnnualEnergyUse.Location = New System.Drawing.Point(45, 3)
        Me.LabelAnnualEnergyUse.Name = "LabelAnnualEnergyUse"
        Me.LabelAnnualEnergyUse.Size = New System.Drawing.Size(143, 17)
        Me.LabelAnnualEnergyUse.TabIndex = 2
        Me.LabelAnnualEnergyUse.Text = "Annual Energy Use:"
        '
        'DataGridViewEnergyUse
        '
        Me.DataGridViewEnergyUse.AllowUserToAddRows = False
        Me.DataGridViewEnergyUse.AllowUserToDeleteRows = False
        Me.DataGridViewEnergyUse.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewEnergyUse.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridViewEnergyUse.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewEnergyUse.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEnergyUse.ColumnHeadersVisible = False
        Me.DataGridViewEnergyUse.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnUseType, Me.ColumnCost, Me.ColumnFuelUse})
        Me.DataGridViewEnergyUse.Enabled = False
        Me.DataGridViewEnergyUse.Location = New System.Drawing.Point(49, 26)
        Me.DataGridViewEnergyUse.Name = "DataGridViewEnergyUse"
        Me.DataGridViewEnergyUse.ReadOnly = True
        Me.DataGridViewEnergyUse.RowHeadersVisible = False
        Me.DataGridViewEnergyUse.RowTemplate.Height = 24
        Me.DataGridViewEnergyUse.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewEnergyUse.ShowEditingIcon = False
        Me.DataGridViewEnergyUse.Size = New System.Drawing.Size(618, 178)
        Me.DataGridViewEnergyUse.TabIndex = 1
        '
        'ColumnUseType
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnUseType.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColumnUseType.HeaderText = "Type of Use"
        Me.ColumnUseType.Name = "ColumnUseType"
        Me.ColumnUseType.ReadOnly = True
        Me.ColumnUseType.Width = 160
        '
        'ColumnCost
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnCost.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColumnCost.HeaderText = "Cost"
        Me.ColumnCost.Name = "ColumnCost"
        Me.ColumnCost.ReadOnly = True
        Me.ColumnCost.Width = 80
        '
        'ColumnFuelUse
        '
        Me.ColumnFuelUse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnFuelUse.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnFuelUse.HeaderText = "Fuel Use"
        Me.ColumnFuelUse.Name = "ColumnFuelUse"
        Me.ColumnFuelUse.ReadOnly = True
        '
        'PanelRatingStars
        '
        Me.PanelRatingStars.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRatingStars.BackColor = System.Drawing.SystemColors.Control
        Me.PanelRatingStars.Location = New System.Drawing.Point(20, 248)
        Me.PanelRatingStars.Name = "PanelRatingStars"
        Me.PanelRatingStars.Size = New System.Drawing.Size(939, 160)
        Me.PanelRatingStars.TabIndex = 0
        '
        'TabPageCostByComponent
        '
        Me.TabPageCostByComponent.Controls.Add(Me.btnPrintCostByComp)
        Me.TabPageCostByComponent.Controls.Add(Me.lblGraphTitle)
        Me.TabPageCostByComponent.Controls.Add(Me.lblSavings)
        Me.TabPageCostByComponent.Controls.Add(Me.lblTotalCost)
        Me.TabPageCostByComponent.Controls.Add(Me.btnMakeBase)
        Me.TabPageCostByComponent.Controls.Add(Me.btnCostGphToggle)
        Me.TabPageCostByComponent.Controls.Add(Me.PanelCostByComponentGraph)
        Me.TabPageCostByComponent.ImageKey = "(none)"
        Me.TabPageCostByComponent.Location = New System.Drawing.Point(4, 34)
        Me.TabPageCostByComponent.Name = "TabPageCostByComponent"
        Me.TabPageCostByComponent.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCostByComponent.Size = New System.Drawing.Size(972, 501)
        Me.TabPageCostByComponent.TabIndex = 1
        Me.TabPageCostByComponent.Text = "Cost by Component Graph"
        Me.TabPageCostByComponent.UseVisualStyleBackColor = True
        '
        'lblGraphTitle
        '
        Me.lblGraphTitle.AutoSize = True
        Me.lblGraphTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGraphTitle.Location = New System.Drawing.Point(5, 396)
        Me.lblGraphTitle.Name = "lblGraphTitle"
        Me.lblGraphTitle.Size = New System.Drawing.Size(201, 19)
        Me.lblGraphTitle.TabIndex = 1
        Me.lblGraphTitle.Text = "Energy Cost, $ per Year"
        '
        'lblSavings
        '
        Me.lblSavings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavings.Location = New System.Drawing.Point(306, 429)
        Me.lblSavings.Name = "lblSavings"
        Me.lblSavings.Size = New System.Drawing.Size(443, 22)
        Me.lblSavings.TabIndex = 5
        Me.lblSavings.Text = "Savings compared to Base Case = $324"
        Me.lblSavings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCost.Location = New System.Drawing.Point(303, 406)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Size = New System.Drawing.Size(446, 22)
        Me.lblTotalCost.TabIndex = 4
        Me.lblTotalCost.Text = "Total Cost including Lights/Appliances = $2,334"
        Me.lblTotalCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnMakeBase
        '
        Me.btnMakeBase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMakeBase.Location = New System.Drawing.Point(9, 459)
        Me.btnMakeBase.Name = "btnMakeBase"
        Me.btnMakeBase.Size = New System.Drawing.Size(261, 37)
        Me.btnMakeBase.TabIndex = 3
        Me.btnMakeBase.Text = "Make Current Run the Base Case"
        Me.btnMakeBase.UseVisualStyleBackColor = True
        '
        'btnCostGphToggle
        '
        Me.btnCostGphToggle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCostGphToggle.Location = New System.Drawing.Point(9, 423)
        Me.btnCostGphToggle.Name = "btnCostGphToggle"
        Me.btnCostGphToggle.Size = New System.Drawing.Size(261, 37)
        Me.btnCostGphToggle.TabIndex = 2
        Me.btnCostGphToggle.Text = "Compare against Base Case"
        Me.btnCostGphToggle.UseVisualStyleBackColor = True
        '
        'PanelCostByComponentGraph
        '
        Me.PanelCostByComponentGraph.BackColor = System.Drawing.SystemColors.Window
        Me.PanelCostByComponentGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCostByComponentGraph.Location = New System.Drawing.Point(6, 3)
        Me.PanelCostByComponentGraph.Name = "PanelCostByComponentGraph"
        Me.PanelCostByComponentGraph.Size = New System.Drawing.Size(743, 385)
        Me.PanelCostByComponentGraph.TabIndex = 0
        '
        'TabPageImprovements
        '
        Me.TabPageImprovements.Controls.Add(Me.pnlImproveProgress)
        Me.TabPageImprovements.Controls.Add(Me.pnlImprovements)
        Me.TabPageImprovements.Controls.Add(Me.LabelNoImprovements)
        Me.TabPageImprovements.ImageKey = "(none)"
        Me.TabPageImprovements.Location = New System.Drawing.Point(4, 34)
        Me.TabPageImprovements.Name = "TabPageImprovements"
        Me.TabPageImprovements.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImprovements.Size = New System.Drawing.Size(972, 501)
        Me.TabPageImprovements.TabIndex = 2
        Me.TabPageImprovements.Text = "Improvements"
        Me.TabPageImprovements.UseVisualStyleBackColor = True
        '
        'pnlImproveProgress
        '
        Me.pnlImproveProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImproveProgress.Controls.Add(Me.lblProgBarImprovements)
        Me.pnlImproveProgress.Controls.Add(Me.progBarImprovements)
        Me.pnlImproveProgress.Location = New System.Drawing.Point(39, 178)
        Me.pnlImproveProgress.Name = "pnlImproveProgress"
        Me.pnlImproveProgress.Size = New System.Drawing.Size(894, 63)
        Me.pnlImproveProgress.TabIndex = 3
        '
        'lblProgBarImprovements
        '
        Me.lblProgBarImprovements.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProgBarImprovements.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgBarImprovements.Location = New System.Drawing.Point(0, 0)
        Me.lblProgBarImprovements.Name = "lblProgBarImprovements"
        Me.lblProgBarImprovements.Size = New System.Drawing.Size(894, 26)
        Me.lblProgBarImprovements.TabIndex = 3
        Me.lblProgBarImprovements.Text = "Improvement Calculation Progress"
        Me.lblProgBarImprovements.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'progBarImprovements
        '
        Me.progBarImprovements.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progBarImprovements.Location = New System.Drawing.Point(0, 35)
        Me.progBarImprovements.Name = "progBarImprovements"
        Me.progBarImprovements.Size = New System.Drawing.Size(894, 28)
        Me.progBarImprovements.TabIndex = 2
        '
        'pnlImprovements
        '
        Me.pnlImprovements.Controls.Add(Me.btnWordImpReport)
        Me.pnlImprovements.Controls.Add(Me.CalculationResultsImprovementsControl21)
        Me.pnlImprovements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImprovements.Location = New System.Drawing.Point(3, 3)
        Me.pnlImprovements.Name = "pnlImprovements"
        Me.pnlImprovements.Size = New System.Drawing.Size(966, 495)
        Me.pnlImprovements.TabIndex = 2
        Me.pnlImprovements.Visible = False
        '
        'btnWordImpReport
        '
        Me.btnWordImpReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWordImpReport.AutoSize = True
        Me.btnWordImpReport.Location = New System.Drawing.Point(260, 457)
        Me.btnWordImpReport.Name = "btnWordImpReport"
        Me.btnWordImpReport.Size = New System.Drawing.Size(702, 36)
        Me.btnWordImpReport.TabIndex = 2
        Me.btnWordImpReport.Text = "Create Improvements Report in Microsoft Word (requires version 2003 or later)"
        Me.btnWordImpReport.UseVisualStyleBackColor = True
        '
        'CalculationResultsImprovementsControl21
        '
        Me.CalculationResultsImprovementsControl21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CalculationResultsImprovementsControl21.BackColor = System.Drawing.SystemColors.Control
        Me.CalculationResultsImprovementsControl21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculationResultsImprovementsControl21.ImprovementAnalyzer = Nothing
        Me.CalculationResultsImprovementsControl21.Location = New System.Drawing.Point(0, 0)
        Me.CalculationResultsImprovementsControl21.MinimumSize = New System.Drawing.Size(580, 330)
        Me.CalculationResultsImprovementsControl21.Name = "CalculationResultsImprovementsControl21"
        Me.CalculationResultsImprovementsControl21.Size = New System.Drawing.Size(973, 457)
        Me.CalculationResultsImprovementsControl21.TabIndex = 3
        '
        'LabelNoImprovements
        '
        Me.LabelNoImprovements.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNoImprovements.AutoEllipsis = True
        Me.LabelNoImprovements.Location = New System.Drawing.Point(39, 178)
        Me.LabelNoImprovements.Name = "LabelNoImprovements"
        Me.LabelNoImprovements.Size = New System.Drawing.Size(894, 146)
        Me.LabelNoImprovements.TabIndex = 4
        Me.LabelNoImprovements.Text = "No Improvements Have Been Selected"
        Me.LabelNoImprovements.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPageEnergyFlows
        '
        Me.TabPageEnergyFlows.Controls.Add(Me.ppviewFlows)
        Me.TabPageEnergyFlows.Location = New System.Drawing.Point(4, 34)
        Me.TabPageEnergyFlows.Name = "TabPageEnergyFlows"
        Me.TabPageEnergyFlows.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEnergyFlows.Size = New System.Drawing.Size(972, 501)
        Me.TabPageEnergyFlows.TabIndex = 3
        Me.TabPageEnergyFlows.Text = "Energy Flows"
        Me.TabPageEnergyFlows.UseVisualStyleBackColor = True
        '
        'ppviewFlows
        '
        Me.ppviewFlows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppviewFlows.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ppviewFlows.Location = New System.Drawing.Point(3, 3)
        Me.ppviewFlows.Margin = New System.Windows.Forms.Padding(4)
        Me.ppviewFlows.Name = "ppviewFlows"
        Me.ppviewFlows.Report = Nothing
        Me.ppviewFlows.Size = New System.Drawing.Size(966, 495)
        Me.ppviewFlows.TabIndex = 0
        Me.ppviewFlows.Zoom = 0.9R
        '
        'TabPageReports
        '
        Me.TabPageReports.Controls.Add(Me.ButtonPreviewReport)
        Me.TabPageReports.Controls.Add(Me.DataRepeaterReportList)
        Me.TabPageReports.Location = New System.Drawing.Point(4, 34)
        Me.TabPageReports.Name = "TabPageReports"
        Me.TabPageReports.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReports.Size = New System.Drawing.Size(972, 501)
        Me.TabPageReports.TabIndex = 4
        Me.TabPageReports.Text = "Reports"
        Me.TabPageReports.UseVisualStyleBackColor = True
        '
        'ButtonPreviewReport
        '
        Me.ButtonPreviewReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPreviewReport.Image = CType(resources.GetObject("ButtonPreviewReport.Image"), System.Drawing.Image)
        Me.ButtonPreviewReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPreviewReport.Location = New System.Drawing.Point(794, 441)
        Me.ButtonPreviewReport.Name = "ButtonPreviewReport"
        Me.ButtonPreviewReport.Size = New System.Drawing.Size(172, 54)
        Me.ButtonPreviewReport.TabIndex = 4
        Me.ButtonPreviewReport.Text = "Print Report...   "
        Me.ButtonPreviewReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPreviewReport.UseVisualStyleBackColor = True
        '
        'DataRepeaterReportList
        '
        Me.DataRepeaterReportList.AllowUserToAddItems = False
        Me.DataRepeaterReportList.AllowUserToDeleteItems = False
        Me.DataRepeaterReportList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataRepeaterReportList.ItemHeaderVisible = False
        '
        'DataRepeaterReportList.ItemTemplate
        '
        Me.DataRepeaterReportList.ItemTemplate.AutoSize = True
        Me.DataRepeaterReportList.ItemTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DataRepeaterReportList.ItemTemplate.Controls.Add(Me.PanelReportListItem)
        Me.DataRepeaterReportList.ItemTemplate.Size = New System.Drawing.Size(958, 41)
        Me.DataRepeaterReportList.Location = New System.Drawing.Point(3, 3)
        Me.DataRepeaterReportList.Name = "DataRepeaterReportList"
        Me.DataRepeaterReportList.Size = New System.Drawing.Size(966, 432)
        Me.DataRepeaterReportList.TabIndex = 0
        Me.DataRepeaterReportList.Text = "Reports"
        '
        'PanelReportListItem
        '
        Me.PanelReportListItem.AutoSize = True
        Me.PanelReportListItem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelReportListItem.BackColor = System.Drawing.SystemColors.Control
        Me.PanelReportListItem.Controls.Add(Me.LabelReportDescription)
        Me.PanelReportListItem.Controls.Add(Me.LabelReportTitle)
        Me.PanelReportListItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelReportListItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PanelReportListItem.Location = New System.Drawing.Point(0, 0)
        Me.PanelReportListItem.MinimumSize = New System.Drawing.Size(0, 41)
        Me.PanelReportListItem.Name = "PanelReportListItem"
        Me.PanelReportListItem.Size = New System.Drawing.Size(954, 41)
        Me.PanelReportListItem.TabIndex = 2
        '
        'LabelReportDescription
        '
        Me.LabelReportDescription.AutoSize = True
        Me.LabelReportDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReportDescription.Location = New System.Drawing.Point(15, 21)
        Me.LabelReportDescription.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelReportDescription.Name = "LabelReportDescription"
        Me.LabelReportDescription.Size = New System.Drawing.Size(67, 14)
        Me.LabelReportDescription.TabIndex = 1
        Me.LabelReportDescription.Text = "Description"
        '
        'LabelReportTitle
        '
        Me.LabelReportTitle.AutoSize = True
        Me.LabelReportTitle.Location = New System.Drawing.Point(3, 1)
        Me.LabelReportTitle.Name = "LabelReportTitle"
        Me.LabelReportTitle.Size = New System.Drawing.Size(89, 17)
        Me.LabelReportTitle.TabIndex = 0
        Me.LabelReportTitle.Text = "Report Title"
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "Starred-32.png")
        Me.imgList.Images.SetKeyName(1, "Bar Graph _32x32.png")
        Me.imgList.Images.SetKeyName(2, "clipart_Hammer.png")
        '
        'btnPrintCostByComp
        '
        Me.btnPrintCostByComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintCostByComp.Location = New System.Drawing.Point(565, 454)
        Me.btnPrintCostByComp.Name = "btnPrintCostByComp"
        Me.btnPrintCostByComp.Size = New System.Drawing.Size(184, 37)
        Me.btnPrintCostByComp.TabIndex = 7
        Me.btnPrintCostByComp.Text = "Print Graph"
        Me.btnPrintCostByComp.UseVisualStyleBackColor = True
        '
        'CalculationResultsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControlResults)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CalculationResultsControl"
        Me.Size = New System.Drawing.Size(980, 539)
        Me.TabControlResults.ResumeLayout(False)
        Me.TabPageRating.ResumeLayout(False)
        Me.TabPageRating.PerformLayout()
        Me.GroupBoxMessages.ResumeLayout(False)
        Me.GroupBoxMessages.PerformLayout()
        Me.GroupBoxCO2Emissions.ResumeLayout(False)
        Me.GroupBoxCO2Emissions.PerformLayout()
        CType(Me.DataGridViewEnergyUse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCostByComponent.ResumeLayout(False)
        Me.TabPageCostByComponent.PerformLayout()
        Me.TabPageImprovements.ResumeLayout(False)
        Me.pnlImproveProgress.ResumeLayout(False)
        Me.pnlImprovements.ResumeLayout(False)
        Me.pnlImprovements.PerformLayout()
        Me.TabPageEnergyFlows.ResumeLayout(False)
        Me.TabPageReports.ResumeLayout(False)
        Me.DataRepeaterReportList.ItemTemplate.ResumeLayout(False)
        Me.DataRepeaterReportList.ItemTemplate.PerformLayout()
        Me.DataRepeaterReportList.ResumeLayout(False)
        Me.DataRepeaterReportList.PerformLayout()
        Me.PanelReportListItem.ResumeLayout(False)
        Me.PanelReportListItem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControlResults As System.Windows.Forms.TabControl
    Friend WithEvents TabPageRating As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCostByComponent As System.Windows.Forms.TabPage
    Friend WithEvents TabPageImprovements As System.Windows.Forms.TabPage
    Friend WithEvents TabPageEnergyFlows As System.Windows.Forms.TabPage
    Friend WithEvents PanelCostByComponentGraph As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxCO2Emissions As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintRating As System.Windows.Forms.Button
    Friend WithEvents LabelAnnualEnergyUse As System.Windows.Forms.Label
    Friend WithEvents DataGridViewEnergyUse As System.Windows.Forms.DataGridView
    Friend WithEvents PanelRatingStars As System.Windows.Forms.Panel
    Friend WithEvents LabelEnergyRating As System.Windows.Forms.Label
    Friend WithEvents TextBoxCO2Emissions As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxMessages As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonMoreMessages As System.Windows.Forms.Button
    Friend WithEvents TextBoxMessages As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEnergyRating As System.Windows.Forms.TextBox
    Friend WithEvents ppviewFlows As AkWarmReporting.PrintPreview
    Friend WithEvents cboPrintSelector As System.Windows.Forms.ComboBox
    Friend WithEvents lblGraphTitle As System.Windows.Forms.Label
    Friend WithEvents btnMakeBase As System.Windows.Forms.Button
    Friend WithEvents btnCostGphToggle As System.Windows.Forms.Button
    Friend WithEvents lblSavings As System.Windows.Forms.Label
    Friend WithEvents lblTotalCost As System.Windows.Forms.Label
    Friend WithEvents tmrProgBarImprovements As System.Windows.Forms.Timer
    Friend WithEvents pnlImprovements As System.Windows.Forms.Panel
    Friend WithEvents btnWordImpReport As System.Windows.Forms.Button
    Friend WithEvents pnlImproveProgress As System.Windows.Forms.Panel
    Friend WithEvents lblProgBarImprovements As System.Windows.Forms.Label
    Friend WithEvents progBarImprovements As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSaveOfficial As System.Windows.Forms.Button
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents LabelNoImprovements As System.Windows.Forms.Label
    Friend WithEvents ColumnUseType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFuelUse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CalculationResultsImprovementsControl21 As AkWarmUI.CalculationResultsImprovementsControl2
    Friend WithEvents TabPageReports As System.Windows.Forms.TabPage
    Friend WithEvents ButtonPreviewReport As System.Windows.Forms.Button
    Friend WithEvents DataRepeaterReportList As Microsoft.VisualBasic.PowerPacks.DataRepeater
    Friend WithEvents LabelReportTitle As System.Windows.Forms.Label
    Friend WithEvents LabelReportDescription As System.Windows.Forms.Label
    Friend WithEvents PanelReportListItem As System.Windows.Forms.Panel
    Friend WithEvents btnPrintCostByComp As System.Windows.Forms.Button

End Class
