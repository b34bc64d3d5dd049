<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellBelowGradeFloorPerimeter
    Inherits AkWarmUI.ShellComponentControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellBelowGradeFloorPerimeter))
        Me.RadioButtonOnGrade = New System.Windows.Forms.RadioButton
        Me.GroupBoxFloorLocation = New System.Windows.Forms.GroupBox
        Me.NumericTextBoxDistBelowGrade = New AkWarmUI.NumericTextBox
        Me.LabelDistBelowGrade = New System.Windows.Forms.Label
        Me.RadioButtonBelowGrade = New System.Windows.Forms.RadioButton
        Me.CheckBoxPerimeterInsulation = New System.Windows.Forms.CheckBox
        Me.Label_0_2_Insulation = New System.Windows.Forms.Label
        Me.RadioGroupBoxQuality = New AkWarmUI.RadioGroupBox
        Me.RadioButtonQualityVeryDamaged = New System.Windows.Forms.RadioButton
        Me.RadioButtonQualityDamaged = New System.Windows.Forms.RadioButton
        Me.RadioButtonQualityOK = New System.Windows.Forms.RadioButton
        Me.Label_2_to_4_Insulation = New System.Windows.Forms.Label
        Me.InsulationInputControl_0_to_2 = New AkWarmUI.InsulationInputControl
        Me.InsulationInputControl_2_to_4 = New AkWarmUI.InsulationInputControl
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFloorLocation.SuspendLayout()
        Me.RadioGroupBoxQuality.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.ArithExpression = CType(resources.GetObject("ArithExpressionControlSize.ArithExpression"), Object)
        Me.ArithExpressionControlSize.ButtonText = "Area Calculator..."
        Me.ArithExpressionControlSize.ShowButton = True
        '
        'RadioButtonOnGrade
        '
        Me.RadioButtonOnGrade.AutoSize = True
        Me.RadioButtonOnGrade.Location = New System.Drawing.Point(39, 25)
        Me.RadioButtonOnGrade.Name = "RadioButtonOnGrade"
        Me.RadioButtonOnGrade.Size = New System.Drawing.Size(77, 18)
        Me.RadioButtonOnGrade.TabIndex = 0
        Me.RadioButtonOnGrade.Text = "On Grade"
        Me.RadioButtonOnGrade.UseVisualStyleBackColor = True
        '
        'GroupBoxFloorLocation
        '
        Me.GroupBoxFloorLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxFloorLocation.Controls.Add(Me.NumericTextBoxDistBelowGrade)
        Me.GroupBoxFloorLocation.Controls.Add(Me.LabelDistBelowGrade)
        Me.GroupBoxFloorLocation.Controls.Add(Me.RadioButtonBelowGrade)
        Me.GroupBoxFloorLocation.Controls.Add(Me.RadioButtonOnGrade)
        Me.GroupBoxFloorLocation.Controls.Add(Me.CheckBoxPerimeterInsulation)
        Me.GroupBoxFloorLocation.Location = New System.Drawing.Point(3, 163)
        Me.GroupBoxFloorLocation.Name = "GroupBoxFloorLocation"
        Me.GroupBoxFloorLocation.Size = New System.Drawing.Size(494, 95)
        Me.GroupBoxFloorLocation.TabIndex = 7
        Me.GroupBoxFloorLocation.TabStop = False
        Me.GroupBoxFloorLocation.Text = "Floor &Location"
        '
        'NumericTextBoxDistBelowGrade
        '
        Me.NumericTextBoxDistBelowGrade.AllowDecimal = True
        Me.NumericTextBoxDistBelowGrade.AllowNegative = False
        Me.NumericTextBoxDistBelowGrade.FormatString = ""
        Me.NumericTextBoxDistBelowGrade.Location = New System.Drawing.Point(234, 55)
        Me.NumericTextBoxDistBelowGrade.Name = "NumericTextBoxDistBelowGrade"
        Me.NumericTextBoxDistBelowGrade.Size = New System.Drawing.Size(55, 22)
        Me.NumericTextBoxDistBelowGrade.TabIndex = 4
        Me.NumericTextBoxDistBelowGrade.Text = "0"
        Me.NumericTextBoxDistBelowGrade.Value = 0
        '
        'LabelDistBelowGrade
        '
        Me.LabelDistBelowGrade.AutoSize = True
        Me.LabelDistBelowGrade.Location = New System.Drawing.Point(18, 58)
        Me.LabelDistBelowGrade.Name = "LabelDistBelowGrade"
        Me.LabelDistBelowGrade.Size = New System.Drawing.Size(210, 14)
        Me.LabelDistBelowGrade.TabIndex = 2
        Me.LabelDistBelowGrade.Text = "Average Distance Below Grade, feet:"
        '
        'RadioButtonBelowGrade
        '
        Me.RadioButtonBelowGrade.AutoSize = True
        Me.RadioButtonBelowGrade.Checked = True
        Me.RadioButtonBelowGrade.Location = New System.Drawing.Point(153, 25)
        Me.RadioButtonBelowGrade.Name = "RadioButtonBelowGrade"
        Me.RadioButtonBelowGrade.Size = New System.Drawing.Size(94, 18)
        Me.RadioButtonBelowGrade.TabIndex = 1
        Me.RadioButtonBelowGrade.TabStop = True
        Me.RadioButtonBelowGrade.Text = "Below Grade"
        Me.RadioButtonBelowGrade.UseVisualStyleBackColor = True
        '
        'CheckBoxPerimeterInsulation
        '
        Me.CheckBoxPerimeterInsulation.AutoSize = True
        Me.CheckBoxPerimeterInsulation.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxPerimeterInsulation.Location = New System.Drawing.Point(21, 57)
        Me.CheckBoxPerimeterInsulation.Name = "CheckBoxPerimeterInsulation"
        Me.CheckBoxPerimeterInsulation.Size = New System.Drawing.Size(288, 18)
        Me.CheckBoxPerimeterInsulation.TabIndex = 5
        Me.CheckBoxPerimeterInsulation.Text = "Does Perimeter Insulation Cover the Slab Edge?"
        Me.CheckBoxPerimeterInsulation.UseVisualStyleBackColor = True
        '
        'Label_0_2_Insulation
        '
        Me.Label_0_2_Insulation.AutoSize = True
        Me.Label_0_2_Insulation.Location = New System.Drawing.Point(3, 261)
        Me.Label_0_2_Insulation.Name = "Label_0_2_Insulation"
        Me.Label_0_2_Insulation.Size = New System.Drawing.Size(228, 14)
        Me.Label_0_2_Insulation.TabIndex = 8
        Me.Label_0_2_Insulation.Text = "Insulation for 0' to 2' Perimeter Section:"
        '
        'RadioGroupBoxQuality
        '
        Me.RadioGroupBoxQuality.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityVeryDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityDamaged)
        Me.RadioGroupBoxQuality.Controls.Add(Me.RadioButtonQualityOK)
        Me.RadioGroupBoxQuality.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxQuality.Location = New System.Drawing.Point(3, 368)
        Me.RadioGroupBoxQuality.Name = "RadioGroupBoxQuality"
        Me.RadioGroupBoxQuality.Size = New System.Drawing.Size(491, 55)
        Me.RadioGroupBoxQuality.TabIndex = 12
        Me.RadioGroupBoxQuality.TabStop = False
        Me.RadioGroupBoxQuality.Text = "Insulation Quality"
        Me.RadioGroupBoxQuality.Value = "0"
        '
        'RadioButtonQualityVeryDamaged
        '
        Me.RadioButtonQualityVeryDamaged.AutoSize = True
        Me.RadioButtonQualityVeryDamaged.Location = New System.Drawing.Point(225, 25)
        Me.RadioButtonQualityVeryDamaged.Name = "RadioButtonQualityVeryDamaged"
        Me.RadioButtonQualityVeryDamaged.Size = New System.Drawing.Size(149, 18)
        Me.RadioButtonQualityVeryDamaged.TabIndex = 2
        Me.RadioButtonQualityVeryDamaged.TabStop = True
        Me.RadioButtonQualityVeryDamaged.Tag = "2"
        Me.RadioButtonQualityVeryDamaged.Text = "Very Damaged (-33%)"
        Me.RadioButtonQualityVeryDamaged.UseVisualStyleBackColor = True
        '
        'RadioButtonQualityDamaged
        '
        Me.RadioButtonQualityDamaged.AutoSize = True
        Me.RadioButtonQualityDamaged.Location = New System.Drawing.Point(82, 25)
        Me.RadioButtonQualityDamaged.Name = "RadioButtonQualityDamaged"
        Me.RadioButtonQualityDamaged.Size = New System.Drawing.Size(113, 18)
        Me.RadioButtonQualityDamaged.TabIndex = 1
        Me.RadioButtonQualityDamaged.TabStop = True
        Me.RadioButtonQualityDamaged.Tag = "1"
        Me.RadioButtonQualityDamaged.Text = "Damaged (-5%)"
        Me.RadioButtonQualityDamaged.UseVisualStyleBackColor = True
        '
        'RadioButtonQualityOK
        '
        Me.RadioButtonQualityOK.AutoSize = True
        Me.RadioButtonQualityOK.Checked = True
        Me.RadioButtonQualityOK.Location = New System.Drawing.Point(27, 25)
        Me.RadioButtonQualityOK.Name = "RadioButtonQualityOK"
        Me.RadioButtonQualityOK.Size = New System.Drawing.Size(41, 18)
        Me.RadioButtonQualityOK.TabIndex = 0
        Me.RadioButtonQualityOK.TabStop = True
        Me.RadioButtonQualityOK.Tag = "0"
        Me.RadioButtonQualityOK.Text = "OK"
        Me.RadioButtonQualityOK.UseVisualStyleBackColor = True
        '
        'Label_2_to_4_Insulation
        '
        Me.Label_2_to_4_Insulation.AutoSize = True
        Me.Label_2_to_4_Insulation.Location = New System.Drawing.Point(3, 313)
        Me.Label_2_to_4_Insulation.Name = "Label_2_to_4_Insulation"
        Me.Label_2_to_4_Insulation.Size = New System.Drawing.Size(228, 14)
        Me.Label_2_to_4_Insulation.TabIndex = 10
        Me.Label_2_to_4_Insulation.Text = "Insulation for 2' to 4' Perimeter Section:"
        '
        'InsulationInputControl_0_to_2
        '
        Me.InsulationInputControl_0_to_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControl_0_to_2.AutoSize = True
        Me.InsulationInputControl_0_to_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControl_0_to_2.CavityThickness = 0!
        Me.InsulationInputControl_0_to_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControl_0_to_2.InsulTypeID = -99S
        Me.InsulationInputControl_0_to_2.Location = New System.Drawing.Point(4, 283)
        Me.InsulationInputControl_0_to_2.Margin = New System.Windows.Forms.Padding(4)
        Me.InsulationInputControl_0_to_2.Name = "InsulationInputControl_0_to_2"
        Me.InsulationInputControl_0_to_2.Size = New System.Drawing.Size(475, 27)
        Me.InsulationInputControl_0_to_2.TabIndex = 9
        Me.InsulationInputControl_0_to_2.Thickness = 0!
        '
        'InsulationInputControl_2_to_4
        '
        Me.InsulationInputControl_2_to_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InsulationInputControl_2_to_4.AutoSize = True
        Me.InsulationInputControl_2_to_4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsulationInputControl_2_to_4.CavityThickness = 0!
        Me.InsulationInputControl_2_to_4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsulationInputControl_2_to_4.InsulTypeID = -99S
        Me.InsulationInputControl_2_to_4.Location = New System.Drawing.Point(4, 335)
        Me.InsulationInputControl_2_to_4.Margin = New System.Windows.Forms.Padding(4)
        Me.InsulationInputControl_2_to_4.Name = "InsulationInputControl_2_to_4"
        Me.InsulationInputControl_2_to_4.Size = New System.Drawing.Size(475, 27)
        Me.InsulationInputControl_2_to_4.TabIndex = 11
        Me.InsulationInputControl_2_to_4.Thickness = 0!
        '
        'ShellBelowGradeFloorPerimeter
        '
        Me.Controls.Add(Me.InsulationInputControl_2_to_4)
        Me.Controls.Add(Me.InsulationInputControl_0_to_2)
        Me.Controls.Add(Me.Label_2_to_4_Insulation)
        Me.Controls.Add(Me.RadioGroupBoxQuality)
        Me.Controls.Add(Me.GroupBoxFloorLocation)
        Me.Controls.Add(Me.Label_0_2_Insulation)
        Me.Name = "ShellBelowGradeFloorPerimeter"
        Me.Size = New System.Drawing.Size(500, 428)
        Me.Controls.SetChildIndex(Me.Label_0_2_Insulation, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxFloorLocation, 0)
        Me.Controls.SetChildIndex(Me.ArithExpressionControlSize, 0)
        Me.Controls.SetChildIndex(Me.RadioGroupBoxQuality, 0)
        Me.Controls.SetChildIndex(Me.Label_2_to_4_Insulation, 0)
        Me.Controls.SetChildIndex(Me.InsulationInputControl_0_to_2, 0)
        Me.Controls.SetChildIndex(Me.InsulationInputControl_2_to_4, 0)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFloorLocation.ResumeLayout(False)
        Me.GroupBoxFloorLocation.PerformLayout()
        Me.RadioGroupBoxQuality.ResumeLayout(False)
        Me.RadioGroupBoxQuality.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButtonOnGrade As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxFloorLocation As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDistBelowGrade As System.Windows.Forms.Label
    Friend WithEvents RadioButtonBelowGrade As System.Windows.Forms.RadioButton
    Friend WithEvents Label_0_2_Insulation As System.Windows.Forms.Label
    Friend WithEvents RadioGroupBoxQuality As AkWarmUI.RadioGroupBox
    Friend WithEvents RadioButtonQualityVeryDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonQualityOK As System.Windows.Forms.RadioButton
    Friend WithEvents Label_2_to_4_Insulation As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPerimeterInsulation As System.Windows.Forms.CheckBox
    Friend WithEvents InsulationInputControl_0_to_2 As AkWarmUI.InsulationInputControl
    Friend WithEvents InsulationInputControl_2_to_4 As AkWarmUI.InsulationInputControl
    Friend WithEvents NumericTextBoxDistBelowGrade As AkWarmUI.NumericTextBox
End Class
