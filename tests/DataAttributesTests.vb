' Checks that Validator reports an out-of-range property as one message naming the property and
' its value.
Imports DataAttributes
Imports Xunit

Public Class RangedThing
    <ValidNumberRange(1, 10)> Public Property Count As Integer
End Class

Public Class DataAttributesTests
    <Fact>
    Public Sub Validator_names_the_member_whose_value_is_out_of_range()
        Dim thing As New RangedThing With {.Count = 12}
        Dim msgs = New Validator().Validate(thing)
        Assert.Single(msgs)
        Assert.Equal("Count", msgs(0).PropertyName)
        Assert.Contains("12", msgs(0).Message)
        ' 10 is the range's upper end, so this passes only if the range includes its bounds.
        thing.Count = 10
        Assert.Empty(New Validator().Validate(thing))
    End Sub
End Class
