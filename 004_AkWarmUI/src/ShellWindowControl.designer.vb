<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellWindowControl
    Inherits AkWarmUI.ShellComponentControl

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellWindowControl))
        Me.RadioGroupBoxOrientation = New RadioGroupBox()
        Me.RadioButtonOrientationSkylight = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOrientationNotSouth = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOrientationSouth = New System.Windows.Forms.RadioButton()
        Me.RadioGroupBoxExternalShading = New RadioGroupBox()
        Me.RadioButtonShadingHeavy = New System.Windows.Forms.RadioButton()
        Me.RadioButtonShadingModerate = New System.Windows.Forms.RadioButton()
        Me.RadioButtonShadingLittle = New System.Windows.Forms.RadioButton()
        Me.RadioGroupBoxLayerSpacing = New RadioGroupBox()
        Me.RadioButtonGapHalfInch = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGapQuarterInch = New System.Windows.Forms.RadioButton()
        Me.ComboBoxGasFillType = New System.Windows.Forms.ComboBox()
        Me.LabelGasFillType = New System.Windows.Forms.Label()
        Me.LabelFrameType = New System.Windows.Forms.Label()
        Me.ComboBoxFrameType = New System.Windows.Forms.ComboBox()
        Me.LabelUValue = New System.Windows.Forms.Label()
        Me.LabelGlassType = New System.Windows.Forms.Label()
        Me.ComboBoxGlassType = New System.Windows.Forms.ComboBox()
        Me.PanelFrameInfo = New System.Windows.Forms.Panel()
        Me.PanelLayerInfo = New System.Windows.Forms.Panel()
        Me.NumericTextBoxUValue = New NumericTextBox()
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadioGroupBoxOrientation.SuspendLayout()
        Me.RadioGroupBoxExternalShading.SuspendLayout()
        Me.RadioGroupBoxLayerSpacing.SuspendLayout()
        Me.PanelFrameInfo.SuspendLayout()
        Me.PanelLayerInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.ArithExpression = CType(resources.GetObject("ArithExpressionControlSize.ArithExpression"), Object)
        '
        'RadioGroupBoxOrientation
        '
        Me.RadioGroupBoxOrientation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxOrientation.Controls.Add(Me.RadioButtonOrientationSkylight)
        Me.RadioGroupBoxOrientation.Controls.Add(Me.RadioButtonOrientationNotSouth)
        Me.RadioGroupBoxOrientation.Controls.Add(Me.RadioButtonOrientationSouth)
        Me.RadioGroupBoxOrientation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxOrientation.Location = New System.Drawing.Point(6, 158)
        Me.RadioGroupBoxOrientation.Name = "RadioGroupBoxOrientation"
        Me.RadioGroupBoxOrientation.Size = New System.Drawing.Size(491, 49)
        Me.RadioGroupBoxOrientation.TabIndex = 7
        Me.RadioGroupBoxOrientation.TabStop = False
        Me.RadioGroupBoxOrientation.Text = "Orientation"
        Me.RadioGroupBoxOrientation.Value = "1"
        '
        'RadioButtonOrientationSkylight
        '
        Me.RadioButtonOrientationSkylight.AutoSize = True
        Me.RadioButtonOrientationSkylight.Location = New System.Drawing.Point(192, 19)
        Me.RadioButtonOrientationSkylight.Name = "RadioButtonOrientationSkylight"
        Me.RadioButtonOrientationSkylight.Size = New System.Drawing.Size(67, 18)
        Me.RadioButtonOrientationSkylight.TabIndex = 2
        Me.RadioButtonOrientationSkylight.TabStop = True
        Me.RadioButtonOrientationSkylight.Tag = "2"
        Me.RadioButtonOrientationSkylight.Text = "Skylight"
        Me.RadioButtonOrientationSkylight.UseVisualStyleBackColor = True
        '
        'RadioButtonOrientationNotSouth
        '
        Me.RadioButtonOrientationNotSouth.AutoSize = True
        Me.RadioButtonOrientationNotSouth.Checked = True
        Me.RadioButtonOrientationNotSouth.Location = New System.Drawing.Point(98, 19)
        Me.RadioButtonOrientationNotSouth.Name = "RadioButtonOrientationNotSouth"
        Me.RadioButtonOrientationNotSouth.Size = New System.Drawing.Size(82, 18)
        Me.RadioButtonOrientationNotSouth.TabIndex = 1
        Me.RadioButtonOrientationNotSouth.TabStop = True
        Me.RadioButtonOrientationNotSouth.Tag = "1"
        Me.RadioButtonOrientationNotSouth.Text = "Not South"
        Me.RadioButtonOrientationNotSouth.UseVisualStyleBackColor = True
        '
        'RadioButtonOrientationSouth
        '
        Me.RadioButtonOrientationSouth.AutoSize = True
        Me.RadioButtonOrientationSouth.Location = New System.Drawing.Point(23, 19)
        Me.RadioButtonOrientationSouth.Name = "RadioButtonOrientationSouth"
        Me.RadioButtonOrientationSouth.Size = New System.Drawing.Size(58, 18)
        Me.RadioButtonOrientationSouth.TabIndex = 0
        Me.RadioButtonOrientationSouth.TabStop = True
        Me.RadioButtonOrientationSouth.Tag = "0"
        Me.RadioButtonOrientationSouth.Text = "South"
        Me.RadioButtonOrientationSouth.UseVisualStyleBackColor = True
        '
        'RadioGroupBoxExternalShading
        '
        Me.RadioGroupBoxExternalShading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxExternalShading.Controls.Add(Me.RadioButtonShadingHeavy)
        Me.RadioGroupBoxExternalShading.Controls.Add(Me.RadioButtonShadingModerate)
        Me.RadioGroupBoxExternalShading.Controls.Add(Me.RadioButtonShadingLittle)
        Me.RadioGroupBoxExternalShading.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxExternalShading.Location = New System.Drawing.Point(6, 211)
        Me.RadioGroupBoxExternalShading.Name = "RadioGroupBoxExternalShading"
        Me.RadioGroupBoxExternalShading.Size = New System.Drawing.Size(491, 49)
        Me.RadioGroupBoxExternalShading.TabIndex = 8
        Me.RadioGroupBoxExternalShading.TabStop = False
        Me.RadioGroupBoxExternalShading.Text = "External Shading"
        Me.RadioGroupBoxExternalShading.Value = "1"
        '
        'RadioButtonShadingHeavy
        '
        Me.RadioButtonShadingHeavy.AutoSize = True
        Me.RadioButtonShadingHeavy.Location = New System.Drawing.Point(197, 19)
        Me.RadioButtonShadingHeavy.Name = "RadioButtonShadingHeavy"
        Me.RadioButtonShadingHeavy.Size = New System.Drawing.Size(58, 18)
        Me.RadioButtonShadingHeavy.TabIndex = 2
        Me.RadioButtonShadingHeavy.TabStop = True
        Me.RadioButtonShadingHeavy.Tag = "2"
        Me.RadioButtonShadingHeavy.Text = "Heavy"
        Me.RadioButtonShadingHeavy.UseVisualStyleBackColor = True
        '
        'RadioButtonShadingModerate
        '
        Me.RadioButtonShadingModerate.AutoSize = True
        Me.RadioButtonShadingModerate.Checked = True
        Me.RadioButtonShadingModerate.Location = New System.Drawing.Point(100, 19)
        Me.RadioButtonShadingModerate.Name = "RadioButtonShadingModerate"
        Me.RadioButtonShadingModerate.Size = New System.Drawing.Size(77, 18)
        Me.RadioButtonShadingModerate.TabIndex = 1
        Me.RadioButtonShadingModerate.TabStop = True
        Me.RadioButtonShadingModerate.Tag = "1"
        Me.RadioButtonShadingModerate.Text = "Moderate"
        Me.RadioButtonShadingModerate.UseVisualStyleBackColor = True
        '
        'RadioButtonShadingLittle
        '
        Me.RadioButtonShadingLittle.AutoSize = True
        Me.RadioButtonShadingLittle.Location = New System.Drawing.Point(26, 19)
        Me.RadioButtonShadingLittle.Name = "RadioButtonShadingLittle"
        Me.RadioButtonShadingLittle.Size = New System.Drawing.Size(52, 18)
        Me.RadioButtonShadingLittle.TabIndex = 0
        Me.RadioButtonShadingLittle.TabStop = True
        Me.RadioButtonShadingLittle.Tag = "0"
        Me.RadioButtonShadingLittle.Text = "Little"
        Me.RadioButtonShadingLittle.UseVisualStyleBackColor = True
        '
        'RadioGroupBoxLayerSpacing
        '
        Me.RadioGroupBoxLayerSpacing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxLayerSpacing.Controls.Add(Me.RadioButtonGapHalfInch)
        Me.RadioGroupBoxLayerSpacing.Controls.Add(Me.RadioButtonGapQuarterInch)
        Me.RadioGroupBoxLayerSpacing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxLayerSpacing.Location = New System.Drawing.Point(4, 0)
        Me.RadioGroupBoxLayerSpacing.Name = "RadioGroupBoxLayerSpacing"
        Me.RadioGroupBoxLayerSpacing.Size = New System.Drawing.Size(227, 43)
        Me.RadioGroupBoxLayerSpacing.TabIndex = 2
        Me.RadioGroupBoxLayerSpacing.TabStop = False
        Me.RadioGroupBoxLayerSpacing.Text = "Space Between Layers"
        Me.RadioGroupBoxLayerSpacing.Value = "1"
        '
        'RadioButtonGapHalfInch
        '
        Me.RadioButtonGapHalfInch.AutoSize = True
        Me.RadioButtonGapHalfInch.Checked = True
        Me.RadioButtonGapHalfInch.Location = New System.Drawing.Point(110, 19)
        Me.RadioButtonGapHalfInch.Name = "RadioButtonGapHalfInch"
        Me.RadioButtonGapHalfInch.Size = New System.Drawing.Size(95, 18)
        Me.RadioButtonGapHalfInch.TabIndex = 1
        Me.RadioButtonGapHalfInch.TabStop = True
        Me.RadioButtonGapHalfInch.Tag = "1"
        Me.RadioButtonGapHalfInch.Text = "3/8"" or More"
        Me.RadioButtonGapHalfInch.UseVisualStyleBackColor = True
        '
        'RadioButtonGapQuarterInch
        '
        Me.RadioButtonGapQuarterInch.AutoSize = True
        Me.RadioButtonGapQuarterInch.Location = New System.Drawing.Point(26, 19)
        Me.RadioButtonGapQuarterInch.Name = "RadioButtonGapQuarterInch"
        Me.RadioButtonGapQuarterInch.Size = New System.Drawing.Size(62, 18)
        Me.RadioButtonGapQuarterInch.TabIndex = 0
        Me.RadioButtonGapQuarterInch.TabStop = True
        Me.RadioButtonGapQuarterInch.Tag = "0"
        Me.RadioButtonGapQuarterInch.Text = "< 3/8"""
        Me.RadioButtonGapQuarterInch.UseVisualStyleBackColor = True
        '
        'ComboBoxGasFillType
        '
        Me.ComboBoxGasFillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGasFillType.FormattingEnabled = True
        Me.ComboBoxGasFillType.Location = New System.Drawing.Point(103, 49)
        Me.ComboBoxGasFillType.Name = "ComboBoxGasFillType"
        Me.ComboBoxGasFillType.Size = New System.Drawing.Size(206, 22)
        Me.ComboBoxGasFillType.TabIndex = 4
        '
        'LabelGasFillType
        '
        Me.LabelGasFillType.AutoSize = True
        Me.LabelGasFillType.Location = New System.Drawing.Point(1, 52)
        Me.LabelGasFillType.Name = "LabelGasFillType"
        Me.LabelGasFillType.Size = New System.Drawing.Size(78, 14)
        Me.LabelGasFillType.TabIndex = 3
        Me.LabelGasFillType.Text = "Gas Fill Type:"
        '
        'LabelFrameType
        '
        Me.LabelFrameType.AutoSize = True
        Me.LabelFrameType.Location = New System.Drawing.Point(1, 6)
        Me.LabelFrameType.Name = "LabelFrameType"
        Me.LabelFrameType.Size = New System.Drawing.Size(76, 14)
        Me.LabelFrameType.TabIndex = 0
        Me.LabelFrameType.Text = "Frame Type:"
        '
        'ComboBoxFrameType
        '
        Me.ComboBoxFrameType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxFrameType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFrameType.FormattingEnabled = True
        Me.ComboBoxFrameType.Location = New System.Drawing.Point(101, 3)
        Me.ComboBoxFrameType.Name = "ComboBoxFrameType"
        Me.ComboBoxFrameType.Size = New System.Drawing.Size(378, 22)
        Me.ComboBoxFrameType.TabIndex = 1
        '
        'LabelUValue
        '
        Me.LabelUValue.AutoSize = True
        Me.LabelUValue.Location = New System.Drawing.Point(3, 297)
        Me.LabelUValue.Name = "LabelUValue"
        Me.LabelUValue.Size = New System.Drawing.Size(170, 14)
        Me.LabelUValue.TabIndex = 11
        Me.LabelUValue.Text = "Certified U-Value (if available):"
        '
        'LabelGlassType
        '
        Me.LabelGlassType.AutoSize = True
        Me.LabelGlassType.Location = New System.Drawing.Point(3, 269)
        Me.LabelGlassType.Name = "LabelGlassType"
        Me.LabelGlassType.Size = New System.Drawing.Size(69, 14)
        Me.LabelGlassType.TabIndex = 9
        Me.LabelGlassType.Text = "Glass Type:"
        '
        'ComboBoxGlassType
        '
        Me.ComboBoxGlassType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxGlassType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGlassType.FormattingEnabled = True
        Me.ComboBoxGlassType.Location = New System.Drawing.Point(95, 266)
        Me.ComboBoxGlassType.Name = "ComboBoxGlassType"
        Me.ComboBoxGlassType.Size = New System.Drawing.Size(384, 22)
        Me.ComboBoxGlassType.TabIndex = 10
        '
        'PanelFrameInfo
        '
        Me.PanelFrameInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFrameInfo.Controls.Add(Me.PanelLayerInfo)
        Me.PanelFrameInfo.Controls.Add(Me.ComboBoxFrameType)
        Me.PanelFrameInfo.Controls.Add(Me.LabelFrameType)
        Me.PanelFrameInfo.Location = New System.Drawing.Point(0, 320)
        Me.PanelFrameInfo.Name = "PanelFrameInfo"
        Me.PanelFrameInfo.Size = New System.Drawing.Size(500, 110)
        Me.PanelFrameInfo.TabIndex = 13
        '
        'PanelLayerInfo
        '
        Me.PanelLayerInfo.Controls.Add(Me.RadioGroupBoxLayerSpacing)
        Me.PanelLayerInfo.Controls.Add(Me.ComboBoxGasFillType)
        Me.PanelLayerInfo.Controls.Add(Me.LabelGasFillType)
        Me.PanelLayerInfo.Location = New System.Drawing.Point(0, 31)
        Me.PanelLayerInfo.Name = "PanelLayerInfo"
        Me.PanelLayerInfo.Size = New System.Drawing.Size(336, 79)
        Me.PanelLayerInfo.TabIndex = 5
        '
        'NumericTextBoxUValue
        '
        Me.NumericTextBoxUValue.AllowDecimal = True
        Me.NumericTextBoxUValue.AllowNegative = False
        Me.NumericTextBoxUValue.FormatString = "#.###"
        Me.NumericTextBoxUValue.Location = New System.Drawing.Point(212, 294)
        Me.NumericTextBoxUValue.Name = "NumericTextBoxUValue"
        Me.NumericTextBoxUValue.Size = New System.Drawing.Size(57, 22)
        Me.NumericTextBoxUValue.TabIndex = 12
        Me.NumericTextBoxUValue.Value = 0
        '
        'ShellWindowControl
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.RadioGroupBoxOrientation)
        Me.Controls.Add(Me.NumericTextBoxUValue)
        Me.Controls.Add(Me.ComboBoxGlassType)
        Me.Controls.Add(Me.RadioGroupBoxExternalShading)
        Me.Controls.Add(Me.LabelUValue)
        Me.Controls.Add(Me.LabelGlassType)
        Me.Controls.Add(Me.PanelFrameInfo)
        Me.Name = "ShellWindowControl"
        Me.Size = New System.Drawing.Size(500, 433)
        Me.Controls.SetChildIndex(Me.PanelFrameInfo, 0)
        Me.Controls.SetChildIndex(Me.LabelGlassType, 0)
        Me.Controls.SetChildIndex(Me.LabelUValue, 0)
        Me.Controls.SetChildIndex(Me.RadioGroupBoxExternalShading, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxGlassType, 0)
        Me.Controls.SetChildIndex(Me.NumericTextBoxUValue, 0)
        Me.Controls.SetChildIndex(Me.RadioGroupBoxOrientation, 0)
        Me.Controls.SetChildIndex(Me.ArithExpressionControlSize, 0)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadioGroupBoxOrientation.ResumeLayout(False)
        Me.RadioGroupBoxOrientation.PerformLayout()
        Me.RadioGroupBoxExternalShading.ResumeLayout(False)
        Me.RadioGroupBoxExternalShading.PerformLayout()
        Me.RadioGroupBoxLayerSpacing.ResumeLayout(False)
        Me.RadioGroupBoxLayerSpacing.PerformLayout()
        Me.PanelFrameInfo.ResumeLayout(False)
        Me.PanelFrameInfo.PerformLayout()
        Me.PanelLayerInfo.ResumeLayout(False)
        Me.PanelLayerInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioGroupBoxOrientation As AkWarmUI.RadioGroupBox
    Friend WithEvents RadioGroupBoxExternalShading As AkWarmUI.RadioGroupBox
    Friend WithEvents RadioGroupBoxLayerSpacing As AkWarmUI.RadioGroupBox
    Friend WithEvents ComboBoxGasFillType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelGasFillType As System.Windows.Forms.Label
    Friend WithEvents LabelFrameType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFrameType As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonOrientationSouth As System.Windows.Forms.RadioButton
    Friend WithEvents LabelUValue As System.Windows.Forms.Label
    Friend WithEvents LabelGlassType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGlassType As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonOrientationSkylight As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOrientationNotSouth As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShadingHeavy As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShadingModerate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShadingLittle As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGapHalfInch As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGapQuarterInch As System.Windows.Forms.RadioButton
    Friend WithEvents PanelFrameInfo As System.Windows.Forms.Panel
    Friend WithEvents NumericTextBoxUValue As NumericTextBox
    Friend WithEvents PanelLayerInfo As System.Windows.Forms.Panel
End Class
