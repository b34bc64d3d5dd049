<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellComponentControl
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
        Me.components = New System.ComponentModel.Container()
        Dim LabelName As System.Windows.Forms.Label
        Dim LabelLocation As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShellComponentControl))
        Me.LabelComponentType = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.ComboBoxLocation = New System.Windows.Forms.ComboBox()
        Me.BindingToShellComponent = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTipShellComponent = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProviderShellComponent = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ArithExpressionControlSize = New AkWarmUI.ArithExpressionControl()
        Me.HelpProviderShellComponent = New System.Windows.Forms.HelpProvider()
        LabelName = New System.Windows.Forms.Label()
        LabelLocation = New System.Windows.Forms.Label()
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderShellComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelName
        '
        LabelName.AutoSize = True
        LabelName.Location = New System.Drawing.Point(3, 27)
        LabelName.Name = "LabelName"
        LabelName.Size = New System.Drawing.Size(38, 14)
        LabelName.TabIndex = 1
        LabelName.Text = "Name"
        '
        'LabelLocation
        '
        LabelLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelLocation.AutoSize = True
        LabelLocation.Location = New System.Drawing.Point(282, 27)
        LabelLocation.Name = "LabelLocation"
        LabelLocation.Size = New System.Drawing.Size(79, 14)
        LabelLocation.TabIndex = 3
        LabelLocation.Text = "Temperature"
        LabelLocation.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelComponentType
        '
        Me.LabelComponentType.AutoSize = True
        Me.LabelComponentType.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComponentType.Location = New System.Drawing.Point(-3, 0)
        Me.LabelComponentType.Name = "LabelComponentType"
        Me.LabelComponentType.Size = New System.Drawing.Size(128, 17)
        Me.LabelComponentType.TabIndex = 0
        Me.LabelComponentType.Text = "Component Type"
        '
        'TextBoxName
        '
        Me.TextBoxName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxName.Location = New System.Drawing.Point(51, 24)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(227, 22)
        Me.TextBoxName.TabIndex = 2
        '
        'ComboBoxLocation
        '
        Me.ComboBoxLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLocation.FormattingEnabled = True
        Me.ComboBoxLocation.Location = New System.Drawing.Point(373, 24)
        Me.ComboBoxLocation.Name = "ComboBoxLocation"
        Me.ComboBoxLocation.Size = New System.Drawing.Size(124, 22)
        Me.ComboBoxLocation.TabIndex = 4
        '
        'BindingToShellComponent
        '
        Me.BindingToShellComponent.AllowNew = False
        '
        'ErrorProviderShellComponent
        '
        Me.ErrorProviderShellComponent.ContainerControl = Me
        '
        'ArithExpressionControlSize
        '
        Me.ArithExpressionControlSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArithExpressionControlSize.ArithExpression = CType(resources.GetObject("ArithExpressionControlSize.ArithExpression"), Object)
        Me.ArithExpressionControlSize.ButtonText = "Calculation  Wizard..."
        Me.ArithExpressionControlSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArithExpressionControlSize.FormatString = ""
        Me.ArithExpressionControlSize.Location = New System.Drawing.Point(3, 56)
        Me.ArithExpressionControlSize.MinimumSize = New System.Drawing.Size(157, 75)
        Me.ArithExpressionControlSize.Name = "ArithExpressionControlSize"
        Me.ArithExpressionControlSize.ShowButton = False
        Me.ArithExpressionControlSize.Size = New System.Drawing.Size(476, 101)
        Me.ArithExpressionControlSize.TabIndex = 5
        Me.ArithExpressionControlSize.Title = "Gross Area Calculations, square feet:"
        '
        'HelpProviderShellComponent
        '
        Me.HelpProviderShellComponent.HelpNamespace = "AkWarm.chm"
        '
        'ShellComponentControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.Controls.Add(Me.ArithExpressionControlSize)
        Me.Controls.Add(Me.ComboBoxLocation)
        Me.Controls.Add(LabelLocation)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(LabelName)
        Me.Controls.Add(Me.LabelComponentType)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ShellComponentControl"
        Me.Size = New System.Drawing.Size(500, 160)
        CType(Me.BindingToShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderShellComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LabelComponentType As System.Windows.Forms.Label
    Private WithEvents TextBoxName As System.Windows.Forms.TextBox
    Private WithEvents ComboBoxLocation As System.Windows.Forms.ComboBox
    Protected WithEvents ArithExpressionControlSize As AkWarmUI.ArithExpressionControl
    Protected WithEvents ToolTipShellComponent As System.Windows.Forms.ToolTip
    Protected WithEvents BindingToShellComponent As System.Windows.Forms.BindingSource
    Friend WithEvents ErrorProviderShellComponent As System.Windows.Forms.ErrorProvider
    Friend WithEvents HelpProviderShellComponent As System.Windows.Forms.HelpProvider
End Class
