Imports System.Xml.Serialization
Imports System.Reflection
Imports System.IO
Imports System.Xml
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>Serializable classes that would ideally be created as structures. Uses some tricks to overcome typical problems with serialization.</summary>
<Serializable()> _
Public Class SmartObject

    ''' <summary>Convert class to an XML string.</summary>
    Overrides Function ToString() As String
        ' Serializes the runtime type, so a subclass writes its own public properties and fields.
        ' Rehydrate reads this string back when given that same type.
        Dim x As XmlSerializer = New XmlSerializer(Me.GetType())
        Dim sw As StringWriter = New StringWriter
        x.Serialize(sw, Me)
        Return sw.ToString
    End Function

    ''' <summary>Performs a deep copy of the object.</summary>
    Public Function Clone() As Object
        ' The binary round trip builds a new object graph, so changing the copy leaves the
        ' original unchanged. Every object reachable from this one must be marked Serializable, or
        ' Serialize throws. Callers must cast the returned Object.
        Dim ms As MemoryStream = New MemoryStream()
        Dim bf As BinaryFormatter = New BinaryFormatter
        bf.Serialize(ms, Me)
        ms.Position = 0
        Return bf.Deserialize(ms)
    End Function

    ''' <summary>data property or field name like "property1_field2_2"</summary>
    Public Function GetDataByName(ByVal dataName As String) As String
        ' The name is split on underscores into a path of member names. A final single digit is
        ' taken as the number of decimals. For example, "property1_field2_2" reads property1, then
        ' field2 on that value, and formats with two decimals. Member names that themselves
        ' contain an underscore cannot be reached.
        Dim formatChars As Integer = -1
        Dim names As String() = dataName.Split("_"c)
        Dim special As String = names.Last

        ' Only a one-character last segment is tried as a digit count. A non-digit makes CInt
        ' throw, the throw is caught, and the segment stays part of the path.
        If special.Length = 1 Then
            Try
                formatChars = CInt(special)
                ReDim Preserve names(names.Count - 2)
            Catch ex As Exception
                'leave it alone.
            End Try
        End If


        ' Walks the path from this object, trying a public property first and then a public field
        ' at each step.
        Dim obj As Object = Me
        For Each nam As String In names
            Dim ty As Type = obj.GetType()
            Dim pi As PropertyInfo = ty.GetProperty(nam)
            Dim fld As FieldInfo
            If Not pi Is Nothing Then
                obj = pi.GetValue(obj, Nothing)
            Else
                fld = ty.GetField(nam)
                If Not fld Is Nothing Then
                    obj = fld.GetValue(obj)
                Else
                    ' An unknown member anywhere in the path returns this text instead of
                    ' throwing.
                    Return "Invalid Name"
                End If
            End If
        Next
        If formatChars < 0 Then
            Return obj.ToString
        Else
            ' The pattern groups thousands and pads to the requested decimals. For example,
            ' 1234.567 with 2 gives "1,234.57". With 0, the pattern "#,0." gives no decimals.
            Return Format(obj, "#,0." & If(formatChars > 0, New String("0"c, formatChars), ""))
        End If
    End Function

    'Given a string of XML reload the object from the XML string.
    Shared Function Rehydrate(ByVal xml As String, ByVal ReturnObjectType As System.Type) As Object
        ' Inverse of ToString. The type passed in must match the serialized root, or XmlSerializer
        ' throws.
        Dim x As XmlSerializer = New XmlSerializer(ReturnObjectType)
        Return x.Deserialize(New StringReader(xml))
    End Function


End Class
