<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculationResultsImprovementsControl2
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
        Dim DataGridViewCellStyleHeader As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleMoney As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleSavings As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleRatio As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStylePoints As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.DataGridViewImprovements = New System.Windows.Forms.DataGridView
        Me.ColumnRank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnLocation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnInstalledCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnAnnualSavings = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnSIR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnRatingPoints = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridViewImprovements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelTitle
        '
        Me.LabelTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTitle.Location = New System.Drawing.Point(3, 3)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(574, 36)
        Me.LabelTitle.TabIndex = 1
        Me.LabelTitle.Text = "Improvements in order of their savings-to-investment ratio (SIR).  Points After are" & _
            " the rating points of the home with that improvement and all above it.  Click a Location to edit it."
        '
        'DataGridViewImprovements
        '
        Me.DataGridViewImprovements.AllowUserToAddRows = False
        Me.DataGridViewImprovements.AllowUserToDeleteRows = False
        Me.DataGridViewImprovements.AllowUserToResizeRows = False
        Me.DataGridViewImprovements.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewImprovements.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyleHeader.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImprovements.ColumnHeadersDefaultCellStyle = DataGridViewCellStyleHeader
        Me.DataGridViewImprovements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewImprovements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnRank, Me.ColumnDescription, Me.ColumnLocation, Me.ColumnInstalledCost, Me.ColumnAnnualSavings, Me.ColumnSIR, Me.ColumnRatingPoints})
        Me.DataGridViewImprovements.Location = New System.Drawing.Point(3, 42)
        Me.DataGridViewImprovements.MultiSelect = False
        Me.DataGridViewImprovements.Name = "DataGridViewImprovements"
        Me.DataGridViewImprovements.RowHeadersVisible = False
        Me.DataGridViewImprovements.Size = New System.Drawing.Size(574, 285)
        Me.DataGridViewImprovements.TabIndex = 0
        '
        'ColumnRank
        '
        Me.ColumnRank.HeaderText = "Rank"
        Me.ColumnRank.Name = "ColumnRank"
        Me.ColumnRank.ReadOnly = True
        Me.ColumnRank.Width = 45
        '
        'ColumnDescription
        '
        Me.ColumnDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnDescription.FillWeight = 60.0!
        Me.ColumnDescription.HeaderText = "Improvement"
        Me.ColumnDescription.Name = "ColumnDescription"
        Me.ColumnDescription.ReadOnly = True
        '
        'ColumnLocation
        '
        Me.ColumnLocation.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnLocation.FillWeight = 40.0!
        Me.ColumnLocation.HeaderText = "Location"
        Me.ColumnLocation.Name = "ColumnLocation"
        '
        'ColumnInstalledCost
        '
        DataGridViewCellStyleMoney.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyleMoney.Format = "$#,##0"
        Me.ColumnInstalledCost.DefaultCellStyle = DataGridViewCellStyleMoney
        Me.ColumnInstalledCost.HeaderText = "Installed Cost"
        Me.ColumnInstalledCost.Name = "ColumnInstalledCost"
        Me.ColumnInstalledCost.ReadOnly = True
        Me.ColumnInstalledCost.Width = 90
        '
        'ColumnAnnualSavings
        '
        DataGridViewCellStyleSavings.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyleSavings.Format = "$#,##0"
        Me.ColumnAnnualSavings.DefaultCellStyle = DataGridViewCellStyleSavings
        Me.ColumnAnnualSavings.HeaderText = "Annual Savings"
        Me.ColumnAnnualSavings.Name = "ColumnAnnualSavings"
        Me.ColumnAnnualSavings.ReadOnly = True
        Me.ColumnAnnualSavings.Width = 100
        '
        'ColumnSIR
        '
        DataGridViewCellStyleRatio.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyleRatio.Format = "0.00"
        Me.ColumnSIR.DefaultCellStyle = DataGridViewCellStyleRatio
        Me.ColumnSIR.HeaderText = "SIR"
        Me.ColumnSIR.ToolTipText = "Savings-to-investment ratio"
        Me.ColumnSIR.Name = "ColumnSIR"
        Me.ColumnSIR.ReadOnly = True
        Me.ColumnSIR.Width = 60
        '
        'ColumnRatingPoints
        '
        DataGridViewCellStylePoints.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStylePoints.Format = "0.0"
        Me.ColumnRatingPoints.DefaultCellStyle = DataGridViewCellStylePoints
        Me.ColumnRatingPoints.HeaderText = "Points After"
        Me.ColumnRatingPoints.ToolTipText = "Rating points of the home with this improvement and all above it"
        Me.ColumnRatingPoints.Name = "ColumnRatingPoints"
        Me.ColumnRatingPoints.ReadOnly = True
        Me.ColumnRatingPoints.Width = 90
        '
        'CalculationResultsImprovementsControl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DataGridViewImprovements)
        Me.Controls.Add(Me.LabelTitle)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(580, 330)
        Me.Name = "CalculationResultsImprovementsControl2"
        Me.Size = New System.Drawing.Size(580, 330)
        CType(Me.DataGridViewImprovements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImprovements As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnRank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnInstalledCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAnnualSavings As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSIR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRatingPoints As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
