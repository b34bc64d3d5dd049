Public Class SectionList
    Inherits List(Of Section)


    ''' <summary>
    ''' Treats the sections as parallel heat paths by summing Fraction/RValue. An empty list gives a
    ''' Uvalue of 0 and an Rvalue of Infinity.
    ''' </summary>
    Public ReadOnly Property Uvalue As Single
        Get
            Return Me.Sum(Function(S) S.WtdUvalue)
        End Get
    End Property


    Public ReadOnly Property Rvalue As Single
        Get
            Return 1 / Uvalue
        End Get
    End Property

    Public ReadOnly Property ResidualFraction As Single
        Get
            Return 1.0F - Me.Sum(Function(s) s.Fraction)
        End Get
    End Property
End Class
