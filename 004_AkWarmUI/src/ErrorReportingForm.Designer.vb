<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReportingForm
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
        Dim LabelErrorText As System.Windows.Forms.Label
        Dim LabelInstructions1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorReportingForm))
        Me.RichTextBoxErrorText = New System.Windows.Forms.RichTextBox()
        Me.RichTextBoxUserNotes = New System.Windows.Forms.RichTextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSendFile = New System.Windows.Forms.Button()
        LabelErrorText = New System.Windows.Forms.Label()
        LabelInstructions1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelErrorText
        '
        LabelErrorText.AutoSize = True
        LabelErrorText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelErrorText.Location = New System.Drawing.Point(12, 204)
        LabelErrorText.Name = "LabelErrorText"
        LabelErrorText.Size = New System.Drawing.Size(183, 14)
        LabelErrorText.TabIndex = 3
        LabelErrorText.Text = "Here is the full error description:"
        '
        'LabelInstructions1
        '
        LabelInstructions1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelInstructions1.Location = New System.Drawing.Point(12, 12)
        LabelInstructions1.Name = "LabelInstructions1"
        LabelInstructions1.Size = New System.Drawing.Size(497, 66)
        LabelInstructions1.TabIndex = 5
        LabelInstructions1.Text = resources.GetString("LabelInstructions1.Text")
        '
        'RichTextBoxErrorText
        '
        Me.RichTextBoxErrorText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxErrorText.Location = New System.Drawing.Point(12, 221)
        Me.RichTextBoxErrorText.Name = "RichTextBoxErrorText"
        Me.RichTextBoxErrorText.ReadOnly = True
        Me.RichTextBoxErrorText.Size = New System.Drawing.Size(497, 116)
        Me.RichTextBoxErrorText.TabIndex = 0
        Me.RichTextBoxErrorText.TabStop = False
        Me.RichTextBoxErrorText.Text = ""
        '
        'RichTextBoxUserNotes
        '
        Me.RichTextBoxUserNotes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxUserNotes.Location = New System.Drawing.Point(12, 81)
        Me.RichTextBoxUserNotes.Name = "RichTextBoxUserNotes"
        Me.RichTextBoxUserNotes.Size = New System.Drawing.Size(497, 111)
        Me.RichTextBoxUserNotes.TabIndex = 1
        Me.RichTextBoxUserNotes.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(419, 348)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSendFile
        '
        Me.btnSendFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendFile.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendFile.Location = New System.Drawing.Point(200, 350)
        Me.btnSendFile.Name = "btnSendFile"
        Me.btnSendFile.Size = New System.Drawing.Size(216, 29)
        Me.btnSendFile.TabIndex = 9
        Me.btnSendFile.Text = "Send File to AkWarm Developers"
        Me.btnSendFile.UseVisualStyleBackColor = True
        '
        'ErrorReportingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(523, 391)
        Me.Controls.Add(Me.btnSendFile)
        Me.Controls.Add(LabelInstructions1)
        Me.Controls.Add(LabelErrorText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.RichTextBoxUserNotes)
        Me.Controls.Add(Me.RichTextBoxErrorText)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorReportingForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "AkWarm Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBoxErrorText As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBoxUserNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSendFile As System.Windows.Forms.Button
End Class
