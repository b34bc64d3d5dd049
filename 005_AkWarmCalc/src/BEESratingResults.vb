''' <summary>
''' Plain holder with public fields; a new instance reads as zero points and stars, passing, with no
''' messages.
''' </summary>
<Serializable()> Public Class BEESratingResults : Inherits SmartObject

    Public RatingPoints As Single = 0
    Public RatingStars As Single = 0
    Public FailsBEES As Boolean = False
    Public RatingMessages As String = ""

End Class
