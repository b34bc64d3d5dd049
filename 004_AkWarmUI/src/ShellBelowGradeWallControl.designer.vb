<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellBelowGradeWallControl
    Inherits AkWarmUI.ShellComponentControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellBelowGradeWallControl))
        Me.LabelAverageHeight = New System.Windows.Forms.Label()
        Me.TextBoxAverageHeight = New System.Windows.Forms.TextBox()
        Me.GroupBoxTopOfWall = New System.Windows.Forms.GroupBox()
        Me.PanelDistToGrade = New System.Windows.Forms.Panel()
        Me.NumericTextBoxDistToGrade = New AkWarmUI.NumericTextBox()
        Me.LabelDistToGrade = New System.Windows.Forms.Label()
        Me.RadioButtonTopBelowGrade = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTopOnGrade = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTopAboveGrade = New System.Windows.Forms.RadioButton()
        Me.LabelWallType = New System.Windows.Forms.Label()
        Me.ComboBoxWallType = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBoxInsulatingSheathing = New System.Windows.Forms.GroupBox()
        Me.InsulationInputControlInsulSheathing = New AkWarmUI.InsulationInputControl()
        Me.LabelInsulatingSheathing = New System.Windows.Forms.Label()
        Me.GroupBoxMasonryLayer = New System.Windows.Forms.GroupBox()
        Me.ComboBoxMasonryType = New System.Windows.Forms.ComboBox()
        Me.LabelMasonryType = New System.Windows.Forms.Label()
        Me.GroupBoxFramedWall = New System.Windows.Forms.GroupBox()
        Me.InsulationInputControlFramedWall = New AkWarmUI.InsulationInputControl()
        Me.RadioGroupBoxStudSpacing = New AkWarmUI.RadioGroupBox()
        Me.RadioButton24Inch = New System.Windows.Forms.RadioButton()
        Me.RadioButton16Inch = New System.Windows.Forms.RadioButton()
        Me.LabelInsulType = New System.Windows.Forms.Label()
        Me.ComboBoxFrameType = New System.Windows.Forms.ComboBox()
        Me.LabelFrameType = New System.Windows.Forms.Label()
        Me.RadioGroupBoxQuality = New AkWarmUI.RadioGroupBox()
        Me.RadioButtonQualityVeryDamaged = New System.Windows.Forms.RadioButton()
        Me.RadioButtonQualityDamaged = New System.Windows.Forms.RadioButton()
        Me.RadioButtonQualityOK = New System.Windows.Forms.RadioButton()
        Me.CheckBoxIsCrawlWall = New System.Windows.Forms.CheckBox()
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTopOfWall.SuspendLayout()
        Me.PanelDistToGrade.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBoxInsulatingSheathing.SuspendLayout()
        Me.GroupBoxMasonryLayer.SuspendLayout()
        Me.GroupBoxFramedWall.SuspendLayout()
        Me.RadioGroupBoxStudSpacing.SuspendLayout()
        Me.RadioGroupBoxQuality.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.ArithExpression = CType(resources.GetObject("ArithExpressionControlSize.ArithExpression"), Object)
        Me.ArithExpressionControlSize.Title = "Wall Length (NOT Area) Calculation, feet:"
        '
        'LabelAverageHeight
        '
        Me.LabelAverageHeight.AutoSize = True
        Me.LabelAverageHeight.Location = New System.Drawing.Point(3, 166)
        Me.LabelAverageHeight.Name = "LabelAverageHeight"
        Me.LabelAverageHeight.Size = New System.Drawing.Size(168, 14)
        Me.LabelAverageHeight.TabIndex = 7
        Me.LabelAverageHeight.Text = "Average Height of Wall, feet:"
        '
        'TextBoxAverageHeight
        '
        Me.TextBoxAverageHeight.Location = New System.Drawing.Point(207, 163)
        Me.TextBoxAverageHeight.Name = "TextBoxAverageHeight"
        Me.TextBoxAverageHeight.Size = New System.Drawing.Size(74, 22)
        Me.TextBoxAverageHeight.TabIndex = 8
        '
        'GroupBoxTopOfWall
        '
        Me.GroupBoxTopOfWall.Controls.Add(Me.PanelDistToGrade)
        Me.GroupBoxTopOfWall.Controls.Add(Me.RadioButtonTopBelowGrade)
        Me.GroupBoxTopOfWall.Controls.Add(Me.RadioButtonTopOnGrade)
        Me.GroupBoxTopOfWall.Controls.Add(Me.RadioButtonTopAboveGrade)
        Me.GroupBoxTopOfWall.Location = New System.Drawing.Point(3, 195)
        Me.GroupBoxTopOfWall.Name = "GroupBoxTopOfWall"
        Me.GroupBoxTopOfWall.Size = New System.Drawing.Size(494, 90)
        Me.GroupBoxTopOfWall.TabIndex = 9
        Me.GroupBoxTopOfWall.TabStop = False
        Me.GroupBoxTopOfWall.Text = "Top of Wall Section"
        '
        'PanelDistToGrade
        '
        Me.PanelDistToGrade.Controls.Add(Me.NumericTextBoxDistToGrade)
        Me.PanelDistToGrade.Controls.Add(Me.LabelDistToGrade)
        Me.PanelDistToGrade.Location = New System.Drawing.Point(31, 53)
        Me.PanelDistToGrade.Name = "PanelDistToGrade"
        Me.PanelDistToGrade.Size = New System.Drawing.Size(366, 33)
        Me.PanelDistToGrade.TabIndex = 3
        '
        'NumericTextBoxDistToGrade
        '
        Me.NumericTextBoxDistToGrade.AllowDecimal = True
        Me.NumericTextBoxDistToGrade.AllowNegative = False
        Me.NumericTextBoxDistToGrade.FormatString = ""
        Me.NumericTextBoxDistToGrade.Location = New System.Drawing.Point(206, 3)
        Me.NumericTextBoxDistToGrade.Name = "NumericTextBoxDistToGrade"
        Me.NumericTextBoxDistToGrade.Size = New System.Drawing.Size(66, 22)
        Me.NumericTextBoxDistToGrade.TabIndex = 2
        Me.NumericTextBoxDistToGrade.Text = "0"
        Me.NumericTextBoxDistToGrade.Value = 0
        '
        'LabelDistToGrade
        '
        Me.LabelDistToGrade.AutoSize = True
        Me.LabelDistToGrade.Location = New System.Drawing.Point(34, 6)
        Me.LabelDistToGrade.Name = "LabelDistToGrade"
        Me.LabelDistToGrade.Size = New System.Drawing.Size(140, 14)
        Me.LabelDistToGrade.TabIndex = 0
        Me.LabelDistToGrade.Text = "Distance to Grade, feet:"
        '
        'RadioButtonTopBelowGrade
        '
        Me.RadioButtonTopBelowGrade.AutoSize = True
        Me.RadioButtonTopBelowGrade.Location = New System.Drawing.Point(239, 25)
        Me.RadioButtonTopBelowGrade.Name = "RadioButtonTopBelowGrade"
        Me.RadioButtonTopBelowGrade.Size = New System.Drawing.Size(94, 18)
        Me.RadioButtonTopBelowGrade.TabIndex = 2
        Me.RadioButtonTopBelowGrade.TabStop = True
        Me.RadioButtonTopBelowGrade.Text = "Below Grade"
        Me.RadioButtonTopBelowGrade.UseVisualStyleBackColor = True
        '
        'RadioButtonTopOnGrade
        '
        Me.RadioButtonTopOnGrade.AutoSize = True
        Me.RadioButtonTopOnGrade.Location = New System.Drawing.Point(141, 25)
        Me.RadioButtonTopOnGrade.Name = "RadioButtonTopOnGrade"
        Me.RadioButtonTopOnGrade.Size = New System.Drawing.Size(77, 18)
        Me.RadioButtonTopOnGrade.TabIndex = 1
        Me.RadioButtonTopOnGrade.TabStop = True
        Me.RadioButtonTopOnGrade.Text = "On Grade"
        Me.RadioButtonTopOnGrade.UseVisualStyleBackColor = True
        '
        'RadioButtonTopAboveGrade
        '
        Me.RadioButtonTopAboveGrade.AutoSize = True
        Me.RadioButtonTopAboveGrade.Location = New System.Drawing.Point(21, 25)
        Me.RadioButtonTopAboveGrade.Name = "RadioButtonTopAboveGrade"
        Me.RadioButtonTopAboveGrade.Size = New System.Drawing.Size(96, 18)
        Me.RadioButtonTopAboveGrade.TabIndex = 0
        Me.RadioButtonTopAboveGrade.TabStop = True
        Me.RadioButtonTopAboveGrade.Text = "Above Grade"
        Me.RadioButtonTopAboveGrade.UseVisualStyleBackColor = True
        '
        'LabelWallType
        '
        Me.LabelWallType.AutoSize = True
        Me.LabelWallType.Location = New System.Drawing.Point(3, 321)
        Me.LabelWallType.Name = "LabelWallType"
        Me.LabelWallType.Size = New System.Drawing.Size(65, 14)
        Me.LabelWallType.TabIndex = 11
        Me.LabelWallType.Text = "Wall Type:"
        '
        'ComboBoxWallType
        '
        Me.ComboBoxWallType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxWallType.FormattingEnabled = True
        Me.ComboBoxWallType.Location = New System.Drawing.Point(87, 318)
        Me.ComboBoxWallType.Name = "ComboBoxWallType"
        Me.ComboBoxWallType.Size = New System.Drawing.Size(278, 22)
        Me.ComboBoxWallType.TabIndex = 12
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxInsulatingSheathing)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxMasonryLayer)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBoxFramedWall)
        Me.FlowLayoutPanel1.Controls.Add(Me.RadioGroupBoxQuality)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 350)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(499, 280)
        Me.FlowLayoutPanel1.TabIndex = 13
        '
        'GroupBoxInsulatingSheathing
        '
        Me.GroupBoxInsulatingSheathing.Controls.Add(Me.InsulationInputControlInsulSheathing)
        Me.GroupBoxInsulatingSheathing.Controls.Add(Me.LabelInsulatingSheathing)
        Me.GroupBoxInsulatingSheathing.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxInsulatingSheathing.Name = "GroupBoxInsulatingSheathing"
        Me.GroupBoxInsulatingSheathing.Size = New System.Drawing.Size(493, 58)
        Me.GroupBoxInsulatingSheathing.TabIndex = 0
        Me.GroupBoxInsulatingSheathing.TabStop = False
        Me.GroupBoxInsulatingSheathing.Text = "Insulating Sheathing"
        '
        'InsulationInputControlInsulSheathing
        '
        Me.InsulationInputControlInsulSheathing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControlInsulSheathing.AutoSize = True
        Me.InsulationInputControlInsulSheathing.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlInsulSheathing.CavityThickness = 0!
        Me.InsulationInputControlInsulSheathing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlInsulSheathing.InsulTypeID = -99
        Me.InsulationInputControlInsulSheathing.Location = New System.Drawing.Point(125, 26)
        Me.InsulationInputControlInsulSheathing.Margin = New System.Windows.Forms.Padding(4)
        Me.InsulationInputControlInsulSheathing.Name = "InsulationInputControlInsulSheathing"
        Me.InsulationInputControlInsulSheathing.Size = New System.Drawing.Size(350, 27)
        Me.InsulationInputControlInsulSheathing.TabIndex = 1
        Me.InsulationInputControlInsulSheathing.Thickness = 0!
        '
        'LabelInsulatingSheathing
        '
        Me.LabelInsulatingSheathing.AutoSize = True
        Me.LabelInsulatingSheathing.Location = New System.Drawing.Point(6, 30)
        Me.LabelInsulatingSheathing.Name = "LabelInsulatingSheathing"
        Me.LabelInsulatingSheathing.Size = New System.Drawing.Size(95, 14)
        Me.LabelInsulatingSheathing.TabIndex = 0
        Me.LabelInsulatingSheathing.Text = "Insul Sheathing:"
        '
        'GroupBoxMasonryLayer
        '
        Me.GroupBoxMasonryLayer.Controls.Add(Me.ComboBoxMasonryType)
        Me.GroupBoxMasonryLayer.Controls.Add(Me.LabelMasonryType)
        Me.GroupBoxMasonryLayer.Location = New System.Drawing.Point(3, 67)
        Me.GroupBoxMasonryLayer.Name = "GroupBoxMasonryLayer"
        Me.GroupBoxMasonryLayer.Size = New System.Drawing.Size(493, 56)
        Me.GroupBoxMasonryLayer.TabIndex = 1
        Me.GroupBoxMasonryLayer.TabStop = False
        Me.GroupBoxMasonryLayer.Text = "Masonry Layer"
        '
        'ComboBoxMasonryType
        '
        Me.ComboBoxMasonryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMasonryType.FormattingEnabled = True
        Me.ComboBoxMasonryType.Location = New System.Drawing.Point(120, 25)
        Me.ComboBoxMasonryType.Name = "ComboBoxMasonryType"
        Me.ComboBoxMasonryType.Size = New System.Drawing.Size(276, 22)
        Me.ComboBoxMasonryType.TabIndex = 1
        '
        'LabelMasonryType
        '
        Me.LabelMasonryType.AutoSize = True
        Me.LabelMasonryType.Location = New System.Drawing.Point(6, 28)
        Me.LabelMasonryType.Name = "LabelMasonryType"
        Me.LabelMasonryType.Size = New System.Drawing.Size(87, 14)
        Me.LabelMasonryType.TabIndex = 0
        Me.LabelMasonryType.Text = "Masonry Type:"
        '
        'GroupBoxFramedWall
        '
        Me.GroupBoxFramedWall.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxFramedWall.Controls.Add(Me.InsulationInputControlFramedWall)
        Me.GroupBoxFramedWall.Controls.Add(Me.RadioGroupBoxStudSpacing)
        Me.GroupBoxFramedWall.Controls.Add(Me.LabelInsulType)
        Me.GroupBoxFramedWall.Controls.Add(Me.ComboBoxFrameType)
        Me.GroupBoxFramedWall.Controls.Add(Me.LabelFrameType)
        Me.GroupBoxFramedWall.Location = New System.Drawing.Point(3, 129)
        Me.GroupBoxFramedWall.Name = "GroupBoxFramedWall"
        Me.GroupBoxFramedWall.Size = New System.Drawing.Size(493, 91)
        Me.GroupBoxFramedWall.TabIndex = 2
        Me.GroupBoxFramedWall.TabStop = False
        Me.GroupBoxFramedWall.Text = "Framed Wall"
        '
        'InsulationInputControlFramedWall
        '
        Me.InsulationInputControlFramedWall.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControlFramedWall.AutoSize = True
        Me.InsulationInputControlFramedWall.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControlFramedWall.CavityThickness = 0!
        Me.InsulationInputControlFramedWall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControlFramedWall.InsulTypeID = -99
        Me.InsulationInputControlFramedWall.Location = New System.Drawing.Point(101, 58)
        Me.InsulationInputControlFramedWall.Margin = New System.Windows.Forms.Padding(4)
        Me.InsulationInputControlFramedWall.Name = "InsulationInputControlFramedWall"
        Me.InsulationInputControlFramedWall.Size = New System.Drawing.Size(374, 27)
        Me.InsulationInputControlFramedWall.TabIndex = 5
        Me.InsulationInputControlFramedWall.Thickness = 0!
        '
        'RadioGroupBoxStudSpacing
        '
        Me.RadioGroupBoxStudSpacing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxStudSpacing.Controls.Add(Me.RadioButton24Inch)
        Me.RadioGroupBoxStudSpacing.Controls.Add(Me.RadioButton16Inch)
        Me.RadioGroupBoxStudSpacing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxStudSpacing.Location = New System.Drawing.Point(358, 11)
        Me.RadioGroupBoxStudSpacing.Name = "RadioGroupBoxStudSpacing"
        Me.RadioGroupBoxStudSpacing.Size = New System.Drawing.Size(126, 46)
        Me.RadioGroupBoxStudSpacing.TabIndex = 4
        Me.RadioGroupBoxStudSpacing.TabStop = False
        Me.RadioGroupBoxStudSpacing.Text = "Stud Spacing"
        Me.RadioGroupBoxStudSpacing.Value = 0
        '
        'RadioButton24Inch
        '
        Me.RadioButton24Inch.AutoSize = True
        Me.RadioButton24Inch.Location = New System.Drawing.Point(61, 19)
        Me.RadioButton24Inch.Name = "RadioButton24Inch"
        Me.RadioButton24Inch.Size = New System.Drawing.Size(44, 18)
        Me.RadioButton24Inch.TabIndex = 1
        Me.RadioButton24Inch.TabStop = True
        Me.RadioButton24Inch.Tag = "24"
        Me.RadioButton24Inch.Text = "24"""
        Me.RadioButton24Inch.UseVisualStyleBackColor = True
        '
        'RadioButton16Inch
        '
        Me.RadioButton16Inch.AutoSize = True
        Me.RadioButton16Inch.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton16Inch.Name = "RadioButton16Inch"
        Me.RadioButton16Inch.Size = New System.Drawing.Size(44, 18)
        Me.RadioButton16Inch.TabIndex = 0
        Me.RadioButton16Inch.TabStop = True
        Me.RadioButton16Inch.Tag = "16"
        Me.RadioButton16Inch.Text = "16"""
        Me.RadioButton16Inch.UseVisualStyleBackColor = True
        '
        'LabelInsulType
        '
        Me.LabelInsulType.AutoSize = True
        Me.LabelInsulType.Location = New System.Drawing.Point(6, 62)
        Me.LabelInsulType.Name = "LabelInsulType"
        Me.LabelInsulType.Size = New System.Drawing.Size(72, 14)
        Me.LabelInsulType.TabIndex = 2
        Me.LabelInsulType.Text = "Insul. Type:"
        '
        'ComboBoxFrameType
        '
        Me.ComboBoxFrameType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFrameType.FormattingEnabled = True
        Me.ComboBoxFrameType.Location = New System.Drawing.Point(106, 25)
        Me.ComboBoxFrameType.Name = "ComboBoxFrameType"
        Me.ComboBoxFrameType.Size = New System.Drawing.Size(126, 22)
        Me.ComboBoxFrameType.TabIndex = 1
        '
        'LabelFrameType
        '
        Me.LabelFrameType.AutoSize = True
        Me.LabelFrameType.Location = New System.Drawing.Point(6, 28)
        Me.LabelFrameType.Name = "LabelFrameType"
        Me.LabelFrameType.Size = New System.Drawing.Size(76, 14)
        Me.LabelFrameType.TabIndex = 0
        Me.LabelFrameType.Text = "Frame Type:"
        '
        'RadioGroupBoxQuality
        '
        Me.RadioGroupBoxQuality.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityVeryDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityOK)
        Me.RadioGroupBoxQuality.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxQuality.Location = New System.Drawing.Point(3, 226)
        Me.RadioGroupBoxQuality.Name = "RadioGroupBoxQuality"
        Me.RadioGroupBoxQuality.Size = New System.Drawing.Size(493, 51)
        Me.RadioGroupBoxQuality.TabIndex = 3
        Me.RadioGroupBoxQuality.TabStop = False
        Me.RadioGroupBoxQuality.Text = "Insulation Quality"
        Me.RadioGroupBoxQuality.Value = "0"
        '
        'RadioButtonQualityVeryDamaged
        '
        Me.RadioButtonQualityVeryDamaged.AutoSize = True
        Me.RadioButtonQualityVeryDamaged.Location = New System.Drawing.Point(183, 25)
        Me.RadioButtonQualityVeryDamaged.Name = "RadioButtonQualityVeryDamaged"
        Me.RadioButtonQualityVeryDamaged.Size = New System.Drawing.Size(105, 18)
        Me.RadioButtonQualityVeryDamaged.TabIndex = 2
        Me.RadioButtonQualityVeryDamaged.TabStop = True
        Me.RadioButtonQualityVeryDamaged.Tag = "2"
        Me.RadioButtonQualityVeryDamaged.Text = "Very Damaged"
        Me.RadioButtonQualityVeryDamaged.UseVisualStyleBackColor = True
        '
        'RadioButtonQualityDamaged
        '
        Me.RadioButtonQualityDamaged.AutoSize = True
        Me.RadioButtonQualityDamaged.Location = New System.Drawing.Point(85, 25)
        Me.RadioButtonQualityDamaged.Name = "RadioButtonQualityDamaged"
        Me.RadioButtonQualityDamaged.Size = New System.Drawing.Size(76, 18)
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
        Me.RadioButtonQualityOK.Location = New System.Drawing.Point(30, 25)
        Me.RadioButtonQualityOK.Name = "RadioButtonQualityOK"
        Me.RadioButtonQualityOK.Size = New System.Drawing.Size(41, 18)
        Me.RadioButtonQualityOK.TabIndex = 0
        Me.RadioButtonQualityOK.TabStop = True
        Me.RadioButtonQualityOK.Tag = "0"
        Me.RadioButtonQualityOK.Text = "OK"
        Me.RadioButtonQualityOK.UseVisualStyleBackColor = True
        '
        'CheckBoxIsCrawlWall
        '
        Me.CheckBoxIsCrawlWall.AutoSize = True
        Me.CheckBoxIsCrawlWall.Location = New System.Drawing.Point(6, 291)
        Me.CheckBoxIsCrawlWall.Name = "CheckBoxIsCrawlWall"
        Me.CheckBoxIsCrawlWall.Size = New System.Drawing.Size(174, 18)
        Me.CheckBoxIsCrawlWall.TabIndex = 10
        Me.CheckBoxIsCrawlWall.Text = "Is this a Crawl Space Wall? "
        Me.CheckBoxIsCrawlWall.UseVisualStyleBackColor = True
        '
        'ShellBelowGradeWallControl
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LabelAverageHeight)
        Me.Controls.Add(Me.CheckBoxIsCrawlWall)
        Me.Controls.Add(Me.GroupBoxTopOfWall)
        Me.Controls.Add(Me.LabelWallType)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.TextBoxAverageHeight)
        Me.Controls.Add(Me.ComboBoxWallType)
        Me.Name = "ShellBelowGradeWallControl"
        Me.Size = New System.Drawing.Size(500, 633)
        Me.Controls.SetChildIndex(Me.ComboBoxWallType, 0)
        Me.Controls.SetChildIndex(Me.TextBoxAverageHeight, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.LabelWallType, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxTopOfWall, 0)
        Me.Controls.SetChildIndex(Me.CheckBoxIsCrawlWall, 0)
        Me.Controls.SetChildIndex(Me.LabelAverageHeight, 0)
        Me.Controls.SetChildIndex(Me.ArithExpressionControlSize, 0)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTopOfWall.ResumeLayout(False)
        Me.GroupBoxTopOfWall.PerformLayout()
        Me.PanelDistToGrade.ResumeLayout(False)
        Me.PanelDistToGrade.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxInsulatingSheathing.ResumeLayout(False)
        Me.GroupBoxInsulatingSheathing.PerformLayout()
        Me.GroupBoxMasonryLayer.ResumeLayout(False)
        Me.GroupBoxMasonryLayer.PerformLayout()
        Me.GroupBoxFramedWall.ResumeLayout(False)
        Me.GroupBoxFramedWall.PerformLayout()
        Me.RadioGroupBoxStudSpacing.ResumeLayout(False)
        Me.RadioGroupBoxStudSpacing.PerformLayout()
        Me.RadioGroupBoxQuality.ResumeLayout(False)
        Me.RadioGroupBoxQuality.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAverageHeight As System.Windows.Forms.Label
    Friend WithEvents TextBoxAverageHeight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxTopOfWall As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonTopBelowGrade As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTopOnGrade As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTopAboveGrade As System.Windows.Forms.RadioButton
    Friend WithEvents PanelDistToGrade As System.Windows.Forms.Panel
    Friend WithEvents LabelDistToGrade As System.Windows.Forms.Label
    Friend WithEvents LabelWallType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxWallType As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBoxInsulatingSheathing As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInsulatingSheathing As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMasonryLayer As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMasonryType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMasonryType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxFramedWall As System.Windows.Forms.GroupBox
    Friend WithEvents RadioGroupBoxStudSpacing As AkWarmUI.RadioGroupBox
    Friend WithEvents RadioButton24Inch As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16Inch As System.Windows.Forms.RadioButton
    Friend WithEvents LabelInsulType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFrameType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFrameType As System.Windows.Forms.Label
    Friend WithEvents RadioGroupBoxQuality As AkWarmUI.RadioGroupBox
    Friend WithEvents RadioButtonQualityVeryDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityOK As System.Windows.Forms.RadioButton
    Friend WithEvents InsulationInputControlInsulSheathing As AkWarmUI.InsulationInputControl
    Friend WithEvents InsulationInputControlFramedWall As AkWarmUI.InsulationInputControl
    Friend WithEvents NumericTextBoxDistToGrade As AkWarmUI.NumericTextBox
    Friend WithEvents CheckBoxIsCrawlWall As System.Windows.Forms.CheckBox

End Class
