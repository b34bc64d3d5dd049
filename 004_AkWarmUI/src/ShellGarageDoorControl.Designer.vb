<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellGarageDoorControl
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
        Dim LabelDoorType As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellGarageDoorControl))
        Me.ComboBoxDoorType = New System.Windows.Forms.ComboBox()
        Me.CheckBoxInsulatingBlanket = New System.Windows.Forms.CheckBox()
        LabelDoorType = New System.Windows.Forms.Label()
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.ArithExpression = CType(resources.GetObject("ArithExpressionControlSize.ArithExpression"), Object)
        '
        'LabelDoorType
        '
        LabelDoorType.AutoSize = True
        LabelDoorType.Location = New System.Drawing.Point(3, 168)
        LabelDoorType.Name = "LabelDoorType"
        LabelDoorType.Size = New System.Drawing.Size(83, 18)
        LabelDoorType.TabIndex = 9
        LabelDoorType.Text = "Door Type:"
        '
        'ComboBoxDoorType
        '
        Me.ComboBoxDoorType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxDoorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDoorType.FormattingEnabled = True
        Me.ComboBoxDoorType.Location = New System.Drawing.Point(92, 165)
        Me.ComboBoxDoorType.Name = "ComboBoxDoorType"
        Me.ComboBoxDoorType.Size = New System.Drawing.Size(387, 26)
        Me.ComboBoxDoorType.TabIndex = 10
        '
        'CheckBoxInsulatingBlanket
        '
        Me.CheckBoxInsulatingBlanket.AutoSize = True
        Me.CheckBoxInsulatingBlanket.Location = New System.Drawing.Point(6, 197)
        Me.CheckBoxInsulatingBlanket.Name = "CheckBoxInsulatingBlanket"
        Me.CheckBoxInsulatingBlanket.Size = New System.Drawing.Size(249, 22)
        Me.CheckBoxInsulatingBlanket.TabIndex = 11
        Me.CheckBoxInsulatingBlanket.Text = "Is an Insulating Blanket Installed?"
        Me.CheckBoxInsulatingBlanket.UseVisualStyleBackColor = True
        '
        'ShellGarageDoorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.Controls.Add(Me.CheckBoxInsulatingBlanket)
        Me.Controls.Add(LabelDoorType)
        Me.Controls.Add(Me.ComboBoxDoorType)
        Me.Name = "ShellGarageDoorControl"
        Me.Size = New System.Drawing.Size(500, 226)
        Me.Controls.SetChildIndex(Me.ArithExpressionControlSize, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxDoorType, 0)
        Me.Controls.SetChildIndex(LabelDoorType, 0)
        Me.Controls.SetChildIndex(Me.CheckBoxInsulatingBlanket, 0)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ComboBoxDoorType As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxInsulatingBlanket As System.Windows.Forms.CheckBox
End Class
