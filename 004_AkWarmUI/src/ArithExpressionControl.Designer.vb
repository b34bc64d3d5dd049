<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArithExpressionControl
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
        Me.components = New System.ComponentModel.Container
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.TextBoxTotal = New System.Windows.Forms.TextBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RichTextBoxExpression = New System.Windows.Forms.RichTextBox
        Me.RichTextBoxSubTotals = New System.Windows.Forms.RichTextBox
        Me.ButtonCalculationWizard = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Dim LineShapeTotal As Microsoft.VisualBasic.PowerPacks.LineShape = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LineShapeTotal
        '
        LineShapeTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LineShapeTotal.Enabled = False
        LineShapeTotal.Name = "LineShapeTotal"
        LineShapeTotal.X1 = 200
        LineShapeTotal.X2 = 272
        LineShapeTotal.Y1 = 82
        LineShapeTotal.Y2 = 82
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.Location = New System.Drawing.Point(-3, 0)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(78, 14)
        Me.LabelTitle.TabIndex = 0
        Me.LabelTitle.Text = "Calculation:"
        '
        'TextBoxTotal
        '
        Me.TextBoxTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTotal.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotal.Location = New System.Drawing.Point(200, 85)
        Me.TextBoxTotal.Name = "TextBoxTotal"
        Me.TextBoxTotal.ReadOnly = True
        Me.TextBoxTotal.Size = New System.Drawing.Size(73, 22)
        Me.TextBoxTotal.TabIndex = 3
        Me.TextBoxTotal.TabStop = False
        Me.TextBoxTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {LineShapeTotal})
        Me.ShapeContainer1.Size = New System.Drawing.Size(273, 111)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'RichTextBoxExpression
        '
        Me.RichTextBoxExpression.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxExpression.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBoxExpression.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxExpression.Location = New System.Drawing.Point(0, 21)
        Me.RichTextBoxExpression.Name = "RichTextBoxExpression"
        Me.RichTextBoxExpression.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBoxExpression.Size = New System.Drawing.Size(198, 56)
        Me.RichTextBoxExpression.TabIndex = 5
        Me.RichTextBoxExpression.Text = ""
        Me.RichTextBoxExpression.WordWrap = False
        '
        'RichTextBoxSubTotals
        '
        Me.RichTextBoxSubTotals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxSubTotals.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxSubTotals.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxSubTotals.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBoxSubTotals.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxSubTotals.Location = New System.Drawing.Point(204, 21)
        Me.RichTextBoxSubTotals.Name = "RichTextBoxSubTotals"
        Me.RichTextBoxSubTotals.ReadOnly = True
        Me.RichTextBoxSubTotals.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBoxSubTotals.Size = New System.Drawing.Size(67, 56)
        Me.RichTextBoxSubTotals.TabIndex = 6
        Me.RichTextBoxSubTotals.TabStop = False
        Me.RichTextBoxSubTotals.Text = ""
        Me.RichTextBoxSubTotals.WordWrap = False
        '
        'ButtonCalculationWizard
        '
        Me.ButtonCalculationWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonCalculationWizard.AutoSize = True
        Me.ButtonCalculationWizard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonCalculationWizard.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalculationWizard.Location = New System.Drawing.Point(1, 87)
        Me.ButtonCalculationWizard.Name = "ButtonCalculationWizard"
        Me.ButtonCalculationWizard.Size = New System.Drawing.Size(130, 24)
        Me.ButtonCalculationWizard.TabIndex = 7
        Me.ButtonCalculationWizard.TabStop = False
        Me.ButtonCalculationWizard.Text = "Calculation  Wizard..."
        Me.ButtonCalculationWizard.UseVisualStyleBackColor = True
        Me.ButtonCalculationWizard.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.ToolStripSeparator2, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(98, 126)
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(94, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(94, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ArithExpressionControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ButtonCalculationWizard)
        Me.Controls.Add(Me.RichTextBoxSubTotals)
        Me.Controls.Add(Me.RichTextBoxExpression)
        Me.Controls.Add(Me.TextBoxTotal)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(157, 70)
        Me.Name = "ArithExpressionControl"
        Me.Size = New System.Drawing.Size(273, 111)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LabelTitle As System.Windows.Forms.Label
    Private WithEvents TextBoxTotal As System.Windows.Forms.TextBox
    Private WithEvents RichTextBoxSubTotals As System.Windows.Forms.RichTextBox
    Private WithEvents RichTextBoxExpression As System.Windows.Forms.RichTextBox
    Private WithEvents ButtonCalculationWizard As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents UndoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
End Class
