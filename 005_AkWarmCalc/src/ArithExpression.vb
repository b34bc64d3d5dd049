Option Explicit On

Imports System.Text.RegularExpressions

''' <summary>
''' Parses a text string containing arithmetic expressions and returns the numeric results,
''' both total and individual sub-total values separated by tildes.
''' </summary>
<Serializable()> _
Public Class ArithExpression : Inherits SmartObject

#Region "Constructors"

    Public Sub New()
        Expression = ""
    End Sub

    Public Sub New(ByVal expression As String)
        Me.Expression = expression
    End Sub

#End Region

#Region "Variable declarations"

    ''' <summary>
    ''' Used only as an arithmetic evaluator: DataTable.Compute evaluates each term as a DataColumn
    ''' expression.
    ''' </summary>
    Dim mDataTbl As New DataTable
    Private mExpression As String
    Private mSubtotals As String
    Private mValue As Double

#End Region

#Region "Properties"

    ''' <summary>
    ''' The expression to be evaluated.
    ''' </summary>
    Public Property Expression() As String
        Get
            Return mExpression
        End Get
        Set(ByVal value As String)
            ' Assigning the text evaluates it at once; Value and Subtotals are reset and rebuilt
            ' here, while the unmodified text is kept for the getter.
            mExpression = value
            mValue = 0
            mSubtotals = ""
            Dim s As String = value
            ' Feet markers become spaces so feet are plain numbers, and inch words become a double
            ' quote so they share the quote handling below; "inches" is replaced before "inch" so
            ' no stray s remains.
            If s <> "" Then
                'remove any inches and feet designators
                s = Replace(s, "'", " ")
                s = Replace(s, "foot", " ")
                s = Replace(s, "feet", " ")
                s = Replace(s, "inches", Chr(34))
                s = Replace(s, "inch", Chr(34))
            End If
            'split the expressions into a array
            'each string is a term enclosed by tildes
            Dim indExpression() As String = s.Split(CChar("~"))

            'parse the terms
            Dim indExpressionValue As Double
            ' Each tilde-separated term is evaluated on its own and adds exactly one entry to
            ' Subtotals.
            For Each s2 As String In indExpression
                ' Text up to the first colon is a label, so "Wall: 10*8" evaluates as 10*8.
                If s2.Contains(":") Then
                    'cut out any text preceding a colon
                    s2 = Trim(Mid(s2, InStr(s2, ":") + 1))
                End If
                ' An empty term becomes 0, so it still yields a "0" subtotal and keeps positions
                ' aligned.
                If Trim(s2) = "" Then
                    s2 = "0"
                End If

                'find and convert foot-inch sub-expressions
                Do While s2.Contains(Chr(34))
                    'find first occurence of a quotation symbol
                    Dim feetsIndex As Integer = s2.IndexOf(CStr(Chr(34))) 'Chr(34)=quotation symbol
                    ' Each pass converts the number just before the first quote from inches to
                    ' feet and removes that quote, until none is left; a quote with no number
                    ' before it is simply dropped.
                    Dim currnum As Integer = 0
                    Dim currchars As String = ""
                    Dim endnumIndex As Integer = feetsIndex
                    Dim startnumIndex As Integer = endnumIndex + 1
                    'remove the special symbol
                    s2 = s2.Remove(feetsIndex, 1)
                    ' Grows a window leftward from the quote one character at a time while it
                    ' stays numeric or blank, stopping at the string start; the window that broke
                    ' the rule is shrunk back by one.
                    Do Until startnumIndex - currnum <= 1
                        currnum = currnum + 1
                        currchars = Mid(s2, startnumIndex - currnum, currnum)
                        If Not IsNumeric(Trim(currchars)) And Trim(currchars) <> "" Then
                            'we have one character too many
                            currnum = currnum - 1
                            currchars = Mid(s2, startnumIndex - currnum, currnum)
                            Exit Do
                        End If
                    Loop
                    If Trim(currchars) <> "" Then
                        s2 = s2.Remove(startnumIndex - currnum - 1, currnum)
                        ' Inches are divided by 12, so a lone 6" becomes 0.5, put back where the
                        ' number was.
                        currchars = CType(Trim(currchars), Double) / 12.0
                        ' At the string start the value goes in as is. If a digit directly
                        ' precedes it, a value under one foot drops its leading zero to join that
                        ' digit as decimals (5 then 0.5 gives 5.5); otherwise " + " is put in
                        ' front.
                        If startnumIndex - currnum = 1 Then
                            'at the beginning of the equation
                            s2 = s2.Insert(startnumIndex - currnum - 1, currchars)
                        ElseIf IsNumeric(Mid(s2, startnumIndex - currnum - 1, 1)) Then
                            'prior to the current character is a number - force a + sign
                            If Left(currchars, 1) = "0" Then
                                'if Feet is zero - remove the zero
                                currchars = Mid(currchars, 2)
                            Else
                                currchars = " + " & currchars
                            End If
                            s2 = s2.Insert(startnumIndex - currnum - 1, currchars)
                        Else
                            'if the previous character is not a number - don't add any extra characters
                            s2 = s2.Insert(startnumIndex - currnum - 1, currchars)
                        End If
                    End If
                Loop

                Try
                    ' Trig arguments are degrees and must be unsigned numeric literals; each call
                    ' is replaced by its computed value because DataColumn expressions have no
                    ' trig functions, so sin(30) becomes about 0.5. Any failure here is swallowed
                    ' and the term goes to Compute as it stands.
                    Dim re As New Regex("sin\(([0-9.]+)\)", RegexOptions.IgnoreCase)

                    For Each m As Match In re.Matches(s2)
                        s2 = s2.Replace(m.Groups(0).ToString, CStr(Math.Sin((Math.PI / 180) * CDbl(m.Groups(1).ToString))))
                    Next
                    re = New Regex("cos\(([0-9.]+)\)", RegexOptions.IgnoreCase)

                    For Each m As Match In re.Matches(s2)
                        s2 = s2.Replace(m.Groups(0).ToString, CStr(Math.Cos((Math.PI / 180) * CDbl(m.Groups(1).ToString))))
                    Next
                    re = New Regex("tan\(([0-9.]+)\)", RegexOptions.IgnoreCase)

                    For Each m As Match In re.Matches(s2)
                        s2 = s2.Replace(m.Groups(0).ToString, CStr(Math.Tan((Math.PI / 180) * CDbl(m.Groups(1).ToString))))
                    Next
                Catch
                End Try
                ' The separator is added before each term after the first, even when that term
                ' then fails, so entries stay aligned with the terms.
                If mSubtotals <> "" Then
                    mSubtotals = mSubtotals & "~"
                End If
                Try
                    ' A term that fails to evaluate adds nothing to Value and records "Error" as
                    ' its subtotal.
                    indExpressionValue = CType(mDataTbl.Compute(s2, ""), Double)
                    mValue = mValue + indExpressionValue
                    If Trim(s2) <> "" Then
                        mSubtotals = mSubtotals & indExpressionValue
                    End If
                Catch ex As Exception
                    mSubtotals = mSubtotals & "Error"
                End Try

            Next
            ' Raised after every assignment, even if the text did not change.
            RaiseEvent ExpressionChanged()
        End Set
    End Property

    ''' <summary>
    ''' List of subtotals from each of the expressions.
    ''' </summary>
    Public ReadOnly Property Subtotals() As String
        Get
            Return mSubtotals
        End Get
    End Property

    ''' <summary>
    ''' Final total value of the combined expressions.
    ''' </summary>
    Public ReadOnly Property Value() As Double
        Get
            Return mValue
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the original Expression string, with each item in the series multiplied by a value.
    ''' </summary>
    ''' <param name="MultiplierValue">Value by which each expression in the series is to be multiplied.</param>
    ''' <returns>String containing the original Expression series, with each item multiplied by
    ''' MultiplierValue.</returns>
    ''' <remarks>The expected use is for showing the results of an entire Expression series multiplied by
    ''' a quantity (such as area, or area * temperature factor).</remarks>
    Public Function GetMultipliedExpressionText(ByVal MultiplierValue As Double) As String
        'Expected use is in showing the results of an entire Expression series multiplied
        'by a quantity, such as area.
        Dim ExpString As String = Expression
        Dim Exps() As String = ExpString.Split(CChar("~"))
        Dim i As Short = 0
        If Exps.Count = 0 Then
            'Expression text is empty.
            Return Expression
        End If
        For i = 0 To Exps.Count - 1
            ' With no colon IndexOf returns -1, so the whole term is checked and wrapped from its
            ' start; empty or label-only terms are left as they are.
            If Trim(Mid(Exps(i), Exps(i).IndexOf(":") + 2)) <> "" Then
                ' For example "Wall: 10*8" with 2.5 becomes "Wall:( 10*8) * 2.5"; the multiplier
                ' is written with at most three decimals.
                Exps(i) = Exps(i).Insert(Exps(i).IndexOf(":") + 1, "(") & _
                    ") * " & MultiplierValue.ToString("0.###")
            End If
        Next
        ' Rejoined with tildes, so the term count and labels match Expression.
        Return String.Join("~", Exps)
    End Function

#End Region

#Region "Events"

    Public Event ExpressionChanged()

#End Region

End Class
