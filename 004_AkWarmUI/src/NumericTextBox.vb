Imports System.ComponentModel
''' <summary>
''' A TextBox that stores its number in mValue, separate from the displayed text. While focused it
''' shows the raw value; on leaving it shows the value formatted with FormatString. KeyPress lets
''' through only control characters, digits and, when allowed, '.' and '-'. ModifiedChanged then
''' keeps text that is numeric or a partial entry, and otherwise puts back the last value.
''' </summary>
Public Class NumericTextBox
    Inherits System.Windows.Forms.TextBox

    Public Property Value() As Object
        Get
            If IsNumeric(mValue) Then Return CDbl(mValue)
            ' Val returns a Double, so the partial entries "", "." and "-" read as 0.
            Return Val(mValue)
        End Get
        Set(ByVal Value As Object)
            mValue = Value
            ' While the user is editing, the raw value is shown so formatting doesn't rewrite the
            ' text under the caret.
            If Me.Focused Then
                Me.Text = mValue.ToString
            Else
                DisplayFormattedValue()
            End If
        End Set
    End Property
    Public Property FormatString() As String
        'set it to something besides "" to format the number.
        Get
            Return mFormatString
        End Get
        Set(ByVal Value As String)
            mFormatString = Value
        End Set
    End Property
    Public Property AllowDecimal() As Boolean
        Get
            Return mAllowDecimal
        End Get
        Set(ByVal Value As Boolean)
            mAllowDecimal = Value
        End Set
    End Property
    Public Property AllowNegative() As Boolean
        Get
            Return mAllowNegative
        End Get
        Set(ByVal Value As Boolean)
            mAllowNegative = Value
        End Set
    End Property

    ''' <summary>
    ''' The position of '.' or '-' isn't checked here; ModifiedChanged rejects text like "1.2.3"
    ''' because it isn't numeric.
    ''' </summary>
    Private Sub Handle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf mAllowDecimal And e.KeyChar = "." Then
            e.Handled = False
        ElseIf mAllowNegative And e.KeyChar = "-" Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub

    Private Sub Handle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Me.Text = mValue.ToString
        ' SelectAll runs once the click that gave focus is handled, so that click can't clear the
        ' selection (DoEvents here, inside the focus change, made Mono drop the click).
        BeginInvoke(New MethodInvoker(AddressOf Me.SelectAll))
    End Sub

    Private Sub Handle_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        DisplayFormattedValue()
        Me.SelectionLength = 0
    End Sub

    Private Sub DisplayFormattedValue()
        'Displays the Value, formatted according to FormatString.
        If IsDBNull(mValue) Then Me.Text = "" : Exit Sub
        ' For example, a FormatString of "0.00" and a value of 3 show "3.00". Non-numeric text
        ' other than "" shows "Error".
        If IsNumeric(mValue) Then
            If mFormatString <> "" Then
                Me.Text = CDbl(mValue).ToString(mFormatString)
            Else
                Me.Text = CDbl(mValue).ToString
            End If
        Else
            If mValue = "" Then
                Me.Text = ""
            Else
                Me.Text = "Error"
            End If
        End If
    End Sub

    Private Sub Handle_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ModifiedChanged
        '28-Dec-2004: Occurs when TextBox is Set As Modified True/False
        If Me.Modified Then
            ' "", "." and "-" are accepted so the user can begin typing a number.
            If IsNumeric(Me.Text) Or Me.Text = "" Or Me.Text = "." Or Me.Text = "-" Then
                mValue = Me.Text
            Else
                Me.Text = mValue
            End If
            ' Clearing Modified lets the next edit raise ModifiedChanged again.
            Me.Modified = False
        End If
    End Sub

#Region " Component Designer generated code "

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'NumericTextBox
        '
        Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ResumeLayout(False)

    End Sub

#End Region

    'Object Level Variables
#Region "Class Level Variables"
    <Bindable(True)> _
    Private mValue As Object = 0
    Private mFormatString As String = ""
    Private mAllowDecimal As Boolean = True
    Private mAllowNegative As Boolean = True
#End Region

#Region "Constructor"

    Public Sub New()
        Me.TextAlign = HorizontalAlignment.Right

    End Sub

#End Region

End Class
