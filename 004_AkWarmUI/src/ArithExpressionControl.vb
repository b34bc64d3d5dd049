Imports AkWarmCalc
Public Class ArithExpressionControl

#Region " Class Variables "
    ''' <summary>
    ''' The format is used both for the total and for every numeric subtotal line. Changing
    ''' FormatString does not reformat text already shown; the new format applies from the next
    ''' assignment of ArithExpression.
    ''' </summary>
    Dim mFormatString As String = ""
#End Region

#Region " Public Properties "
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property ArithExpression() As Object
        Get
            ' Each read builds a new ArithExpression. Line feeds are encoded as "~" so that the
            ' lines fit in one string, so "2*3", newline, "4" becomes "2*3~4". An empty box leaves
            ' Expression at the new object's own value.
            Dim oRes As New ArithExpression
            If Me.RichTextBoxExpression.Text.Length > 0 Then
                oRes.Expression = Replace(Me.RichTextBoxExpression.Text, vbLf, "~")
            End If
            Return oRes
        End Get
        Set(ByVal value As Object)
            ' Holding the value as Object lets Expression, Subtotals and Value be resolved late
            ' bound.
            Dim oA As Object = value
            If TypeOf value Is ArithExpression Then
                ' Assigning Text raises TextChanged, which writes back through the data binding.
                ' Skipping an identical assignment avoids that extra write-back while the user is
                ' typing.
                If Not Me.RichTextBoxExpression.Text = Replace(oA.Expression, "~", vbLf) Then
                    Me.RichTextBoxExpression.Text = Replace(oA.Expression, "~", vbLf)
                End If
                Me.RichTextBoxSubTotals.Text = Replace(oA.Subtotals, "~", vbLf)

                ' If any subtotal line contains "Error", the total is left blank instead of
                ' showing a formatted value.
                If InStr(oA.Subtotals, "Error") > 0 Then
                    Me.TextBoxTotal.Text = ""
                Else
                    Me.TextBoxTotal.Text = Format(oA.Value, mFormatString)
                End If
            Else
                ' Any other bound type shows error text in all three boxes. The "Error" in the
                ' subtotals also makes HasError return True.
                Me.RichTextBoxExpression.Text = "[Invalid Binding]"
                Me.RichTextBoxSubTotals.Text = "Error"
                Me.TextBoxTotal.Text = "Error"
            End If
            ' Setting Modified raises ModifiedChanged when the flag actually changes. That handler
            ' reformats the numbers and applies the red error colouring.
            Me.RichTextBoxSubTotals.Modified = True
            oA = Nothing
            ' The subtotals are re-aligned with the expression, because new text can change its
            ' scroll position.
            Me.SynchronizeTextBoxesScroll()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me.LabelTitle.Text
        End Get
        Set(ByVal value As String)
            Me.LabelTitle.Text = value
        End Set
    End Property

    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal value As String)
            mFormatString = value
        End Set
    End Property

    Public Property ShowButton() As Boolean
        Get
            Return Me.ButtonCalculationWizard.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.ButtonCalculationWizard.Visible = value
        End Set
    End Property

    Public Property ButtonText() As String
        Get
            Return Me.ButtonCalculationWizard.Text
        End Get
        Set(ByVal value As String)
            Me.ButtonCalculationWizard.Text = value
        End Set
    End Property

    Public ReadOnly Property HasError() As Boolean
        Get
            ' The search matches "Error" anywhere in the subtotals and ignores case, because
            ' MatchCase is not given.
            Return Me.RichTextBoxSubTotals.Find("Error", RichTextBoxFinds.NoHighlight) >= 0
        End Get
    End Property

#End Region

#Region " Public Events "
    ''' <summary>
    ''' This event is raised only by a click on the wizard button; the host decides what the button
    ''' does.
    ''' </summary>
    Public Event ButtonClicked()
#End Region

#Region " Private Events "
    Private Sub RichTextBoxExpression_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxExpression.TextChanged
        ' Every text change is pushed at once to the first binding only. Other bindings are not
        ' written here.
        If Me.DataBindings.Count > 0 Then
            Me.DataBindings(0).WriteValue()
            ' Mono's binding doesn't read a written value back as .NET's formatting binding does,
            ' so the subtotals and total are read back here.
            Me.DataBindings(0).ReadValue()
        End If
    End Sub

    Private Sub RichTextBoxExpression_VScroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxExpression.VScroll
        ' When the user scrolls the expression, the subtotals follow so each subtotal stays beside
        ' its line.
        Me.SynchronizeTextBoxesScroll()
    End Sub

    Private Sub RichTextBoxSubTotals_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxSubTotals.Enter
        ' The subtotals box is read-only and outside the tab order, so any attempt to enter it
        ' sends focus back to the expression.
        Me.RichTextBoxExpression.Focus()    ' Focus on expression text box whenever gets on to subtotals
    End Sub

    Private Sub SynchronizeTextBoxesScroll()
        ' The expression's first visible line is made the first visible subtotal line: the caret goes
        ' to the end and then back to that line, which scrolls it to the top. Both boxes use the same
        ' font, so their lines stay level.
        Dim iLine As Integer = Me.RichTextBoxExpression.GetLineFromCharIndex(Me.RichTextBoxExpression.GetCharIndexFromPosition(New Point(1, 1)))
        With Me.RichTextBoxSubTotals
            .Select(.TextLength, 0) : .ScrollToCaret()
            If .GetFirstCharIndexFromLine(iLine) >= 0 Then .Select(.GetFirstCharIndexFromLine(iLine), 0) : .ScrollToCaret()
        End With
    End Sub

    Private Sub RichTextBoxSubTotals_ModifiedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxSubTotals.ModifiedChanged
        Dim i As Integer
        With Me.RichTextBoxSubTotals
            ' Empty subtotals need no formatting or colouring.
            If .Text.Length = 0 Then Exit Sub
            Dim sString As String
            sString = ""
            ' format all numbers
            For i = 0 To .Lines.Count - 1
                If sString <> "" Then sString = sString & vbLf
                ' Numeric lines are reformatted and all other lines, such as error text, are kept
                ' as they are. For example, "1234.5" with the format "#,##0.0" becomes "1,234.5".
                If IsNumeric(.Lines(i)) Then
                    sString = sString & Format(CDbl(.Lines(i)), mFormatString)
                Else
                    sString = sString & .Lines(i)
                End If
            Next
            ' Replacing the text drops the earlier colours and alignment, so the steps below apply
            ' them again.
            .Text = sString

            ' Right align it
            .SelectAll()
            ' Black is applied to everything first, clearing red left over from earlier errors.
            .SelectionAlignment = HorizontalAlignment.Right
            .SelectionColor = Color.Black
            .Select(0, 0)
            ' Colouring the expression needs selections, so the caret is saved and restored after
            ' each one.
            Dim iSelStart As Integer = Me.RichTextBoxExpression.SelectionStart
            Me.RichTextBoxExpression.SelectAll()
            Me.RichTextBoxExpression.SelectionColor = Color.Black
            Me.RichTextBoxExpression.Select(iSelStart, 0)

            ' color red items with error 
            Dim j As Integer = 0
            j = .Find("Error", j, RichTextBoxFinds.None)
            Do While j >= 0
                .SelectionColor = Color.Red
                .Select(0, 0)
                ' The subtotal's line index is used as the expression line to colour red, pairing
                ' the two boxes line by line.
                i = .GetLineFromCharIndex(j)
                Me.RichTextBoxExpression.Select(Me.RichTextBoxExpression.GetFirstCharIndexFromLine(i), Me.RichTextBoxExpression.Lines(i).Length)
                Me.RichTextBoxExpression.SelectionColor = Color.Red
                Me.RichTextBoxExpression.Select(iSelStart, 0)
                ' The search resumes one character past the last match, so each "Error" is
                ' coloured once. The loop ends when Find returns -1.
                j = .Find("Error", j + 1, RichTextBoxFinds.None)
                If j = 0 Then Exit Do
            Loop
        End With
    End Sub

    Private Sub TextBoxTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTotal.Enter
        Me.RichTextBoxExpression.Focus()    ' Focus on expression text box whenever gets on to total
    End Sub

    Private Sub ButtonCalculationWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCalculationWizard.Click
        RaiseEvent ButtonClicked()
    End Sub

#End Region

#Region " Context Menu Events "

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        ' Cut, copy, paste, undo and select all act only on the expression box, the only control
        ' that owns this menu.
        RichTextBoxExpression.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        RichTextBoxExpression.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        RichTextBoxExpression.Paste()
    End Sub

    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoToolStripMenuItem.Click
        RichTextBoxExpression.Undo()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        RichTextBoxExpression.SelectAll()
    End Sub

#End Region

End Class
