<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AreaCalculator2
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.DataGridViewSegments = New System.Windows.Forms.DataGridView()
        Me.PanelShape = New System.Windows.Forms.Panel()
        Me.CheckBoxShowDimensions = New System.Windows.Forms.CheckBox()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.LabelCenterArea = New System.Windows.Forms.Label()
        Me.LabelTotalArea = New System.Windows.Forms.Label()
        Me.TextBoxTotalArea = New System.Windows.Forms.TextBox()
        Me.TextBoxCenterArea = New System.Windows.Forms.TextBox()
        Me.LabelPerimeterArea = New System.Windows.Forms.Label()
        Me.TextBoxPerimeterArea = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ButtonProw = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonEll = New System.Windows.Forms.Button()
        Me.ButtonRectangle = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridViewSegments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(558, 322)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(170, 31)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(78, 25)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(88, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(78, 25)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'DataGridViewSegments
        '
        Me.DataGridViewSegments.AllowUserToAddRows = False
        Me.DataGridViewSegments.AllowUserToResizeRows = False
        Me.DataGridViewSegments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSegments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewSegments.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewSegments.MinimumSize = New System.Drawing.Size(0, 108)
        Me.DataGridViewSegments.Name = "DataGridViewSegments"
        Me.DataGridViewSegments.RowHeadersVisible = False
        Me.DataGridViewSegments.RowHeadersWidth = 24
        Me.DataGridViewSegments.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewSegments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewSegments.ShowEditingIcon = False
        Me.DataGridViewSegments.Size = New System.Drawing.Size(742, 184)
        Me.DataGridViewSegments.TabIndex = 1
        '
        'PanelShape
        '
        Me.PanelShape.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelShape.Location = New System.Drawing.Point(0, 0)
        Me.PanelShape.Name = "PanelShape"
        Me.PanelShape.Size = New System.Drawing.Size(551, 366)
        Me.PanelShape.TabIndex = 2
        '
        'CheckBoxShowDimensions
        '
        Me.CheckBoxShowDimensions.AutoSize = True
        Me.CheckBoxShowDimensions.Checked = True
        Me.CheckBoxShowDimensions.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxShowDimensions.Location = New System.Drawing.Point(92, 4)
        Me.CheckBoxShowDimensions.Name = "CheckBoxShowDimensions"
        Me.CheckBoxShowDimensions.Size = New System.Drawing.Size(86, 18)
        Me.CheckBoxShowDimensions.TabIndex = 0
        Me.CheckBoxShowDimensions.Text = "Dimensions"
        Me.CheckBoxShowDimensions.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(3, 0)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(74, 23)
        Me.ButtonHelp.TabIndex = 22
        Me.ButtonHelp.Text = "Help..."
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'LabelCenterArea
        '
        Me.LabelCenterArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCenterArea.AutoSize = True
        Me.LabelCenterArea.Location = New System.Drawing.Point(589, 134)
        Me.LabelCenterArea.Name = "LabelCenterArea"
        Me.LabelCenterArea.Size = New System.Drawing.Size(77, 14)
        Me.LabelCenterArea.TabIndex = 18
        Me.LabelCenterArea.Text = "Center Area:"
        '
        'LabelTotalArea
        '
        Me.LabelTotalArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTotalArea.AutoSize = True
        Me.LabelTotalArea.Location = New System.Drawing.Point(589, 218)
        Me.LabelTotalArea.Name = "LabelTotalArea"
        Me.LabelTotalArea.Size = New System.Drawing.Size(68, 14)
        Me.LabelTotalArea.TabIndex = 16
        Me.LabelTotalArea.Text = "Total Area:"
        '
        'TextBoxTotalArea
        '
        Me.TextBoxTotalArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTotalArea.Location = New System.Drawing.Point(593, 235)
        Me.TextBoxTotalArea.Name = "TextBoxTotalArea"
        Me.TextBoxTotalArea.ReadOnly = True
        Me.TextBoxTotalArea.Size = New System.Drawing.Size(101, 22)
        Me.TextBoxTotalArea.TabIndex = 13
        Me.TextBoxTotalArea.TabStop = False
        '
        'TextBoxCenterArea
        '
        Me.TextBoxCenterArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxCenterArea.Location = New System.Drawing.Point(593, 151)
        Me.TextBoxCenterArea.Name = "TextBoxCenterArea"
        Me.TextBoxCenterArea.ReadOnly = True
        Me.TextBoxCenterArea.Size = New System.Drawing.Size(101, 22)
        Me.TextBoxCenterArea.TabIndex = 15
        Me.TextBoxCenterArea.TabStop = False
        '
        'LabelPerimeterArea
        '
        Me.LabelPerimeterArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPerimeterArea.AutoSize = True
        Me.LabelPerimeterArea.Location = New System.Drawing.Point(589, 176)
        Me.LabelPerimeterArea.Name = "LabelPerimeterArea"
        Me.LabelPerimeterArea.Size = New System.Drawing.Size(107, 14)
        Me.LabelPerimeterArea.TabIndex = 17
        Me.LabelPerimeterArea.Text = "4' Perimeter Area:"
        '
        'TextBoxPerimeterArea
        '
        Me.TextBoxPerimeterArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPerimeterArea.Location = New System.Drawing.Point(593, 193)
        Me.TextBoxPerimeterArea.Name = "TextBoxPerimeterArea"
        Me.TextBoxPerimeterArea.ReadOnly = True
        Me.TextBoxPerimeterArea.Size = New System.Drawing.Size(101, 22)
        Me.TextBoxPerimeterArea.TabIndex = 14
        Me.TextBoxPerimeterArea.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridViewSegments)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonProw)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonHelp)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CheckBoxShowDimensions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonClear)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonEll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonRectangle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelCenterArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBoxCenterArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelPerimeterArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBoxPerimeterArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelTotalArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBoxTotalArea)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelShape)
        Me.SplitContainer1.Size = New System.Drawing.Size(742, 554)
        Me.SplitContainer1.SplitterDistance = 184
        Me.SplitContainer1.TabIndex = 19
        '
        'ButtonProw
        '
        Me.ButtonProw.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonProw.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonProw.Location = New System.Drawing.Point(557, 63)
        Me.ButtonProw.Name = "ButtonProw"
        Me.ButtonProw.Size = New System.Drawing.Size(182, 24)
        Me.ButtonProw.TabIndex = 23
        Me.ButtonProw.Text = "Prow"
        Me.ButtonProw.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonClear.Location = New System.Drawing.Point(557, 93)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(182, 24)
        Me.ButtonClear.TabIndex = 21
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonEll
        '
        Me.ButtonEll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonEll.Location = New System.Drawing.Point(557, 33)
        Me.ButtonEll.Name = "ButtonEll"
        Me.ButtonEll.Size = New System.Drawing.Size(182, 24)
        Me.ButtonEll.TabIndex = 20
        Me.ButtonEll.Text = "Ell"
        Me.ButtonEll.UseVisualStyleBackColor = True
        '
        'ButtonRectangle
        '
        Me.ButtonRectangle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRectangle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonRectangle.Location = New System.Drawing.Point(557, 3)
        Me.ButtonRectangle.Name = "ButtonRectangle"
        Me.ButtonRectangle.Size = New System.Drawing.Size(182, 24)
        Me.ButtonRectangle.TabIndex = 19
        Me.ButtonRectangle.Text = "Rectangle"
        Me.ButtonRectangle.UseVisualStyleBackColor = True
        '
        'AreaCalculator2
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(742, 554)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(639, 590)
        Me.Name = "AreaCalculator2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Describe the shape..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridViewSegments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridViewSegments As System.Windows.Forms.DataGridView
    Friend WithEvents PanelShape As System.Windows.Forms.Panel
    Friend WithEvents LabelCenterArea As System.Windows.Forms.Label
    Friend WithEvents LabelTotalArea As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalArea As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCenterArea As System.Windows.Forms.TextBox
    Friend WithEvents LabelPerimeterArea As System.Windows.Forms.Label
    Friend WithEvents TextBoxPerimeterArea As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ButtonRectangle As System.Windows.Forms.Button
    Friend WithEvents ButtonEll As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonProw As System.Windows.Forms.Button
    Friend WithEvents CheckBoxShowDimensions As System.Windows.Forms.CheckBox

End Class
