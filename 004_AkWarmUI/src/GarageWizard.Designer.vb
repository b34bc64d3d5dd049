<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GarageWizard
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
	Public WithEvents optExposedNone As System.Windows.Forms.RadioButton
	Public WithEvents optExposedHalf As System.Windows.Forms.RadioButton
	Public WithEvents optExposedAll As System.Windows.Forms.RadioButton
	Public WithEvents fraCeilingExposure As System.Windows.Forms.GroupBox
	Public WithEvents optWall2x6 As System.Windows.Forms.RadioButton
	Public WithEvents optWall2x4 As System.Windows.Forms.RadioButton
	Public WithEvents fraWallConstruction As System.Windows.Forms.GroupBox
	Public WithEvents optAttached3 As System.Windows.Forms.RadioButton
	Public WithEvents optAttached2 As System.Windows.Forms.RadioButton
	Public WithEvents optAttached1 As System.Windows.Forms.RadioButton
	Public WithEvents optAttached0 As System.Windows.Forms.RadioButton
	Public WithEvents fraAttachedWalls As System.Windows.Forms.GroupBox
	Public WithEvents optSize4 As System.Windows.Forms.RadioButton
	Public WithEvents optSize3 As System.Windows.Forms.RadioButton
	Public WithEvents optSize2 As System.Windows.Forms.RadioButton
	Public WithEvents optSize1 As System.Windows.Forms.RadioButton
	Public WithEvents fraSize As System.Windows.Forms.GroupBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GarageWizard))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.fraCeilingExposure = New System.Windows.Forms.GroupBox
		Me.optExposedNone = New System.Windows.Forms.RadioButton
		Me.optExposedHalf = New System.Windows.Forms.RadioButton
		Me.optExposedAll = New System.Windows.Forms.RadioButton
		Me.fraWallConstruction = New System.Windows.Forms.GroupBox
		Me.optWall2x6 = New System.Windows.Forms.RadioButton
		Me.optWall2x4 = New System.Windows.Forms.RadioButton
		Me.fraAttachedWalls = New System.Windows.Forms.GroupBox
		Me.optAttached3 = New System.Windows.Forms.RadioButton
		Me.optAttached2 = New System.Windows.Forms.RadioButton
		Me.optAttached1 = New System.Windows.Forms.RadioButton
		Me.optAttached0 = New System.Windows.Forms.RadioButton
		Me.fraSize = New System.Windows.Forms.GroupBox
		Me.optSize4 = New System.Windows.Forms.RadioButton
		Me.optSize3 = New System.Windows.Forms.RadioButton
		Me.optSize2 = New System.Windows.Forms.RadioButton
		Me.optSize1 = New System.Windows.Forms.RadioButton
		Me.lblTitle = New System.Windows.Forms.Label
		Me.fraCeilingExposure.SuspendLayout()
		Me.fraWallConstruction.SuspendLayout()
		Me.fraAttachedWalls.SuspendLayout()
		Me.fraSize.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.AutoSize = True
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(482, 369)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(70, 28)
		Me.cmdCancel.TabIndex = 6
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOK.AutoSize = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(482, 335)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(70, 28)
		Me.cmdOK.TabIndex = 5
		Me.cmdOK.Text = "&OK"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'fraCeilingExposure
		'
		Me.fraCeilingExposure.BackColor = System.Drawing.SystemColors.Window
		Me.fraCeilingExposure.Controls.Add(Me.optExposedNone)
		Me.fraCeilingExposure.Controls.Add(Me.optExposedHalf)
		Me.fraCeilingExposure.Controls.Add(Me.optExposedAll)
		Me.fraCeilingExposure.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraCeilingExposure.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraCeilingExposure.Location = New System.Drawing.Point(215, 125)
		Me.fraCeilingExposure.Name = "fraCeilingExposure"
		Me.fraCeilingExposure.Padding = New System.Windows.Forms.Padding(0)
		Me.fraCeilingExposure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraCeilingExposure.Size = New System.Drawing.Size(239, 112)
		Me.fraCeilingExposure.TabIndex = 4
		Me.fraCeilingExposure.TabStop = False
		Me.fraCeilingExposure.Text = "&Exposure of Ceiling"
		'
		'optExposedNone
		'
		Me.optExposedNone.AutoSize = True
		Me.optExposedNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optExposedNone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optExposedNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optExposedNone.Location = New System.Drawing.Point(7, 79)
		Me.optExposedNone.Name = "optExposedNone"
		Me.optExposedNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optExposedNone.Size = New System.Drawing.Size(208, 22)
		Me.optExposedNone.TabIndex = 16
		Me.optExposedNone.Text = "All Common to Living Space"
		Me.optExposedNone.UseVisualStyleBackColor = False
		'
		'optExposedHalf
		'
		Me.optExposedHalf.AutoSize = True
		Me.optExposedHalf.Cursor = System.Windows.Forms.Cursors.Default
		Me.optExposedHalf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optExposedHalf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optExposedHalf.Location = New System.Drawing.Point(7, 51)
		Me.optExposedHalf.Name = "optExposedHalf"
		Me.optExposedHalf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optExposedHalf.Size = New System.Drawing.Size(213, 22)
		Me.optExposedHalf.TabIndex = 15
		Me.optExposedHalf.Text = "Half Exposed, Half Common"
		Me.optExposedHalf.UseVisualStyleBackColor = False
		'
		'optExposedAll
		'
		Me.optExposedAll.AutoSize = True
		Me.optExposedAll.Checked = True
		Me.optExposedAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.optExposedAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optExposedAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optExposedAll.Location = New System.Drawing.Point(7, 23)
		Me.optExposedAll.Name = "optExposedAll"
		Me.optExposedAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optExposedAll.Size = New System.Drawing.Size(222, 22)
		Me.optExposedAll.TabIndex = 14
		Me.optExposedAll.TabStop = True
		Me.optExposedAll.Text = "All Exposed to Outdoor Temp"
		Me.optExposedAll.UseVisualStyleBackColor = False
		'
		'fraWallConstruction
		'
		Me.fraWallConstruction.BackColor = System.Drawing.SystemColors.Window
		Me.fraWallConstruction.Controls.Add(Me.optWall2x6)
		Me.fraWallConstruction.Controls.Add(Me.optWall2x4)
		Me.fraWallConstruction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraWallConstruction.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraWallConstruction.Location = New System.Drawing.Point(12, 300)
		Me.fraWallConstruction.Name = "fraWallConstruction"
		Me.fraWallConstruction.Padding = New System.Windows.Forms.Padding(0)
		Me.fraWallConstruction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraWallConstruction.Size = New System.Drawing.Size(140, 81)
		Me.fraWallConstruction.TabIndex = 3
		Me.fraWallConstruction.TabStop = False
		Me.fraWallConstruction.Text = "&Wall Construction"
		'
		'optWall2x6
		'
		Me.optWall2x6.AutoSize = True
		Me.optWall2x6.Cursor = System.Windows.Forms.Cursors.Default
		Me.optWall2x6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optWall2x6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWall2x6.Location = New System.Drawing.Point(8, 51)
		Me.optWall2x6.Name = "optWall2x6"
		Me.optWall2x6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optWall2x6.Size = New System.Drawing.Size(115, 22)
		Me.optWall2x6.TabIndex = 12
		Me.optWall2x6.Tag = "1"
		Me.optWall2x6.Text = "2 x 6  (R-19)"
		Me.optWall2x6.UseVisualStyleBackColor = False
		'
		'optWall2x4
		'
		Me.optWall2x4.AutoSize = True
		Me.optWall2x4.Checked = True
		Me.optWall2x4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optWall2x4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optWall2x4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWall2x4.Location = New System.Drawing.Point(8, 23)
		Me.optWall2x4.Name = "optWall2x4"
		Me.optWall2x4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optWall2x4.Size = New System.Drawing.Size(115, 22)
		Me.optWall2x4.TabIndex = 11
		Me.optWall2x4.TabStop = True
		Me.optWall2x4.Tag = "0"
		Me.optWall2x4.Text = "2 x 4  (R-11)"
		Me.optWall2x4.UseVisualStyleBackColor = False
		'
		'fraAttachedWalls
		'
		Me.fraAttachedWalls.BackColor = System.Drawing.SystemColors.Window
		Me.fraAttachedWalls.Controls.Add(Me.optAttached3)
		Me.fraAttachedWalls.Controls.Add(Me.optAttached2)
		Me.fraAttachedWalls.Controls.Add(Me.optAttached1)
		Me.fraAttachedWalls.Controls.Add(Me.optAttached0)
		Me.fraAttachedWalls.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraAttachedWalls.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraAttachedWalls.Location = New System.Drawing.Point(215, 252)
		Me.fraAttachedWalls.Name = "fraAttachedWalls"
		Me.fraAttachedWalls.Padding = New System.Windows.Forms.Padding(0)
		Me.fraAttachedWalls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraAttachedWalls.Size = New System.Drawing.Size(196, 145)
		Me.fraAttachedWalls.TabIndex = 2
		Me.fraAttachedWalls.TabStop = False
		Me.fraAttachedWalls.Text = "&Number of Attached Walls"
		'
		'optAttached3
		'
		Me.optAttached3.AutoSize = True
		Me.optAttached3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAttached3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAttached3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAttached3.Location = New System.Drawing.Point(8, 107)
		Me.optAttached3.Name = "optAttached3"
		Me.optAttached3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAttached3.Size = New System.Drawing.Size(75, 22)
		Me.optAttached3.TabIndex = 9
		Me.optAttached3.Text = "3 Walls"
		Me.optAttached3.UseVisualStyleBackColor = False
		'
		'optAttached2
		'
		Me.optAttached2.AutoSize = True
		Me.optAttached2.Checked = True
		Me.optAttached2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAttached2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAttached2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAttached2.Location = New System.Drawing.Point(8, 79)
		Me.optAttached2.Name = "optAttached2"
		Me.optAttached2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAttached2.Size = New System.Drawing.Size(75, 22)
		Me.optAttached2.TabIndex = 8
		Me.optAttached2.TabStop = True
		Me.optAttached2.Text = "2 Walls"
		Me.optAttached2.UseVisualStyleBackColor = False
		'
		'optAttached1
		'
		Me.optAttached1.AutoSize = True
		Me.optAttached1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAttached1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAttached1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAttached1.Location = New System.Drawing.Point(8, 51)
		Me.optAttached1.Name = "optAttached1"
		Me.optAttached1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAttached1.Size = New System.Drawing.Size(68, 22)
		Me.optAttached1.TabIndex = 7
		Me.optAttached1.Text = "1 Wall"
		Me.optAttached1.UseVisualStyleBackColor = False
		'
		'optAttached0
		'
		Me.optAttached0.AutoSize = True
		Me.optAttached0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAttached0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAttached0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAttached0.Location = New System.Drawing.Point(8, 23)
		Me.optAttached0.Name = "optAttached0"
		Me.optAttached0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAttached0.Size = New System.Drawing.Size(63, 22)
		Me.optAttached0.TabIndex = 6
		Me.optAttached0.Text = "None"
		Me.optAttached0.UseVisualStyleBackColor = False
		'
		'fraSize
		'
		Me.fraSize.BackColor = System.Drawing.SystemColors.Window
		Me.fraSize.Controls.Add(Me.optSize4)
		Me.fraSize.Controls.Add(Me.optSize3)
		Me.fraSize.Controls.Add(Me.optSize2)
		Me.fraSize.Controls.Add(Me.optSize1)
		Me.fraSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraSize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSize.Location = New System.Drawing.Point(12, 125)
		Me.fraSize.Name = "fraSize"
		Me.fraSize.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSize.Size = New System.Drawing.Size(140, 145)
		Me.fraSize.TabIndex = 1
		Me.fraSize.TabStop = False
		Me.fraSize.Text = "&Size of Garage"
		'
		'optSize4
		'
		Me.optSize4.AutoSize = True
		Me.optSize4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSize4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSize4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSize4.Location = New System.Drawing.Point(8, 107)
		Me.optSize4.Name = "optSize4"
		Me.optSize4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSize4.Size = New System.Drawing.Size(64, 22)
		Me.optSize4.TabIndex = 4
		Me.optSize4.Tag = "4"
		Me.optSize4.Text = "4 Car"
		Me.optSize4.UseVisualStyleBackColor = False
		'
		'optSize3
		'
		Me.optSize3.AutoSize = True
		Me.optSize3.BackColor = System.Drawing.SystemColors.Window
		Me.optSize3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSize3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSize3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSize3.Location = New System.Drawing.Point(8, 79)
		Me.optSize3.Name = "optSize3"
		Me.optSize3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSize3.Size = New System.Drawing.Size(64, 22)
		Me.optSize3.TabIndex = 3
		Me.optSize3.Tag = "3"
		Me.optSize3.Text = "3 Car"
		Me.optSize3.UseVisualStyleBackColor = False
		'
		'optSize2
		'
		Me.optSize2.AutoSize = True
		Me.optSize2.BackColor = System.Drawing.SystemColors.Window
		Me.optSize2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSize2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSize2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSize2.Location = New System.Drawing.Point(8, 51)
		Me.optSize2.Name = "optSize2"
		Me.optSize2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSize2.Size = New System.Drawing.Size(64, 22)
		Me.optSize2.TabIndex = 2
		Me.optSize2.Tag = "2"
		Me.optSize2.Text = "2 Car"
		Me.optSize2.UseVisualStyleBackColor = False
		'
		'optSize1
		'
		Me.optSize1.AutoSize = True
		Me.optSize1.BackColor = System.Drawing.SystemColors.Window
		Me.optSize1.Checked = True
		Me.optSize1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSize1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSize1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSize1.Location = New System.Drawing.Point(8, 23)
		Me.optSize1.Name = "optSize1"
		Me.optSize1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSize1.Size = New System.Drawing.Size(64, 22)
		Me.optSize1.TabIndex = 1
		Me.optSize1.TabStop = True
		Me.optSize1.Tag = "1"
		Me.optSize1.Text = "1 Car"
		Me.optSize1.UseVisualStyleBackColor = False
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTitle.Location = New System.Drawing.Point(19, 6)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(525, 116)
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = resources.GetString("lblTitle.Text")
		'
		'GarageWizard
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(564, 409)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.fraCeilingExposure)
		Me.Controls.Add(Me.fraWallConstruction)
		Me.Controls.Add(Me.fraAttachedWalls)
		Me.Controls.Add(Me.fraSize)
		Me.Controls.Add(Me.lblTitle)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(73, 99)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "GarageWizard"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Garage Wizard"
		Me.fraCeilingExposure.ResumeLayout(False)
		Me.fraCeilingExposure.PerformLayout()
		Me.fraWallConstruction.ResumeLayout(False)
		Me.fraWallConstruction.PerformLayout()
		Me.fraAttachedWalls.ResumeLayout(False)
		Me.fraAttachedWalls.PerformLayout()
		Me.fraSize.ResumeLayout(False)
		Me.fraSize.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
