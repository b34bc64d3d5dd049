<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImprovementInputsControl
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
        Me.LabelID = New System.Windows.Forms.Label
        Me.ComboBoxImprovement = New System.Windows.Forms.ComboBox
        Me.TabControlImprovement = New System.Windows.Forms.TabControl
        Me.TabPageCosts = New System.Windows.Forms.TabPage
        Me.LabelCostAdj = New System.Windows.Forms.Label
        Me.NumericTextBoxCostAdj = New AkWarmUI.NumericTextBox
        Me.CheckBoxDIY = New System.Windows.Forms.CheckBox
        Me.TabPageNotes = New System.Windows.Forms.TabPage
        Me.LabelLocation = New System.Windows.Forms.Label
        Me.TextBoxLocation = New System.Windows.Forms.TextBox
        Me.LabelNote = New System.Windows.Forms.Label
        Me.TextBoxNote = New System.Windows.Forms.TextBox
        Me.TabPageBoilerplate = New System.Windows.Forms.TabPage
        Me.BoilerplateSelectionControl1 = New AkWarmUI.BoilerplateSelectionControl
        Me.TabControlImprovement.SuspendLayout()
        Me.TabPageCosts.SuspendLayout()
        Me.TabPageNotes.SuspendLayout()
        Me.TabPageBoilerplate.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelID
        '
        Me.LabelID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelID.AutoEllipsis = True
        Me.LabelID.Location = New System.Drawing.Point(0, 0)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(391, 20)
        Me.LabelID.TabIndex = 2
        Me.LabelID.Text = "Improvement to Evaluate:"
        '
        'ComboBoxImprovement
        '
        Me.ComboBoxImprovement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxImprovement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxImprovement.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxImprovement.FormattingEnabled = True
        Me.ComboBoxImprovement.Location = New System.Drawing.Point(0, 22)
        Me.ComboBoxImprovement.Name = "ComboBoxImprovement"
        Me.ComboBoxImprovement.Size = New System.Drawing.Size(391, 22)
        Me.ComboBoxImprovement.TabIndex = 0
        '
        'TabControlImprovement
        '
        Me.TabControlImprovement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlImprovement.Controls.Add(Me.TabPageCosts)
        Me.TabControlImprovement.Controls.Add(Me.TabPageNotes)
        Me.TabControlImprovement.Controls.Add(Me.TabPageBoilerplate)
        Me.TabControlImprovement.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlImprovement.Location = New System.Drawing.Point(0, 48)
        Me.TabControlImprovement.Name = "TabControlImprovement"
        Me.TabControlImprovement.SelectedIndex = 0
        Me.TabControlImprovement.Size = New System.Drawing.Size(391, 92)
        Me.TabControlImprovement.TabIndex = 1
        '
        'TabPageCosts
        '
        Me.TabPageCosts.Controls.Add(Me.LabelCostAdj)
        Me.TabPageCosts.Controls.Add(Me.NumericTextBoxCostAdj)
        Me.TabPageCosts.Controls.Add(Me.CheckBoxDIY)
        Me.TabPageCosts.Location = New System.Drawing.Point(4, 23)
        Me.TabPageCosts.Name = "TabPageCosts"
        Me.TabPageCosts.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCosts.Size = New System.Drawing.Size(383, 65)
        Me.TabPageCosts.TabIndex = 0
        Me.TabPageCosts.Text = "Costs"
        Me.TabPageCosts.UseVisualStyleBackColor = True
        '
        'LabelCostAdj
        '
        Me.LabelCostAdj.AutoSize = True
        Me.LabelCostAdj.Location = New System.Drawing.Point(6, 9)
        Me.LabelCostAdj.Name = "LabelCostAdj"
        Me.LabelCostAdj.Size = New System.Drawing.Size(140, 14)
        Me.LabelCostAdj.TabIndex = 2
        Me.LabelCostAdj.Text = "Cost Adjustment (+/- %):"
        '
        'NumericTextBoxCostAdj
        '
        Me.NumericTextBoxCostAdj.AllowDecimal = True
        Me.NumericTextBoxCostAdj.AllowNegative = True
        Me.NumericTextBoxCostAdj.FormatString = ""
        Me.NumericTextBoxCostAdj.Location = New System.Drawing.Point(160, 6)
        Me.NumericTextBoxCostAdj.Name = "NumericTextBoxCostAdj"
        Me.NumericTextBoxCostAdj.Size = New System.Drawing.Size(60, 22)
        Me.NumericTextBoxCostAdj.TabIndex = 0
        Me.NumericTextBoxCostAdj.Value = 0
        '
        'CheckBoxDIY
        '
        Me.CheckBoxDIY.AutoSize = True
        Me.CheckBoxDIY.Location = New System.Drawing.Point(8, 36)
        Me.CheckBoxDIY.Name = "CheckBoxDIY"
        Me.CheckBoxDIY.Size = New System.Drawing.Size(240, 18)
        Me.CheckBoxDIY.TabIndex = 1
        Me.CheckBoxDIY.Text = "Do-it-yourself (leave out labor costs)"
        Me.CheckBoxDIY.UseVisualStyleBackColor = True
        '
        'TabPageNotes
        '
        Me.TabPageNotes.Controls.Add(Me.LabelLocation)
        Me.TabPageNotes.Controls.Add(Me.TextBoxLocation)
        Me.TabPageNotes.Controls.Add(Me.LabelNote)
        Me.TabPageNotes.Controls.Add(Me.TextBoxNote)
        Me.TabPageNotes.Location = New System.Drawing.Point(4, 23)
        Me.TabPageNotes.Name = "TabPageNotes"
        Me.TabPageNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNotes.Size = New System.Drawing.Size(383, 65)
        Me.TabPageNotes.TabIndex = 1
        Me.TabPageNotes.Text = "Notes"
        Me.TabPageNotes.UseVisualStyleBackColor = True
        '
        'LabelLocation
        '
        Me.LabelLocation.AutoSize = True
        Me.LabelLocation.Location = New System.Drawing.Point(6, 9)
        Me.LabelLocation.Name = "LabelLocation"
        Me.LabelLocation.Size = New System.Drawing.Size(56, 14)
        Me.LabelLocation.TabIndex = 2
        Me.LabelLocation.Text = "Location:"
        '
        'TextBoxLocation
        '
        Me.TextBoxLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLocation.Location = New System.Drawing.Point(70, 6)
        Me.TextBoxLocation.Name = "TextBoxLocation"
        Me.TextBoxLocation.Size = New System.Drawing.Size(307, 22)
        Me.TextBoxLocation.TabIndex = 0
        '
        'LabelNote
        '
        Me.LabelNote.AutoSize = True
        Me.LabelNote.Location = New System.Drawing.Point(6, 35)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.Size = New System.Drawing.Size(35, 14)
        Me.LabelNote.TabIndex = 3
        Me.LabelNote.Text = "Note:"
        '
        'TextBoxNote
        '
        Me.TextBoxNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNote.Location = New System.Drawing.Point(70, 32)
        Me.TextBoxNote.Multiline = True
        Me.TextBoxNote.Name = "TextBoxNote"
        Me.TextBoxNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxNote.Size = New System.Drawing.Size(307, 28)
        Me.TextBoxNote.TabIndex = 1
        '
        'TabPageBoilerplate
        '
        Me.TabPageBoilerplate.Controls.Add(Me.BoilerplateSelectionControl1)
        Me.TabPageBoilerplate.Location = New System.Drawing.Point(4, 23)
        Me.TabPageBoilerplate.Name = "TabPageBoilerplate"
        Me.TabPageBoilerplate.Size = New System.Drawing.Size(383, 65)
        Me.TabPageBoilerplate.TabIndex = 2
        Me.TabPageBoilerplate.Text = "Boilerplate"
        Me.TabPageBoilerplate.UseVisualStyleBackColor = True
        '
        'BoilerplateSelectionControl1
        '
        Me.BoilerplateSelectionControl1.Category = "None"
        Me.BoilerplateSelectionControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BoilerplateSelectionControl1.Location = New System.Drawing.Point(0, 0)
        Me.BoilerplateSelectionControl1.Name = "BoilerplateSelectionControl1"
        Me.BoilerplateSelectionControl1.Size = New System.Drawing.Size(383, 65)
        Me.BoilerplateSelectionControl1.TabIndex = 0
        '
        'ImprovementInputsControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TabControlImprovement)
        Me.Controls.Add(Me.ComboBoxImprovement)
        Me.Controls.Add(Me.LabelID)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(299, 140)
        Me.Name = "ImprovementInputsControl"
        Me.Size = New System.Drawing.Size(391, 140)
        Me.TabControlImprovement.ResumeLayout(False)
        Me.TabPageCosts.ResumeLayout(False)
        Me.TabPageCosts.PerformLayout()
        Me.TabPageNotes.ResumeLayout(False)
        Me.TabPageNotes.PerformLayout()
        Me.TabPageBoilerplate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents ComboBoxImprovement As System.Windows.Forms.ComboBox
    Friend WithEvents TabControlImprovement As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCosts As System.Windows.Forms.TabPage
    Friend WithEvents LabelCostAdj As System.Windows.Forms.Label
    Friend WithEvents NumericTextBoxCostAdj As AkWarmUI.NumericTextBox
    Friend WithEvents CheckBoxDIY As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageNotes As System.Windows.Forms.TabPage
    Friend WithEvents LabelLocation As System.Windows.Forms.Label
    Friend WithEvents TextBoxLocation As System.Windows.Forms.TextBox
    Friend WithEvents LabelNote As System.Windows.Forms.Label
    Friend WithEvents TextBoxNote As System.Windows.Forms.TextBox
    Friend WithEvents TabPageBoilerplate As System.Windows.Forms.TabPage
    Friend WithEvents BoilerplateSelectionControl1 As AkWarmUI.BoilerplateSelectionControl
End Class
