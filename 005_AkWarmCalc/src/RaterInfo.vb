Imports DataAttributes

<Serializable()> Public Class RaterInfo 
    Inherits SmartObject

    ''' <summary>
    ''' NotZeroLengthAttribute makes an empty name fail validation with the given message, while the
    ''' other contact fields start as empty strings and carry no check.
    ''' </summary>
    <NotZeroLengthAttribute(Message:="Please enter the Rater's Name.")> Public Property FirstLastName As String = ""
    Public Property Company As String = ""
    Public Property Address As String = ""
    Public Property CityStateZip As String = ""
    Public Property Phone As String = ""
    Public Property Fax As String = ""
    Public Property Email As String = ""
End Class
