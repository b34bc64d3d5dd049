Public Class Section
    ''' <summary>
    ''' Starts at Single.MaxValue, so a section whose RValue is never set adds almost nothing to the
    ''' U-value.
    ''' </summary>
    Public Property RValue As Single = Single.MaxValue
    Public Sub AddR(moreR As Single)
        RValue += moreR
    End Sub
    Public Property Fraction As Single = 0.0
    ''' <summary>
    ''' With the floor's inputs (0.575, 0.52, 0.575, 16, 1.5): tvar = (24/16-1)*0.52 = 0.26, and
    ''' Fraction = 1.5*(0.575+0.26)/12 = 0.104375. The second 1.5 term vanishes when TotLen equals
    ''' ThLen.
    ''' </summary>
    Public Sub CalcFraction(ByVal TotLen As Single, ByVal SpLen As Single, ByVal ThLen As Single, ByVal Spacing As Single, ByVal FrThick As Single)
        Dim tvar As Single
        'REM --------FUNCTION------------------------------
        '   calc fraction 
        'REM --------INPUTS------------------------------
        '   totlen - total length
        '   splen - spacing length
        '   thlen - thickness length
        '   spacing - framing spacing
        tvar = (24 / Spacing - 1) * SpLen
        Fraction = ((FrThick * (ThLen + tvar)) + (1.5F * (TotLen - ThLen))) / 12.0F
    End Sub

    ''' <summary>
    ''' Area-weighted conductance summed by SectionList; an RValue of 0 gives Infinity.
    ''' </summary>
    Public ReadOnly Property WtdUvalue As Single
        Get
            Return Fraction / RValue
        End Get
    End Property
    Public Sub New()
    End Sub
    Public Sub New(ByVal fraction As Single, ByVal r_value As Single)
        Me.Fraction = fraction
        Me.RValue = r_value
    End Sub

End Class
