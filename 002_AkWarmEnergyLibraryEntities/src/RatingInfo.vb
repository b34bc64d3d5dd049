''' <summary>
''' Pt0 through Pt8 are point thresholds for the half-star steps from 1.5 up to 5.5 stars.
''' </summary>
Public Class RatingInfo
    Inherits EnergyLibraryObject

    Public Function MinPointsForLevel(ByVal StarLevel As Single) As Single
        ' The level is rounded to one decimal as text, so 2.04 matches "2.0" and returns Pt1. A
        ' value such as 2.2 matches no case, and the function then returns the Single default of
        ' 0.
        Select Case Format(StarLevel, "0.0")
            Case "1.0"
                Return 0
            Case "1.5"
                Return CSng(Me.Pt0)
            Case "2.0"
                Return CSng(Me.Pt1)
            Case "2.5"
                Return CSng(Me.Pt2)
            Case "3.0"
                Return CSng(Me.Pt3)
            Case "3.5"
                Return CSng(Me.Pt4)
            Case "4.0"
                Return CSng(Me.Pt5)
            Case "4.5"
                Return CSng(Me.Pt6)
            Case "5.0"
                Return CSng(Me.Pt7)
            Case "5.5"
                Return CSng(Me.Pt8)
            Case "6.0"
                Return 100
        End Select
    End Function

    Public Function RatingStarsNumber(ByVal pts As Single) As Single
        ' The first threshold that pts is below decides the result. For example, pts exactly equal
        ' to Pt3 fails "< Pt3" and passes "< Pt4", giving 3. Anything at or above Pt8 gives 5.5.
        Select Case pts
            Case Is < Me.Pt0
                Return 1
            Case Is < Me.Pt1
                Return 1.5
            Case Is < Me.Pt2
                Return 2
            Case Is < Me.Pt3
                Return 2.5
            Case Is < Me.Pt4
                Return 3
            Case Is < Me.Pt5
                Return 3.5
            Case Is < Me.Pt6
                Return 4
            Case Is < Me.Pt7
                Return 4.5
            Case Is < Me.Pt8
                Return 5
            Case Else
                Return 5.5
        End Select

    End Function

    Public Function RatingStarsDesc(ByVal pts As Single) As String
        Static str() As String = {"Zero", "One", "Two", "Three", "Four", "Five"}
        Dim rnum As Single = Me.RatingStarsNumber(pts)
        Dim ii As Integer = CInt(Int(rnum))
        ' The whole part indexes the names, and a fraction above 0.4 adds " Plus". For example,
        ' 3.5 gives "Three Star Plus". The largest result, 5.5, uses index 5, the last entry.
        Return str(ii) & " Star" & CStr(IIf(rnum - ii > 0.4, " Plus", ""))
    End Function
    Public Function RatingStarsDescShort(ByVal pts As Single) As String
        Dim rnum As Single = Me.RatingStarsNumber(pts)
        Dim ii As Integer = CInt(Int(rnum))
        ' For example, 4.5 gives "4+ Stars" and 1 gives "1 Stars".
        Return ii.ToString & CStr(IIf(rnum - ii > 0.4, "+", "")) & " Stars"
    End Function

    Public Property BEESpts As Nullable(Of Single)
    Public Property ReferencePts As Nullable(Of Single)
    Public Property BestSpaceEuse As Nullable(Of Single)
    Public Property BestDhwEuse As Nullable(Of Single)

    Public Property Pt0 As Nullable(Of Single)
    Public Property Pt1 As Nullable(Of Single)
    Public Property Pt2 As Nullable(Of Single)
    Public Property Pt3 As Nullable(Of Single)
    Public Property Pt4 As Nullable(Of Single)
    Public Property Pt5 As Nullable(Of Single)
    Public Property Pt6 As Nullable(Of Single)
    Public Property Pt7 As Nullable(Of Single)
    Public Property Pt8 As Nullable(Of Single)

    Public Property Notes As String

End Class
