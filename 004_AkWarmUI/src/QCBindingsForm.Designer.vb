<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QCBindingsForm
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
        Me.TextBoxBindingLogTo = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBoxBindingLogFrom = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TabPageObjectChanges = New System.Windows.Forms.TabPage()
        Me.ButtonRefreshXMLDiff = New System.Windows.Forms.Button()
        Me.RichTextBoxXMLDiff = New System.Windows.Forms.RichTextBox()
        Me.ButtonSetXmlBase = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPageObjectChanges.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxBindingLogTo
        '
        Me.TextBoxBindingLogTo.AcceptsReturn = True
        Me.TextBoxBindingLogTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxBindingLogTo.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxBindingLogTo.Multiline = True
        Me.TextBoxBindingLogTo.Name = "TextBoxBindingLogTo"
        Me.TextBoxBindingLogTo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxBindingLogTo.Size = New System.Drawing.Size(477, 356)
        Me.TextBoxBindingLogTo.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPageObjectChanges)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(491, 388)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBoxBindingLogTo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(483, 362)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "To"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBoxBindingLogFrom)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(483, 362)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "From"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBoxBindingLogFrom
        '
        Me.TextBoxBindingLogFrom.AcceptsReturn = True
        Me.TextBoxBindingLogFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxBindingLogFrom.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxBindingLogFrom.Multiline = True
        Me.TextBoxBindingLogFrom.Name = "TextBoxBindingLogFrom"
        Me.TextBoxBindingLogFrom.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxBindingLogFrom.Size = New System.Drawing.Size(477, 356)
        Me.TextBoxBindingLogFrom.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TreeView1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(483, 362)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Object Data"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(483, 362)
        Me.TreeView1.TabIndex = 0
        '
        'TabPageObjectChanges
        '
        Me.TabPageObjectChanges.Controls.Add(Me.ButtonSetXmlBase)
        Me.TabPageObjectChanges.Controls.Add(Me.ButtonRefreshXMLDiff)
        Me.TabPageObjectChanges.Controls.Add(Me.RichTextBoxXMLDiff)
        Me.TabPageObjectChanges.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObjectChanges.Name = "TabPageObjectChanges"
        Me.TabPageObjectChanges.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageObjectChanges.Size = New System.Drawing.Size(483, 362)
        Me.TabPageObjectChanges.TabIndex = 3
        Me.TabPageObjectChanges.Text = "Object Changes"
        Me.TabPageObjectChanges.UseVisualStyleBackColor = True
        '
        'ButtonRefreshXMLDiff
        '
        Me.ButtonRefreshXMLDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRefreshXMLDiff.Location = New System.Drawing.Point(338, 338)
        Me.ButtonRefreshXMLDiff.Name = "ButtonRefreshXMLDiff"
        Me.ButtonRefreshXMLDiff.Size = New System.Drawing.Size(145, 24)
        Me.ButtonRefreshXMLDiff.TabIndex = 1
        Me.ButtonRefreshXMLDiff.Text = "Compare"
        Me.ButtonRefreshXMLDiff.UseVisualStyleBackColor = True
        '
        'RichTextBoxXMLDiff
        '
        Me.RichTextBoxXMLDiff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxXMLDiff.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBoxXMLDiff.Name = "RichTextBoxXMLDiff"
        Me.RichTextBoxXMLDiff.Size = New System.Drawing.Size(477, 329)
        Me.RichTextBoxXMLDiff.TabIndex = 0
        Me.RichTextBoxXMLDiff.Text = ""
        '
        'ButtonSetXmlBase
        '
        Me.ButtonSetXmlBase.AutoSize = True
        Me.ButtonSetXmlBase.Location = New System.Drawing.Point(8, 336)
        Me.ButtonSetXmlBase.Name = "ButtonSetXmlBase"
        Me.ButtonSetXmlBase.Size = New System.Drawing.Size(110, 23)
        Me.ButtonSetXmlBase.TabIndex = 2
        Me.ButtonSetXmlBase.Text = "Set Base"
        Me.ButtonSetXmlBase.UseVisualStyleBackColor = True
        '
        'QCBindingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 388)
        Me.Controls.Add(Me.TabControl1)
        Me.Location = New System.Drawing.Point(1000, 100)
        Me.Name = "QCBindingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "QCBindingsForm"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPageObjectChanges.ResumeLayout(False)
        Me.TabPageObjectChanges.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBoxBindingLogTo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxBindingLogFrom As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TabPageObjectChanges As System.Windows.Forms.TabPage
    Friend WithEvents ButtonRefreshXMLDiff As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxXMLDiff As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonSetXmlBase As System.Windows.Forms.Button
End Class
