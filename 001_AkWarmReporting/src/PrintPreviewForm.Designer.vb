<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintPreviewForm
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
    Friend WithEvents prnPreview As PrintPreview
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.prnPreview = New PrintPreview
        Me.SuspendLayout()
        '
        'prnPreview
        '
        Me.prnPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prnPreview.Location = New System.Drawing.Point(0, 0)
        Me.prnPreview.Name = "prnPreview"
        Me.prnPreview.Report = Nothing
        Me.prnPreview.Size = New System.Drawing.Size(742, 516)
        Me.prnPreview.TabIndex = 0
        Me.prnPreview.Zoom = 1
        '
        'PrintPreviewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 516)
        Me.Controls.Add(Me.prnPreview)
        Me.MinimizeBox = False
        Me.Name = "PrintPreviewForm"
        Me.ShowIcon = False
        Me.Text = "Print Preview"
        Me.ResumeLayout(False)

    End Sub

End Class
