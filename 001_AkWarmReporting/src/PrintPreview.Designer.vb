<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintPreview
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
    Friend WithEvents pnlBar As System.Windows.Forms.Panel
    Friend WithEvents prnPvwCtl As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents btnPriorPage As System.Windows.Forms.Button
    Friend WithEvents btnNextPage As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents prnDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents btnExport As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlBar = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnZoomOut = New System.Windows.Forms.Button
        Me.btnZoomIn = New System.Windows.Forms.Button
        Me.btnPriorPage = New System.Windows.Forms.Button
        Me.btnNextPage = New System.Windows.Forms.Button
        Me.prnPvwCtl = New System.Windows.Forms.PrintPreviewControl
        Me.prnDialog = New System.Windows.Forms.PrintDialog
        Me.btnExport = New System.Windows.Forms.Button
        Me.pnlBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBar
        '
        Me.pnlBar.Controls.Add(Me.btnExport)
        Me.pnlBar.Controls.Add(Me.btnPrint)
        Me.pnlBar.Controls.Add(Me.btnZoomOut)
        Me.pnlBar.Controls.Add(Me.btnZoomIn)
        Me.pnlBar.Controls.Add(Me.btnPriorPage)
        Me.pnlBar.Controls.Add(Me.btnNextPage)
        Me.pnlBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlBar.Name = "pnlBar"
        Me.pnlBar.Size = New System.Drawing.Size(557, 35)
        Me.pnlBar.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(349, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(69, 22)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print..."
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Location = New System.Drawing.Point(251, 8)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(69, 22)
        Me.btnZoomOut.TabIndex = 3
        Me.btnZoomOut.Text = "Zoom Out -"
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Location = New System.Drawing.Point(177, 8)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(69, 22)
        Me.btnZoomIn.TabIndex = 2
        Me.btnZoomIn.Text = "Zoom In +"
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'btnPriorPage
        '
        Me.btnPriorPage.Location = New System.Drawing.Point(85, 8)
        Me.btnPriorPage.Name = "btnPriorPage"
        Me.btnPriorPage.Size = New System.Drawing.Size(69, 22)
        Me.btnPriorPage.TabIndex = 1
        Me.btnPriorPage.Text = "Prior Page"
        Me.btnPriorPage.UseVisualStyleBackColor = True
        '
        'btnNextPage
        '
        Me.btnNextPage.Location = New System.Drawing.Point(11, 8)
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(69, 22)
        Me.btnNextPage.TabIndex = 0
        Me.btnNextPage.Text = "Next Page"
        Me.btnNextPage.UseVisualStyleBackColor = True
        '
        'prnPvwCtl
        '
        Me.prnPvwCtl.AutoZoom = False
        Me.prnPvwCtl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prnPvwCtl.Location = New System.Drawing.Point(0, 35)
        Me.prnPvwCtl.Name = "prnPvwCtl"
        Me.prnPvwCtl.Size = New System.Drawing.Size(557, 395)
        Me.prnPvwCtl.TabIndex = 1
        Me.prnPvwCtl.Zoom = 1
        '
        'prnDialog
        '
        Me.prnDialog.UseEXDialog = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(424, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(69, 22)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "Export..."
        Me.btnExport.UseVisualStyleBackColor = True
        Me.btnExport.Visible = False
        '
        'PrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.prnPvwCtl)
        Me.Controls.Add(Me.pnlBar)
        Me.Name = "PrintPreview"
        Me.Size = New System.Drawing.Size(557, 430)
        Me.pnlBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
