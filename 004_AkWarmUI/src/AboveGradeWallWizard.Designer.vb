<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboveGradeWallWizard
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents optSidingSheathing As System.Windows.Forms.RadioButton
	Public WithEvents optSidingNoSheathing As System.Windows.Forms.RadioButton
	Public WithEvents Frame3D1 As System.Windows.Forms.GroupBox
	Public WithEvents optWallType_2x6_24in_R19 As System.Windows.Forms.RadioButton
	Public WithEvents optWallType_2x6_16in_R19 As System.Windows.Forms.RadioButton
	Public WithEvents optWallType_2x4_16in_R11 As System.Windows.Forms.RadioButton
	Public WithEvents fraWallConstruction As System.Windows.Forms.GroupBox
	Public WithEvents lbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboveGradeWallWizard))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Frame3D1 = New System.Windows.Forms.GroupBox
        Me.optSidingSheathing = New System.Windows.Forms.RadioButton
        Me.optSidingNoSheathing = New System.Windows.Forms.RadioButton
        Me.fraWallConstruction = New System.Windows.Forms.GroupBox
        Me.optWallType_2x6_24in_R19 = New System.Windows.Forms.RadioButton
        Me.optWallType_2x6_16in_R19 = New System.Windows.Forms.RadioButton
        Me.optWallType_2x4_16in_R11 = New System.Windows.Forms.RadioButton
        Me.lbl = New System.Windows.Forms.Label
        Me.Frame3D1.SuspendLayout()
        Me.fraWallConstruction.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(360, 291)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(70, 34)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(277, 291)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(70, 34)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Frame3D1
        '
        Me.Frame3D1.BackColor = System.Drawing.SystemColors.Window
        Me.Frame3D1.Controls.Add(Me.optSidingSheathing)
        Me.Frame3D1.Controls.Add(Me.optSidingNoSheathing)
        Me.Frame3D1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3D1.ForeColor = System.Drawing.Color.Black
        Me.Frame3D1.Location = New System.Drawing.Point(19, 195)
        Me.Frame3D1.Name = "Frame3D1"
        Me.Frame3D1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3D1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3D1.Size = New System.Drawing.Size(412, 88)
        Me.Frame3D1.TabIndex = 2
        Me.Frame3D1.TabStop = False
        Me.Frame3D1.Text = "&Type of Siding"
        '
        'optSidingSheathing
        '
        Me.optSidingSheathing.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSidingSheathing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSidingSheathing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSidingSheathing.Location = New System.Drawing.Point(11, 48)
        Me.optSidingSheathing.Name = "optSidingSheathing"
        Me.optSidingSheathing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSidingSheathing.Size = New System.Drawing.Size(388, 25)
        Me.optSidingSheathing.TabIndex = 6
        Me.optSidingSheathing.Text = "Siding WITH Plywood Sheathing"
        Me.optSidingSheathing.UseVisualStyleBackColor = False
        '
        'optSidingNoSheathing
        '
        Me.optSidingNoSheathing.Checked = True
        Me.optSidingNoSheathing.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSidingNoSheathing.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSidingNoSheathing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSidingNoSheathing.Location = New System.Drawing.Point(11, 24)
        Me.optSidingNoSheathing.Name = "optSidingNoSheathing"
        Me.optSidingNoSheathing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSidingNoSheathing.Size = New System.Drawing.Size(388, 25)
        Me.optSidingNoSheathing.TabIndex = 5
        Me.optSidingNoSheathing.TabStop = True
        Me.optSidingNoSheathing.Text = "Siding WITHOUT Plywood Sheathing, for example T1-11"
        Me.optSidingNoSheathing.UseVisualStyleBackColor = False
        '
        'fraWallConstruction
        '
        Me.fraWallConstruction.BackColor = System.Drawing.SystemColors.Window
        Me.fraWallConstruction.Controls.Add(Me.optWallType_2x6_24in_R19)
        Me.fraWallConstruction.Controls.Add(Me.optWallType_2x6_16in_R19)
        Me.fraWallConstruction.Controls.Add(Me.optWallType_2x4_16in_R11)
        Me.fraWallConstruction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraWallConstruction.ForeColor = System.Drawing.Color.Black
        Me.fraWallConstruction.Location = New System.Drawing.Point(19, 60)
        Me.fraWallConstruction.Name = "fraWallConstruction"
        Me.fraWallConstruction.Padding = New System.Windows.Forms.Padding(0)
        Me.fraWallConstruction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraWallConstruction.Size = New System.Drawing.Size(412, 118)
        Me.fraWallConstruction.TabIndex = 1
        Me.fraWallConstruction.TabStop = False
        Me.fraWallConstruction.Text = "&Main Wall Construction"
        '
        'optWallType_2x6_24in_R19
        '
        Me.optWallType_2x6_24in_R19.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWallType_2x6_24in_R19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWallType_2x6_24in_R19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWallType_2x6_24in_R19.Location = New System.Drawing.Point(19, 81)
        Me.optWallType_2x6_24in_R19.Name = "optWallType_2x6_24in_R19"
        Me.optWallType_2x6_24in_R19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWallType_2x6_24in_R19.Size = New System.Drawing.Size(380, 22)
        Me.optWallType_2x6_24in_R19.TabIndex = 3
        Me.optWallType_2x6_24in_R19.Text = "2 x 6 Wall, 24"" O.C. Stud Spacing, R-19 Batt"
        Me.optWallType_2x6_24in_R19.UseVisualStyleBackColor = False
        '
        'optWallType_2x6_16in_R19
        '
        Me.optWallType_2x6_16in_R19.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWallType_2x6_16in_R19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWallType_2x6_16in_R19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWallType_2x6_16in_R19.Location = New System.Drawing.Point(19, 54)
        Me.optWallType_2x6_16in_R19.Name = "optWallType_2x6_16in_R19"
        Me.optWallType_2x6_16in_R19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWallType_2x6_16in_R19.Size = New System.Drawing.Size(380, 22)
        Me.optWallType_2x6_16in_R19.TabIndex = 2
        Me.optWallType_2x6_16in_R19.Text = "2 x 6 Wall, 16"" O.C. Stud Spacing, R-19 Batt"
        Me.optWallType_2x6_16in_R19.UseVisualStyleBackColor = False
        '
        'optWallType_2x4_16in_R11
        '
        Me.optWallType_2x4_16in_R11.Checked = True
        Me.optWallType_2x4_16in_R11.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWallType_2x4_16in_R11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWallType_2x4_16in_R11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWallType_2x4_16in_R11.Location = New System.Drawing.Point(19, 27)
        Me.optWallType_2x4_16in_R11.Name = "optWallType_2x4_16in_R11"
        Me.optWallType_2x4_16in_R11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWallType_2x4_16in_R11.Size = New System.Drawing.Size(380, 22)
        Me.optWallType_2x4_16in_R11.TabIndex = 1
        Me.optWallType_2x4_16in_R11.TabStop = True
        Me.optWallType_2x4_16in_R11.Text = "2 x 4 Wall, 16"" O.C. Stud Spacing,  R-11 Batt"
        Me.optWallType_2x4_16in_R11.UseVisualStyleBackColor = False
        '
        'lbl
        '
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl.Location = New System.Drawing.Point(19, 12)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(406, 40)
        Me.lbl.TabIndex = 0
        Me.lbl.Text = resources.GetString("lbl.Text")
        '
        'AboveGradeWallWizard
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(459, 335)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Frame3D1)
        Me.Controls.Add(Me.fraWallConstruction)
        Me.Controls.Add(Me.lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(107, 106)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboveGradeWallWizard"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Standard Walls"
        Me.Frame3D1.ResumeLayout(False)
        Me.fraWallConstruction.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
