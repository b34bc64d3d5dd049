<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeaterSelectionControl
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
        Me.ButtonSelectHeaterType = New System.Windows.Forms.Button
        Me.TextBoxEquipName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ButtonSelectHeaterType
        '
        Me.ButtonSelectHeaterType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSelectHeaterType.AutoSize = True
        Me.ButtonSelectHeaterType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonSelectHeaterType.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonSelectHeaterType.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSelectHeaterType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSelectHeaterType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSelectHeaterType.Location = New System.Drawing.Point(169, 0)
        Me.ButtonSelectHeaterType.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSelectHeaterType.Name = "ButtonSelectHeaterType"
        Me.ButtonSelectHeaterType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonSelectHeaterType.Size = New System.Drawing.Size(81, 28)
        Me.ButtonSelectHeaterType.TabIndex = 20
        Me.ButtonSelectHeaterType.Text = "Choose..."
        Me.ButtonSelectHeaterType.UseVisualStyleBackColor = False
        '
        'TextBoxEquipName
        '
        Me.TextBoxEquipName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxEquipName.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxEquipName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxEquipName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEquipName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxEquipName.Location = New System.Drawing.Point(0, 2)
        Me.TextBoxEquipName.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBoxEquipName.MaxLength = 0
        Me.TextBoxEquipName.Name = "TextBoxEquipName"
        Me.TextBoxEquipName.ReadOnly = True
        Me.TextBoxEquipName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxEquipName.Size = New System.Drawing.Size(162, 26)
        Me.TextBoxEquipName.TabIndex = 19
        Me.TextBoxEquipName.TabStop = False
        '
        'HeaterSelectionControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ButtonSelectHeaterType)
        Me.Controls.Add(Me.TextBoxEquipName)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "HeaterSelectionControl"
        Me.Size = New System.Drawing.Size(251, 28)
        Me.MinimumSize = Me.Size ' Mono's auto-size shrinks a control whose children are anchored right down to nothing
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ButtonSelectHeaterType As System.Windows.Forms.Button
    Private WithEvents TextBoxEquipName As System.Windows.Forms.TextBox

End Class
