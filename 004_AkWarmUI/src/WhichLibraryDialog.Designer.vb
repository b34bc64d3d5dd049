<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WhichLibraryDialog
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.optOldLibrary = New System.Windows.Forms.RadioButton
        Me.optNewLibrary = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(395, 335)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(98, 32)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "Continue"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(41, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(425, 80)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "This AkWarm file was last saved using the {0} Energy Library.  That library is ol" & _
            "der than the current {1} Energy Library.  You have two choices:"
        '
        'optOldLibrary
        '
        Me.optOldLibrary.Checked = True
        Me.optOldLibrary.Location = New System.Drawing.Point(44, 90)
        Me.optOldLibrary.Name = "optOldLibrary"
        Me.optOldLibrary.Size = New System.Drawing.Size(421, 149)
        Me.optOldLibrary.TabIndex = 3
        Me.optOldLibrary.TabStop = True
        Me.optOldLibrary.Text = "Old Energy Library"
        Me.optOldLibrary.UseMnemonic = False
        Me.optOldLibrary.UseVisualStyleBackColor = True
        '
        'optNewLibrary
        '
        Me.optNewLibrary.Location = New System.Drawing.Point(44, 250)
        Me.optNewLibrary.Name = "optNewLibrary"
        Me.optNewLibrary.Size = New System.Drawing.Size(421, 86)
        Me.optNewLibrary.TabIndex = 4
        Me.optNewLibrary.Text = "Use the most Current AkWarm Energy Library dated {0}.  This library may produce a" & _
            " different Rating Point score and/or Improvement options report than the Library" & _
            " last used with this AkWarm file."
        Me.optNewLibrary.UseVisualStyleBackColor = True
        '
        'WhichLibraryDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 380)
        Me.Controls.Add(Me.optNewLibrary)
        Me.Controls.Add(Me.optOldLibrary)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.OK_Button)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WhichLibraryDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select the Energy Library to Use"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents optOldLibrary As System.Windows.Forms.RadioButton
    Friend WithEvents optNewLibrary As System.Windows.Forms.RadioButton
End Class
