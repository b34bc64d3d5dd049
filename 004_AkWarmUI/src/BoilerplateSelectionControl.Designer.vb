<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BoilerplateSelectionControl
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridViewBoilerplate = New System.Windows.Forms.DataGridView
        Me.ColumnCheckboxSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColumnBoilerplateDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnBoilerplateID = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridViewBoilerplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewBoilerplate
        '
        Me.DataGridViewBoilerplate.AllowUserToAddRows = False
        Me.DataGridViewBoilerplate.AllowUserToDeleteRows = False
        Me.DataGridViewBoilerplate.AllowUserToResizeColumns = False
        Me.DataGridViewBoilerplate.AllowUserToResizeRows = False
        Me.DataGridViewBoilerplate.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridViewBoilerplate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewBoilerplate.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewBoilerplate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewBoilerplate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewBoilerplate.ColumnHeadersVisible = False
        Me.DataGridViewBoilerplate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCheckboxSelected, Me.ColumnBoilerplateDescription, Me.ColumnBoilerplateID})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewBoilerplate.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewBoilerplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewBoilerplate.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewBoilerplate.MultiSelect = False
        Me.DataGridViewBoilerplate.Name = "DataGridViewBoilerplate"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewBoilerplate.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewBoilerplate.RowHeadersVisible = False
        Me.DataGridViewBoilerplate.RowTemplate.Height = 24
        Me.DataGridViewBoilerplate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewBoilerplate.ShowEditingIcon = False
        Me.DataGridViewBoilerplate.ShowRowErrors = False
        Me.DataGridViewBoilerplate.Size = New System.Drawing.Size(240, 193)
        Me.DataGridViewBoilerplate.TabIndex = 0
        '
        'ColumnCheckboxSelected
        '
        Me.ColumnCheckboxSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColumnCheckboxSelected.HeaderText = "Include?"
        Me.ColumnCheckboxSelected.Name = "ColumnCheckboxSelected"
        Me.ColumnCheckboxSelected.Width = 30
        '
        'ColumnBoilerplateDescription
        '
        Me.ColumnBoilerplateDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnBoilerplateDescription.HeaderText = "Description"
        Me.ColumnBoilerplateDescription.Name = "ColumnBoilerplateDescription"
        Me.ColumnBoilerplateDescription.ReadOnly = True
        '
        'ColumnBoilerplateID
        '
        Me.ColumnBoilerplateID.HeaderText = "ID"
        Me.ColumnBoilerplateID.Name = "ColumnBoilerplateID"
        Me.ColumnBoilerplateID.ReadOnly = True
        Me.ColumnBoilerplateID.Visible = False
        '
        'BoilerplateSelectionControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DataGridViewBoilerplate)
        Me.Name = "BoilerplateSelectionControl"
        Me.Size = New System.Drawing.Size(240, 193)
        CType(Me.DataGridViewBoilerplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DataGridViewBoilerplate As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCheckboxSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnBoilerplateDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBoilerplateID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
