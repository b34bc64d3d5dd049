<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddShellComponentDialog2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAboveWall = New System.Windows.Forms.Button
        Me.btnBelowWall = New System.Windows.Forms.Button
        Me.btnBlwFloorPerim = New System.Windows.Forms.Button
        Me.btnBlwFloorCenter = New System.Windows.Forms.Button
        Me.btnAboveFloor = New System.Windows.Forms.Button
        Me.btnCeilingAttic = New System.Windows.Forms.Button
        Me.btnCathedralCeiling = New System.Windows.Forms.Button
        Me.btnWindow = New System.Windows.Forms.Button
        Me.btnGarageDoor = New System.Windows.Forms.Button
        Me.lblHelp = New System.Windows.Forms.Label
        Me.btnDoor = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(595, 439)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnAboveWall
        '
        Me.btnAboveWall.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAboveWall.Location = New System.Drawing.Point(16, 243)
        Me.btnAboveWall.Name = "btnAboveWall"
        Me.btnAboveWall.Size = New System.Drawing.Size(137, 28)
        Me.btnAboveWall.TabIndex = 3
        Me.btnAboveWall.Text = "Above-Grade Wall"
        Me.btnAboveWall.UseVisualStyleBackColor = True
        '
        'btnBelowWall
        '
        Me.btnBelowWall.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnBelowWall.Location = New System.Drawing.Point(16, 281)
        Me.btnBelowWall.Name = "btnBelowWall"
        Me.btnBelowWall.Size = New System.Drawing.Size(137, 28)
        Me.btnBelowWall.TabIndex = 4
        Me.btnBelowWall.Text = "Below-Grade Wall"
        Me.btnBelowWall.UseVisualStyleBackColor = True
        '
        'btnBlwFloorPerim
        '
        Me.btnBlwFloorPerim.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnBlwFloorPerim.Location = New System.Drawing.Point(79, 432)
        Me.btnBlwFloorPerim.Name = "btnBlwFloorPerim"
        Me.btnBlwFloorPerim.Size = New System.Drawing.Size(209, 28)
        Me.btnBlwFloorPerim.TabIndex = 5
        Me.btnBlwFloorPerim.Text = "Below-Grade Floor, Perimeter"
        Me.btnBlwFloorPerim.UseVisualStyleBackColor = True
        '
        'btnBlwFloorCenter
        '
        Me.btnBlwFloorCenter.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnBlwFloorCenter.Location = New System.Drawing.Point(294, 432)
        Me.btnBlwFloorCenter.Name = "btnBlwFloorCenter"
        Me.btnBlwFloorCenter.Size = New System.Drawing.Size(190, 28)
        Me.btnBlwFloorCenter.TabIndex = 6
        Me.btnBlwFloorCenter.Text = "Below-Grade Floor, Center"
        Me.btnBlwFloorCenter.UseVisualStyleBackColor = True
        '
        'btnAboveFloor
        '
        Me.btnAboveFloor.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAboveFloor.Location = New System.Drawing.Point(269, 391)
        Me.btnAboveFloor.Name = "btnAboveFloor"
        Me.btnAboveFloor.Size = New System.Drawing.Size(144, 28)
        Me.btnAboveFloor.TabIndex = 6
        Me.btnAboveFloor.Text = "Above-Grade Floor"
        Me.btnAboveFloor.UseVisualStyleBackColor = True
        '
        'btnCeilingAttic
        '
        Me.btnCeilingAttic.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCeilingAttic.Location = New System.Drawing.Point(191, 113)
        Me.btnCeilingAttic.Name = "btnCeilingAttic"
        Me.btnCeilingAttic.Size = New System.Drawing.Size(122, 28)
        Me.btnCeilingAttic.TabIndex = 7
        Me.btnCeilingAttic.Text = "Ceiling with Attic"
        Me.btnCeilingAttic.UseVisualStyleBackColor = True
        '
        'btnCathedralCeiling
        '
        Me.btnCathedralCeiling.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCathedralCeiling.Location = New System.Drawing.Point(423, 170)
        Me.btnCathedralCeiling.Name = "btnCathedralCeiling"
        Me.btnCathedralCeiling.Size = New System.Drawing.Size(122, 28)
        Me.btnCathedralCeiling.TabIndex = 8
        Me.btnCathedralCeiling.Text = "Cathedral Ceiling"
        Me.btnCathedralCeiling.UseVisualStyleBackColor = True
        '
        'btnWindow
        '
        Me.btnWindow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnWindow.Location = New System.Drawing.Point(508, 276)
        Me.btnWindow.Name = "btnWindow"
        Me.btnWindow.Size = New System.Drawing.Size(130, 28)
        Me.btnWindow.TabIndex = 9
        Me.btnWindow.Text = "Window / Skylight"
        Me.btnWindow.UseVisualStyleBackColor = True
        '
        'btnGarageDoor
        '
        Me.btnGarageDoor.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnGarageDoor.Location = New System.Drawing.Point(508, 344)
        Me.btnGarageDoor.Name = "btnGarageDoor"
        Me.btnGarageDoor.Size = New System.Drawing.Size(130, 28)
        Me.btnGarageDoor.TabIndex = 9
        Me.btnGarageDoor.Text = "Garage Door"
        Me.btnGarageDoor.UseVisualStyleBackColor = True
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(228, 222)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(182, 101)
        Me.lblHelp.TabIndex = 10
        Me.lblHelp.Text = "Click a Button to Create a New Shell Component"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDoor
        '
        Me.btnDoor.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDoor.Location = New System.Drawing.Point(508, 310)
        Me.btnDoor.Name = "btnDoor"
        Me.btnDoor.Size = New System.Drawing.Size(130, 28)
        Me.btnDoor.TabIndex = 9
        Me.btnDoor.Text = "Door"
        Me.btnDoor.UseVisualStyleBackColor = True
        '
        'AddShellComponentDialog2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(685, 481)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnGarageDoor)
        Me.Controls.Add(Me.btnDoor)
        Me.Controls.Add(Me.btnWindow)
        Me.Controls.Add(Me.btnCathedralCeiling)
        Me.Controls.Add(Me.btnCeilingAttic)
        Me.Controls.Add(Me.btnAboveFloor)
        Me.Controls.Add(Me.btnBlwFloorCenter)
        Me.Controls.Add(Me.btnBlwFloorPerim)
        Me.Controls.Add(Me.btnBelowWall)
        Me.Controls.Add(Me.btnAboveWall)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddShellComponentDialog2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create a New Shell Component"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAboveWall As System.Windows.Forms.Button
    Friend WithEvents btnBelowWall As System.Windows.Forms.Button
    Friend WithEvents btnBlwFloorPerim As System.Windows.Forms.Button
    Friend WithEvents btnBlwFloorCenter As System.Windows.Forms.Button
    Friend WithEvents btnAboveFloor As System.Windows.Forms.Button
    Friend WithEvents btnCeilingAttic As System.Windows.Forms.Button
    Friend WithEvents btnCathedralCeiling As System.Windows.Forms.Button
    Friend WithEvents btnWindow As System.Windows.Forms.Button
    Friend WithEvents btnGarageDoor As System.Windows.Forms.Button
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnDoor As System.Windows.Forms.Button
End Class
