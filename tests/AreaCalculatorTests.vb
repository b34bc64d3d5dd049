Imports AkWarmCalc
Imports Xunit

''' <summary>The Area Calculator's shapes measure their area (the Shell tab's area expressions rest on it).</summary>
Public Class AreaCalculatorTests
    <Fact>
    Public Sub A_40_by_30_rectangle_measures_1200_square_feet()
        Dim shape As New AreaCalculatorShape
        shape.SetToRectangle()
        shape(0).SegmentLengthExpression = "40"
        shape(1).SegmentLengthExpression = "30"
        shape.Update()
        Assert.Equal(1200.0, shape.FullArea)
    End Sub

    <Fact>
    Public Sub Inches_subtracted_right_after_feet_count_as_a_twelfth()
        Dim length As New ArithExpression
        length.Expression = "10-6"""
        Assert.Equal(9.5, length.Value)
    End Sub
End Class
