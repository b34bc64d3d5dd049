''' <summary>
''' Serializable list of Home objects; adds nothing to List(Of Home).
''' </summary>
<Serializable()> _
Public Class HomeList
    Inherits List(Of Home)

End Class
