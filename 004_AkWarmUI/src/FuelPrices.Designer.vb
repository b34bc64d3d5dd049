<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FuelPrices
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose( _
                        ByVal disposing As Boolean)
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblOil1 = New System.Windows.Forms.Label
        Me.lblOil2 = New System.Windows.Forms.Label
        Me.lblPropane = New System.Windows.Forms.Label
        Me.lblBirch = New System.Windows.Forms.Label
        Me.lblSpruce = New System.Windows.Forms.Label
        Me.lblCoal = New System.Windows.Forms.Label
        Me.txtCoal = New AkWarmUI.NumericTextBox
        Me.txtSpruce = New AkWarmUI.NumericTextBox
        Me.txtBirch = New AkWarmUI.NumericTextBox
        Me.txtPropane = New AkWarmUI.NumericTextBox
        Me.txtOil2 = New AkWarmUI.NumericTextBox
        Me.NumericTextBox1 = New AkWarmUI.NumericTextBox
        Me.txtOil1 = New AkWarmUI.NumericTextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(91, 199)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(139, 29)
        Me.TableLayoutPanel1.TabIndex = 13
        Me.TableLayoutPanel1.Tag = "keep"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(4, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "keep"
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(74, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "keep"
        Me.btnCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "keep"
        Me.Label1.Text = "Enter Missing Fuel Prices:"
        '
        'lblOil1
        '
        Me.lblOil1.AutoSize = True
        Me.lblOil1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOil1.Location = New System.Drawing.Point(34, 43)
        Me.lblOil1.Name = "lblOil1"
        Me.lblOil1.Size = New System.Drawing.Size(116, 14)
        Me.lblOil1.TabIndex = 1
        Me.lblOil1.Text = "#1 Oil, $ per gallon:"
        Me.lblOil1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOil2
        '
        Me.lblOil2.AutoSize = True
        Me.lblOil2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOil2.Location = New System.Drawing.Point(34, 66)
        Me.lblOil2.Name = "lblOil2"
        Me.lblOil2.Size = New System.Drawing.Size(116, 14)
        Me.lblOil2.TabIndex = 3
        Me.lblOil2.Text = "#2 Oil, $ per gallon:"
        Me.lblOil2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropane
        '
        Me.lblPropane.AutoSize = True
        Me.lblPropane.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropane.Location = New System.Drawing.Point(22, 90)
        Me.lblPropane.Name = "lblPropane"
        Me.lblPropane.Size = New System.Drawing.Size(128, 14)
        Me.lblPropane.TabIndex = 5
        Me.lblPropane.Text = "Propane, $ per gallon:"
        Me.lblPropane.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBirch
        '
        Me.lblBirch.AutoSize = True
        Me.lblBirch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirch.Location = New System.Drawing.Point(48, 113)
        Me.lblBirch.Name = "lblBirch"
        Me.lblBirch.Size = New System.Drawing.Size(102, 14)
        Me.lblBirch.TabIndex = 7
        Me.lblBirch.Text = "Birch, $ per cord:"
        Me.lblBirch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpruce
        '
        Me.lblSpruce.AutoSize = True
        Me.lblSpruce.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpruce.Location = New System.Drawing.Point(36, 137)
        Me.lblSpruce.Name = "lblSpruce"
        Me.lblSpruce.Size = New System.Drawing.Size(114, 14)
        Me.lblSpruce.TabIndex = 9
        Me.lblSpruce.Text = "Spruce, $ per cord:"
        Me.lblSpruce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCoal
        '
        Me.lblCoal.AutoSize = True
        Me.lblCoal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoal.Location = New System.Drawing.Point(57, 161)
        Me.lblCoal.Name = "lblCoal"
        Me.lblCoal.Size = New System.Drawing.Size(93, 14)
        Me.lblCoal.TabIndex = 11
        Me.lblCoal.Text = "Coal, $ per ton:"
        Me.lblCoal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCoal
        '
        Me.txtCoal.AllowDecimal = True
        Me.txtCoal.AllowNegative = True
        Me.txtCoal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoal.FormatString = "$#,##0.00"
        Me.txtCoal.Location = New System.Drawing.Point(155, 158)
        Me.txtCoal.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCoal.Name = "txtCoal"
        Me.txtCoal.Size = New System.Drawing.Size(65, 22)
        Me.txtCoal.TabIndex = 12
        Me.txtCoal.Text = "$0.00"
        Me.txtCoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCoal.Value = 0
        '
        'txtSpruce
        '
        Me.txtSpruce.AllowDecimal = True
        Me.txtSpruce.AllowNegative = True
        Me.txtSpruce.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpruce.FormatString = "$#,##0.00"
        Me.txtSpruce.Location = New System.Drawing.Point(155, 134)
        Me.txtSpruce.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSpruce.Name = "txtSpruce"
        Me.txtSpruce.Size = New System.Drawing.Size(65, 22)
        Me.txtSpruce.TabIndex = 10
        Me.txtSpruce.Text = "$0.00"
        Me.txtSpruce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpruce.Value = 0
        '
        'txtBirch
        '
        Me.txtBirch.AllowDecimal = True
        Me.txtBirch.AllowNegative = True
        Me.txtBirch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirch.FormatString = "$#,##0.00"
        Me.txtBirch.Location = New System.Drawing.Point(155, 110)
        Me.txtBirch.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBirch.Name = "txtBirch"
        Me.txtBirch.Size = New System.Drawing.Size(65, 22)
        Me.txtBirch.TabIndex = 8
        Me.txtBirch.Text = "$0.00"
        Me.txtBirch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBirch.Value = 0
        '
        'txtPropane
        '
        Me.txtPropane.AllowDecimal = True
        Me.txtPropane.AllowNegative = True
        Me.txtPropane.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropane.FormatString = "$#,##0.00"
        Me.txtPropane.Location = New System.Drawing.Point(155, 87)
        Me.txtPropane.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPropane.Name = "txtPropane"
        Me.txtPropane.Size = New System.Drawing.Size(65, 22)
        Me.txtPropane.TabIndex = 6
        Me.txtPropane.Text = "$0.00"
        Me.txtPropane.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPropane.Value = 0
        '
        'txtOil2
        '
        Me.txtOil2.AllowDecimal = True
        Me.txtOil2.AllowNegative = True
        Me.txtOil2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOil2.FormatString = "$#,##0.00"
        Me.txtOil2.Location = New System.Drawing.Point(155, 63)
        Me.txtOil2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOil2.Name = "txtOil2"
        Me.txtOil2.Size = New System.Drawing.Size(65, 22)
        Me.txtOil2.TabIndex = 4
        Me.txtOil2.Text = "$0.00"
        Me.txtOil2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOil2.Value = 0
        '
        'NumericTextBox1
        '
        Me.NumericTextBox1.AllowDecimal = True
        Me.NumericTextBox1.AllowNegative = True
        Me.NumericTextBox1.FormatString = ""
        Me.NumericTextBox1.Location = New System.Drawing.Point(32, -67)
        Me.NumericTextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericTextBox1.Name = "NumericTextBox1"
        Me.NumericTextBox1.Size = New System.Drawing.Size(272, 22)
        Me.NumericTextBox1.TabIndex = 15
        Me.NumericTextBox1.Text = "0"
        Me.NumericTextBox1.Value = 0
        '
        'txtOil1
        '
        Me.txtOil1.AllowDecimal = True
        Me.txtOil1.AllowNegative = True
        Me.txtOil1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOil1.FormatString = "$#,##0.00"
        Me.txtOil1.Location = New System.Drawing.Point(155, 40)
        Me.txtOil1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOil1.Name = "txtOil1"
        Me.txtOil1.Size = New System.Drawing.Size(65, 22)
        Me.txtOil1.TabIndex = 2
        Me.txtOil1.Text = "$0.00"
        Me.txtOil1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOil1.Value = 0
        '
        'FuelPrices
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(240, 239)
        Me.Controls.Add(Me.txtCoal)
        Me.Controls.Add(Me.txtSpruce)
        Me.Controls.Add(Me.txtBirch)
        Me.Controls.Add(Me.txtPropane)
        Me.Controls.Add(Me.txtOil2)
        Me.Controls.Add(Me.NumericTextBox1)
        Me.Controls.Add(Me.lblOil1)
        Me.Controls.Add(Me.lblOil2)
        Me.Controls.Add(Me.lblPropane)
        Me.Controls.Add(Me.lblBirch)
        Me.Controls.Add(Me.lblSpruce)
        Me.Controls.Add(Me.lblCoal)
        Me.Controls.Add(Me.txtOil1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FuelPrices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FuelPrices"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericTextBox1 As AkWarmUI.NumericTextBox
    Friend WithEvents lblOil1 As System.Windows.Forms.Label
    Friend WithEvents lblOil2 As System.Windows.Forms.Label
    Friend WithEvents lblPropane As System.Windows.Forms.Label
    Friend WithEvents lblBirch As System.Windows.Forms.Label
    Friend WithEvents lblSpruce As System.Windows.Forms.Label
    Friend WithEvents lblCoal As System.Windows.Forms.Label
    Friend WithEvents txtOil1 As AkWarmUI.NumericTextBox
    Friend WithEvents txtOil2 As AkWarmUI.NumericTextBox
    Friend WithEvents txtPropane As AkWarmUI.NumericTextBox
    Friend WithEvents txtBirch As AkWarmUI.NumericTextBox
    Friend WithEvents txtSpruce As AkWarmUI.NumericTextBox
    Friend WithEvents txtCoal As AkWarmUI.NumericTextBox
End Class
