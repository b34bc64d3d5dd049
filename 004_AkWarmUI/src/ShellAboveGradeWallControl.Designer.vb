<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellAboveGradeWallControl
    Inherits ShellComponentControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ShellAboveGradeWallControl1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellAboveGradeWallControl))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.GroupBoxOtherWallConstruction = New System.Windows.Forms.GroupBox
        Me.ComboBoxOtherWallConstructionID = New System.Windows.Forms.ComboBox
        Me.CheckBoxInsulatedHeaders = New System.Windows.Forms.CheckBox
        Me.RadioGroupBoxSheathing = New RadioGroupBox
        Me.InsulationInputControlInsulSheathing = New InsulationInputControl
        Me.LabelInsulSheathing = New System.Windows.Forms.Label
        Me.RadioButtonSheathingPlywood = New System.Windows.Forms.RadioButton
        Me.RadioButtonSheathingNone = New System.Windows.Forms.RadioButton
        Me.GroupBoxStructuralWall = New System.Windows.Forms.GroupBox
        Me.InsulationInputControlStructuralWall = New InsulationInputControl
        Me.RadioGroupBoxStudSpacing = New RadioGroupBox
        Me.RadioButton24Inch = New System.Windows.Forms.RadioButton
        Me.RadioButton16Inch = New System.Windows.Forms.RadioButton
        Me.LabelInsulType = New System.Windows.Forms.Label
        Me.ComboBoxFrameType = New System.Windows.Forms.ComboBox
        Me.LabelFrameType = New System.Windows.Forms.Label
        Me.GroupBoxMiddleLayer = New System.Windows.Forms.GroupBox
        Me.InsulationInputControlMiddleLayer = New InsulationInputControl
        Me.LabelMiddleInsulType = New System.Windows.Forms.Label
        Me.GroupBoxLogWall = New System.Windows.Forms.GroupBox
        Me.LabelLogInches = New System.Windows.Forms.Label
        Me.NumericUpDownLogDiameter = New System.Windows.Forms.NumericUpDown
        Me.LabelLogDiameter = New System.Windows.Forms.Label
        Me.GroupBoxOtherWall = New System.Windows.Forms.GroupBox
        Me.InsulationInputControlOtherWall = New InsulationInputControl
        Me.LabelOthInsulType = New System.Windows.Forms.Label
        Me.ComboBoxOtherFrameType = New System.Windows.Forms.ComboBox
        Me.LabelOtherFrameType = New System.Windows.Forms.Label
        Me.RadioGroupBoxQuality = New RadioGroupBox
        Me.RadioButtonQualityVeryDamaged = New System.Windows.Forms.RadioButton
        Me.RadioButtonQualityDamaged = New System.Windows.Forms.RadioButton
        Me.RadioButtonQualityOK = New System.Windows.Forms.RadioButton
        Me.LabelWallType = New System.Windows.Forms.Label
        Me.ComboBoxWallType = New System.Windows.Forms.ComboBox
        Me.ButtonStandardWall = New System.Windows.Forms.Button
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBoxOtherWallConstruction.SuspendLayout()
        Me.RadioGroupBoxSheathing.SuspendLayout()
        Me.GroupBoxStructuralWall.SuspendLayout()
        Me.RadioGroupBoxStudSpacing.SuspendLayout()
        Me.GroupBoxMiddleLayer.SuspendLayout()
        Me.GroupBoxLogWall.SuspendLayout()
        CType(Me.NumericUpDownLogDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOtherWall.SuspendLayout()
        Me.RadioGroupBoxQuality.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.ArithExpression = ShellAboveGradeWallControl1.GetObject("ArithExpressionControlSize.ArithExpression")
        Me.ArithExpressionControlSize.MinimumSize = New System.Drawing.Size(157, 84)
        Me.ArithExpressionControlSize.Size = New System.Drawing.Size(473, 109)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxOtherWallConstruction)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBoxInsulatedHeaders)
        Me.FlowLayoutPanel1.Controls.Add(Me.RadioGroupBoxSheathing)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxStructuralWall)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxMiddleLayer)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxLogWall)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxOtherWall)
        Me.FlowLayoutPanel1.Controls.Add(Me.RadioGroupBoxQuality)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 207)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(499, 558)
        Me.FlowLayoutPanel1.TabIndex = 9
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'GroupBoxOtherWallConstruction
        '
        Me.GroupBoxOtherWallConstruction.Controls.Add(Me.ComboBoxOtherWallConstructionID)
        Me.GroupBoxOtherWallConstruction.Location = New System.Drawing.Point(4, 3)
        Me.GroupBoxOtherWallConstruction.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxOtherWallConstruction.Name = "GroupBoxOtherWallConstruction"
        Me.GroupBoxOtherWallConstruction.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxOtherWallConstruction.Size = New System.Drawing.Size(491, 56)
        Me.GroupBoxOtherWallConstruction.TabIndex = 0
        Me.GroupBoxOtherWallConstruction.TabStop = False
        Me.GroupBoxOtherWallConstruction.Text = "Wall Construction"
        '
        'ComboBoxOtherWallConstructionID
        '
        Me.ComboBoxOtherWallConstructionID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxOtherWallConstructionID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOtherWallConstructionID.FormattingEnabled = True
        Me.ComboBoxOtherWallConstructionID.Location = New System.Drawing.Point(8, 22)
        Me.ComboBoxOtherWallConstructionID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ComboBoxOtherWallConstructionID.Name = "ComboBoxOtherWallConstructionID"
        Me.ComboBoxOtherWallConstructionID.Size = New System.Drawing.Size(431, 26)
        Me.ComboBoxOtherWallConstructionID.TabIndex = 0
        '
        'CheckBoxInsulatedHeaders
        '
        Me.CheckBoxInsulatedHeaders.AutoSize = True
        Me.CheckBoxInsulatedHeaders.Location = New System.Drawing.Point(4, 65)
        Me.CheckBoxInsulatedHeaders.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CheckBoxInsulatedHeaders.Name = "CheckBoxInsulatedHeaders"
        Me.CheckBoxInsulatedHeaders.Size = New System.Drawing.Size(329, 22)
        Me.CheckBoxInsulatedHeaders.TabIndex = 1
        Me.CheckBoxInsulatedHeaders.Text = "Are the Door and Window Headers Insulated?"
        Me.CheckBoxInsulatedHeaders.UseVisualStyleBackColor = True
        '
        'RadioGroupBoxSheathing
        '
        Me.RadioGroupBoxSheathing.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxSheathing.Controls.Add(Me.InsulationInputControlInsulSheathing)
        Me.RadioGroupBoxSheathing.Controls.Add(Me.LabelInsulSheathing)
        Me.RadioGroupBoxSheathing.Controls.Add(Me.RadioButtonSheathingPlywood)
        Me.RadioGroupBoxSheathing.Controls.Add(Me.RadioButtonSheathingNone)
        Me.RadioGroupBoxSheathing.Location = New System.Drawing.Point(4, 93)
        Me.RadioGroupBoxSheathing.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxSheathing.Name = "RadioGroupBoxSheathing"
        Me.RadioGroupBoxSheathing.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxSheathing.Size = New System.Drawing.Size(491, 83)
        Me.RadioGroupBoxSheathing.TabIndex = 2
        Me.RadioGroupBoxSheathing.TabStop = False
        Me.RadioGroupBoxSheathing.Text = "Siding/Sheathing"
        Me.RadioGroupBoxSheathing.Value = "0"
        '
        'InsulationInputControlInsulSheathing
        '
        Me.InsulationInputControlInsulSheathing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControlInsulSheathing.AutoSize = True
        Me.InsulationInputControlInsulSheathing.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlInsulSheathing.CavityThickness = 0.0!
        Me.InsulationInputControlInsulSheathing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlInsulSheathing.InsulTypeID = -99
        Me.InsulationInputControlInsulSheathing.Location = New System.Drawing.Point(131, 50)
        Me.InsulationInputControlInsulSheathing.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.InsulationInputControlInsulSheathing.Name = "InsulationInputControlInsulSheathing"
        Me.InsulationInputControlInsulSheathing.Size = New System.Drawing.Size(341, 26)
        Me.InsulationInputControlInsulSheathing.TabIndex = 3
        Me.InsulationInputControlInsulSheathing.Thickness = 0.0!
        '
        'LabelInsulSheathing
        '
        Me.LabelInsulSheathing.AutoSize = True
        Me.LabelInsulSheathing.Location = New System.Drawing.Point(8, 53)
        Me.LabelInsulSheathing.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelInsulSheathing.Name = "LabelInsulSheathing"
        Me.LabelInsulSheathing.Size = New System.Drawing.Size(117, 18)
        Me.LabelInsulSheathing.TabIndex = 2
        Me.LabelInsulSheathing.Text = "Insul. Sheathing:"
        Me.LabelInsulSheathing.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RadioButtonSheathingPlywood
        '
        Me.RadioButtonSheathingPlywood.AutoSize = True
        Me.RadioButtonSheathingPlywood.Location = New System.Drawing.Point(257, 22)
        Me.RadioButtonSheathingPlywood.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButtonSheathingPlywood.Name = "RadioButtonSheathingPlywood"
        Me.RadioButtonSheathingPlywood.Size = New System.Drawing.Size(206, 22)
        Me.RadioButtonSheathingPlywood.TabIndex = 1
        Me.RadioButtonSheathingPlywood.Tag = "1"
        Me.RadioButtonSheathingPlywood.Text = "Siding + Plywood Sheathing"
        Me.RadioButtonSheathingPlywood.UseVisualStyleBackColor = True
        '
        'RadioButtonSheathingNone
        '
        Me.RadioButtonSheathingNone.AutoSize = True
        Me.RadioButtonSheathingNone.Checked = True
        Me.RadioButtonSheathingNone.Location = New System.Drawing.Point(8, 22)
        Me.RadioButtonSheathingNone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButtonSheathingNone.Name = "RadioButtonSheathingNone"
        Me.RadioButtonSheathingNone.Size = New System.Drawing.Size(241, 22)
        Me.RadioButtonSheathingNone.TabIndex = 0
        Me.RadioButtonSheathingNone.TabStop = True
        Me.RadioButtonSheathingNone.Tag = "0"
        Me.RadioButtonSheathingNone.Text = "Siding without Plywood Sheathing"
        Me.RadioButtonSheathingNone.UseVisualStyleBackColor = True
        '
        'GroupBoxStructuralWall
        '
        Me.GroupBoxStructuralWall.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxStructuralWall.Controls.Add(Me.InsulationInputControlStructuralWall)
        Me.GroupBoxStructuralWall.Controls.Add(Me.RadioGroupBoxStudSpacing)
        Me.GroupBoxStructuralWall.Controls.Add(Me.LabelInsulType)
        Me.GroupBoxStructuralWall.Controls.Add(Me.ComboBoxFrameType)
        Me.GroupBoxStructuralWall.Controls.Add(Me.LabelFrameType)
        Me.GroupBoxStructuralWall.Location = New System.Drawing.Point(4, 182)
        Me.GroupBoxStructuralWall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxStructuralWall.Name = "GroupBoxStructuralWall"
        Me.GroupBoxStructuralWall.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxStructuralWall.Size = New System.Drawing.Size(491, 97)
        Me.GroupBoxStructuralWall.TabIndex = 3
        Me.GroupBoxStructuralWall.TabStop = False
        Me.GroupBoxStructuralWall.Text = "Structural Wall"
        '
        'InsulationInputControlStructuralWall
        '
        Me.InsulationInputControlStructuralWall.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControlStructuralWall.AutoSize = True
        Me.InsulationInputControlStructuralWall.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlStructuralWall.CavityThickness = 0.0!
        Me.InsulationInputControlStructuralWall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlStructuralWall.InsulTypeID = -99
        Me.InsulationInputControlStructuralWall.Location = New System.Drawing.Point(99, 63)
        Me.InsulationInputControlStructuralWall.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.InsulationInputControlStructuralWall.Name = "InsulationInputControlStructuralWall"
        Me.InsulationInputControlStructuralWall.Size = New System.Drawing.Size(373, 26)
        Me.InsulationInputControlStructuralWall.TabIndex = 5
        Me.InsulationInputControlStructuralWall.Thickness = 0.0!
        '
        'RadioGroupBoxStudSpacing
        '
        Me.RadioGroupBoxStudSpacing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxStudSpacing.Controls.Add(Me.RadioButton24Inch)
        Me.RadioGroupBoxStudSpacing.Controls.Add(Me.RadioButton16Inch)
        Me.RadioGroupBoxStudSpacing.Location = New System.Drawing.Point(343, 10)
        Me.RadioGroupBoxStudSpacing.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxStudSpacing.Name = "RadioGroupBoxStudSpacing"
        Me.RadioGroupBoxStudSpacing.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxStudSpacing.Size = New System.Drawing.Size(136, 46)
        Me.RadioGroupBoxStudSpacing.TabIndex = 4
        Me.RadioGroupBoxStudSpacing.TabStop = False
        Me.RadioGroupBoxStudSpacing.Text = "Stud Spacing"
        Me.RadioGroupBoxStudSpacing.Value = 0
        '
        'RadioButton24Inch
        '
        Me.RadioButton24Inch.AutoSize = True
        Me.RadioButton24Inch.Location = New System.Drawing.Point(71, 22)
        Me.RadioButton24Inch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButton24Inch.Name = "RadioButton24Inch"
        Me.RadioButton24Inch.Size = New System.Drawing.Size(51, 22)
        Me.RadioButton24Inch.TabIndex = 1
        Me.RadioButton24Inch.TabStop = True
        Me.RadioButton24Inch.Tag = "24"
        Me.RadioButton24Inch.Text = "24"""
        Me.RadioButton24Inch.UseVisualStyleBackColor = True
        '
        'RadioButton16Inch
        '
        Me.RadioButton16Inch.AutoSize = True
        Me.RadioButton16Inch.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton16Inch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButton16Inch.Name = "RadioButton16Inch"
        Me.RadioButton16Inch.Size = New System.Drawing.Size(51, 22)
        Me.RadioButton16Inch.TabIndex = 0
        Me.RadioButton16Inch.TabStop = True
        Me.RadioButton16Inch.Tag = "16"
        Me.RadioButton16Inch.Text = "16"""
        Me.RadioButton16Inch.UseVisualStyleBackColor = True
        '
        'LabelInsulType
        '
        Me.LabelInsulType.AutoSize = True
        Me.LabelInsulType.Location = New System.Drawing.Point(8, 66)
        Me.LabelInsulType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelInsulType.Name = "LabelInsulType"
        Me.LabelInsulType.Size = New System.Drawing.Size(88, 18)
        Me.LabelInsulType.TabIndex = 2
        Me.LabelInsulType.Text = "Insul. Type:"
        '
        'ComboBoxFrameType
        '
        Me.ComboBoxFrameType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFrameType.FormattingEnabled = True
        Me.ComboBoxFrameType.Location = New System.Drawing.Point(105, 22)
        Me.ComboBoxFrameType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ComboBoxFrameType.Name = "ComboBoxFrameType"
        Me.ComboBoxFrameType.Size = New System.Drawing.Size(132, 26)
        Me.ComboBoxFrameType.TabIndex = 1
        '
        'LabelFrameType
        '
        Me.LabelFrameType.AutoSize = True
        Me.LabelFrameType.Location = New System.Drawing.Point(8, 25)
        Me.LabelFrameType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFrameType.Name = "LabelFrameType"
        Me.LabelFrameType.Size = New System.Drawing.Size(94, 18)
        Me.LabelFrameType.TabIndex = 0
        Me.LabelFrameType.Text = "Frame Type:"
        '
        'GroupBoxMiddleLayer
        '
        Me.GroupBoxMiddleLayer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxMiddleLayer.Controls.Add(Me.InsulationInputControlMiddleLayer)
        Me.GroupBoxMiddleLayer.Controls.Add(Me.LabelMiddleInsulType)
        Me.GroupBoxMiddleLayer.Location = New System.Drawing.Point(4, 285)
        Me.GroupBoxMiddleLayer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxMiddleLayer.Name = "GroupBoxMiddleLayer"
        Me.GroupBoxMiddleLayer.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxMiddleLayer.Size = New System.Drawing.Size(491, 56)
        Me.GroupBoxMiddleLayer.TabIndex = 4
        Me.GroupBoxMiddleLayer.TabStop = False
        Me.GroupBoxMiddleLayer.Text = "Middle Layer"
        '
        'InsulationInputControlMiddleLayer
        '
        Me.InsulationInputControlMiddleLayer.AutoSize = True
        Me.InsulationInputControlMiddleLayer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlMiddleLayer.CavityThickness = 0.0!
        Me.InsulationInputControlMiddleLayer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlMiddleLayer.InsulTypeID = -99
        Me.InsulationInputControlMiddleLayer.Location = New System.Drawing.Point(99, 21)
        Me.InsulationInputControlMiddleLayer.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.InsulationInputControlMiddleLayer.Name = "InsulationInputControlMiddleLayer"
        Me.InsulationInputControlMiddleLayer.Size = New System.Drawing.Size(268, 31)
        Me.InsulationInputControlMiddleLayer.TabIndex = 4
        Me.InsulationInputControlMiddleLayer.Thickness = 0.0!
        '
        'LabelMiddleInsulType
        '
        Me.LabelMiddleInsulType.AutoSize = True
        Me.LabelMiddleInsulType.Location = New System.Drawing.Point(8, 24)
        Me.LabelMiddleInsulType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMiddleInsulType.Name = "LabelMiddleInsulType"
        Me.LabelMiddleInsulType.Size = New System.Drawing.Size(88, 18)
        Me.LabelMiddleInsulType.TabIndex = 3
        Me.LabelMiddleInsulType.Text = "Insul. Type:"
        '
        'GroupBoxLogWall
        '
        Me.GroupBoxLogWall.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxLogWall.Controls.Add(Me.LabelLogInches)
        Me.GroupBoxLogWall.Controls.Add(Me.NumericUpDownLogDiameter)
        Me.GroupBoxLogWall.Controls.Add(Me.LabelLogDiameter)
        Me.GroupBoxLogWall.Location = New System.Drawing.Point(4, 347)
        Me.GroupBoxLogWall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxLogWall.Name = "GroupBoxLogWall"
        Me.GroupBoxLogWall.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxLogWall.Size = New System.Drawing.Size(491, 56)
        Me.GroupBoxLogWall.TabIndex = 5
        Me.GroupBoxLogWall.TabStop = False
        Me.GroupBoxLogWall.Text = "Log Wall"
        '
        'LabelLogInches
        '
        Me.LabelLogInches.AutoSize = True
        Me.LabelLogInches.Location = New System.Drawing.Point(196, 24)
        Me.LabelLogInches.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLogInches.Name = "LabelLogInches"
        Me.LabelLogInches.Size = New System.Drawing.Size(48, 18)
        Me.LabelLogInches.TabIndex = 2
        Me.LabelLogInches.Text = "inches"
        '
        'NumericUpDownLogDiameter
        '
        Me.NumericUpDownLogDiameter.DecimalPlaces = 2
        Me.NumericUpDownLogDiameter.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.NumericUpDownLogDiameter.Location = New System.Drawing.Point(113, 22)
        Me.NumericUpDownLogDiameter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.NumericUpDownLogDiameter.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.NumericUpDownLogDiameter.Name = "NumericUpDownLogDiameter"
        Me.NumericUpDownLogDiameter.Size = New System.Drawing.Size(75, 26)
        Me.NumericUpDownLogDiameter.TabIndex = 1
        Me.NumericUpDownLogDiameter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownLogDiameter.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'LabelLogDiameter
        '
        Me.LabelLogDiameter.AutoSize = True
        Me.LabelLogDiameter.Location = New System.Drawing.Point(8, 24)
        Me.LabelLogDiameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLogDiameter.Name = "LabelLogDiameter"
        Me.LabelLogDiameter.Size = New System.Drawing.Size(100, 18)
        Me.LabelLogDiameter.TabIndex = 0
        Me.LabelLogDiameter.Text = "Log Diameter:"
        '
        'GroupBoxOtherWall
        '
        Me.GroupBoxOtherWall.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxOtherWall.Controls.Add(Me.InsulationInputControlOtherWall)
        Me.GroupBoxOtherWall.Controls.Add(Me.LabelOthInsulType)
        Me.GroupBoxOtherWall.Controls.Add(Me.ComboBoxOtherFrameType)
        Me.GroupBoxOtherWall.Controls.Add(Me.LabelOtherFrameType)
        Me.GroupBoxOtherWall.Location = New System.Drawing.Point(4, 409)
        Me.GroupBoxOtherWall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxOtherWall.Name = "GroupBoxOtherWall"
        Me.GroupBoxOtherWall.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBoxOtherWall.Size = New System.Drawing.Size(491, 86)
        Me.GroupBoxOtherWall.TabIndex = 6
        Me.GroupBoxOtherWall.TabStop = False
        Me.GroupBoxOtherWall.Text = "Other Wall"
        Me.GroupBoxOtherWall.Visible = False
        '
        'InsulationInputControlOtherWall
        '
        Me.InsulationInputControlOtherWall.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControlOtherWall.AutoSize = True
        Me.InsulationInputControlOtherWall.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlOtherWall.CavityThickness = 0.0!
        Me.InsulationInputControlOtherWall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlOtherWall.InsulTypeID = -99
        Me.InsulationInputControlOtherWall.Location = New System.Drawing.Point(95, 54)
        Me.InsulationInputControlOtherWall.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.InsulationInputControlOtherWall.Name = "InsulationInputControlOtherWall"
        Me.InsulationInputControlOtherWall.Size = New System.Drawing.Size(377, 26)
        Me.InsulationInputControlOtherWall.TabIndex = 3
        Me.InsulationInputControlOtherWall.Thickness = 0.0!
        '
        'LabelOthInsulType
        '
        Me.LabelOthInsulType.AutoSize = True
        Me.LabelOthInsulType.Location = New System.Drawing.Point(8, 57)
        Me.LabelOthInsulType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelOthInsulType.Name = "LabelOthInsulType"
        Me.LabelOthInsulType.Size = New System.Drawing.Size(83, 18)
        Me.LabelOthInsulType.TabIndex = 2
        Me.LabelOthInsulType.Text = "Insul Type:"
        '
        'ComboBoxOtherFrameType
        '
        Me.ComboBoxOtherFrameType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOtherFrameType.FormattingEnabled = True
        Me.ComboBoxOtherFrameType.Location = New System.Drawing.Point(105, 22)
        Me.ComboBoxOtherFrameType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ComboBoxOtherFrameType.Name = "ComboBoxOtherFrameType"
        Me.ComboBoxOtherFrameType.Size = New System.Drawing.Size(152, 26)
        Me.ComboBoxOtherFrameType.TabIndex = 1
        '
        'LabelOtherFrameType
        '
        Me.LabelOtherFrameType.AutoSize = True
        Me.LabelOtherFrameType.Location = New System.Drawing.Point(8, 25)
        Me.LabelOtherFrameType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelOtherFrameType.Name = "LabelOtherFrameType"
        Me.LabelOtherFrameType.Size = New System.Drawing.Size(94, 18)
        Me.LabelOtherFrameType.TabIndex = 0
        Me.LabelOtherFrameType.Text = "Frame Type:"
        '
        'RadioGroupBoxQuality
        '
        Me.RadioGroupBoxQuality.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityVeryDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityOK)
        Me.RadioGroupBoxQuality.Location = New System.Drawing.Point(4, 501)
        Me.RadioGroupBoxQuality.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxQuality.Name = "RadioGroupBoxQuality"
        Me.RadioGroupBoxQuality.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioGroupBoxQuality.Size = New System.Drawing.Size(491, 54)
        Me.RadioGroupBoxQuality.TabIndex = 7
        Me.RadioGroupBoxQuality.TabStop = False
        Me.RadioGroupBoxQuality.Text = "Insulation Quality"
        Me.RadioGroupBoxQuality.Value = "0"
        '
        'RadioButtonQualityVeryDamaged
        '
        Me.RadioButtonQualityVeryDamaged.AutoSize = True
        Me.RadioButtonQualityVeryDamaged.Location = New System.Drawing.Point(243, 22)
        Me.RadioButtonQualityVeryDamaged.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButtonQualityVeryDamaged.Name = "RadioButtonQualityVeryDamaged"
        Me.RadioButtonQualityVeryDamaged.Size = New System.Drawing.Size(127, 22)
        Me.RadioButtonQualityVeryDamaged.TabIndex = 2
        Me.RadioButtonQualityVeryDamaged.TabStop = True
        Me.RadioButtonQualityVeryDamaged.Tag = "2"
        Me.RadioButtonQualityVeryDamaged.Text = "Very Damaged"
        Me.RadioButtonQualityVeryDamaged.UseVisualStyleBackColor = True
        '
        'RadioButtonQualityDamaged
        '
        Me.RadioButtonQualityDamaged.AutoSize = True
        Me.RadioButtonQualityDamaged.Location = New System.Drawing.Point(120, 22)
        Me.RadioButtonQualityDamaged.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButtonQualityDamaged.Name = "RadioButtonQualityDamaged"
        Me.RadioButtonQualityDamaged.Size = New System.Drawing.Size(92, 22)
        Me.RadioButtonQualityDamaged.TabIndex = 1
        Me.RadioButtonQualityDamaged.TabStop = True
        Me.RadioButtonQualityDamaged.Tag = "1"
        Me.RadioButtonQualityDamaged.Text = "Damaged"
        Me.RadioButtonQualityDamaged.UseVisualStyleBackColor = True
        '
        'RadioButtonQualityOK
        '
        Me.RadioButtonQualityOK.AutoSize = True
        Me.RadioButtonQualityOK.Checked = True
        Me.RadioButtonQualityOK.Location = New System.Drawing.Point(37, 22)
        Me.RadioButtonQualityOK.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RadioButtonQualityOK.Name = "RadioButtonQualityOK"
        Me.RadioButtonQualityOK.Size = New System.Drawing.Size(49, 22)
        Me.RadioButtonQualityOK.TabIndex = 0
        Me.RadioButtonQualityOK.TabStop = True
        Me.RadioButtonQualityOK.Tag = "0"
        Me.RadioButtonQualityOK.Text = "OK"
        Me.RadioButtonQualityOK.UseVisualStyleBackColor = True
        '
        'LabelWallType
        '
        Me.LabelWallType.AutoSize = True
        Me.LabelWallType.Location = New System.Drawing.Point(4, 178)
        Me.LabelWallType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelWallType.Name = "LabelWallType"
        Me.LabelWallType.Size = New System.Drawing.Size(78, 18)
        Me.LabelWallType.TabIndex = 6
        Me.LabelWallType.Text = "Wall Type:"
        '
        'ComboBoxWallType
        '
        Me.ComboBoxWallType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxWallType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxWallType.FormattingEnabled = True
        Me.ComboBoxWallType.Location = New System.Drawing.Point(87, 174)
        Me.ComboBoxWallType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ComboBoxWallType.Name = "ComboBoxWallType"
        Me.ComboBoxWallType.Size = New System.Drawing.Size(196, 26)
        Me.ComboBoxWallType.TabIndex = 7
        '
        'ButtonStandardWall
        '
        Me.ButtonStandardWall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonStandardWall.AutoSize = True
        Me.ButtonStandardWall.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonStandardWall.Location = New System.Drawing.Point(308, 173)
        Me.ButtonStandardWall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ButtonStandardWall.Name = "ButtonStandardWall"
        Me.ButtonStandardWall.Size = New System.Drawing.Size(188, 28)
        Me.ButtonStandardWall.TabIndex = 8
        Me.ButtonStandardWall.Text = "Choose a Standard Wall..."
        Me.ButtonStandardWall.UseVisualStyleBackColor = True
        '
        'ShellAboveGradeWallControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LabelWallType)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.ComboBoxWallType)
        Me.Controls.Add(Me.ButtonStandardWall)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ShellAboveGradeWallControl"
        Me.Size = New System.Drawing.Size(500, 768)
        Me.Tag = "0"
        Me.Controls.SetChildIndex(Me.ButtonStandardWall, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxWallType, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.LabelWallType, 0)
        Me.Controls.SetChildIndex(Me.ArithExpressionControlSize, 0)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.GroupBoxOtherWallConstruction.ResumeLayout(False)
        Me.RadioGroupBoxSheathing.ResumeLayout(False)
        Me.RadioGroupBoxSheathing.PerformLayout()
        Me.GroupBoxStructuralWall.ResumeLayout(False)
        Me.GroupBoxStructuralWall.PerformLayout()
        Me.RadioGroupBoxStudSpacing.ResumeLayout(False)
        Me.RadioGroupBoxStudSpacing.PerformLayout()
        Me.GroupBoxMiddleLayer.ResumeLayout(False)
        Me.GroupBoxMiddleLayer.PerformLayout()
        Me.GroupBoxLogWall.ResumeLayout(False)
        Me.GroupBoxLogWall.PerformLayout()
        CType(Me.NumericUpDownLogDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOtherWall.ResumeLayout(False)
        Me.GroupBoxOtherWall.PerformLayout()
        Me.RadioGroupBoxQuality.ResumeLayout(False)
        Me.RadioGroupBoxQuality.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelWallType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxWallType As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonStandardWall As System.Windows.Forms.Button
    Friend WithEvents RadioGroupBoxSheathing As RadioGroupBox
    Friend WithEvents CheckBoxInsulatedHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonSheathingNone As System.Windows.Forms.RadioButton
    Friend WithEvents LabelInsulSheathing As System.Windows.Forms.Label
    Friend WithEvents RadioButtonSheathingPlywood As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxStructuralWall As System.Windows.Forms.GroupBox
    Friend WithEvents RadioGroupBoxStudSpacing As RadioGroupBox
    Friend WithEvents RadioButton16Inch As System.Windows.Forms.RadioButton
    Friend WithEvents LabelInsulType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFrameType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFrameType As System.Windows.Forms.Label
    Friend WithEvents RadioButton24Inch As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxMiddleLayer As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMiddleInsulType As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOtherWall As System.Windows.Forms.GroupBox
    Friend WithEvents LabelOthInsulType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOtherFrameType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelOtherFrameType As System.Windows.Forms.Label
    Friend WithEvents RadioGroupBoxQuality As RadioGroupBox
    Friend WithEvents RadioButtonQualityVeryDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityOK As System.Windows.Forms.RadioButton
    Friend WithEvents InsulationInputControlInsulSheathing As InsulationInputControl
    Friend WithEvents InsulationInputControlStructuralWall As InsulationInputControl
    Friend WithEvents InsulationInputControlMiddleLayer As InsulationInputControl
    Friend WithEvents InsulationInputControlOtherWall As InsulationInputControl
    Friend WithEvents GroupBoxLogWall As System.Windows.Forms.GroupBox
    Friend WithEvents LabelLogInches As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLogDiameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelLogDiameter As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOtherWallConstruction As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxOtherWallConstructionID As System.Windows.Forms.ComboBox

End Class
