Imports System.Xml
Imports System.Xml.Serialization
Imports AkWarmEnergyLibraryEntities

''' <summary>
''' A dictionary whose values are lists of library records, written and read by XmlSerializer.
''' Each value is written inside a value element whose type attribute names the record class, so
''' that the list can be read back as a List of that class:
''' &lt;item&gt;&lt;key&gt;&lt;string&gt;City&lt;/string&gt;&lt;/key&gt;&lt;value type="City"&gt;&lt;ArrayOfCity&gt;...
''' </summary>
Public Class SerializableObjectDictionary(Of TKey)
    Inherits Dictionary(Of TKey, Object)
    Implements IXmlSerializable

    Public Function GetSchema() As Schema.XmlSchema Implements IXmlSerializable.GetSchema
        Return Nothing
    End Function

    Public Sub ReadXml(ByVal reader As XmlReader) Implements IXmlSerializable.ReadXml
        Dim keySerializer As New XmlSerializer(GetType(TKey))
        Dim wasEmpty As Boolean = reader.IsEmptyElement
        reader.Read()
        If wasEmpty Then Return
        reader.MoveToContent()
        While reader.NodeType <> XmlNodeType.EndElement
            reader.ReadStartElement("item")
            reader.ReadStartElement("key")
            Dim key As TKey = CType(keySerializer.Deserialize(reader), TKey)
            reader.ReadEndElement()
            Dim valueType As Type = ListTypeOf(reader.GetAttribute("type"))
            reader.ReadStartElement("value")
            Dim value As Object = New XmlSerializer(valueType).Deserialize(reader)
            reader.ReadEndElement()
            Me.Add(key, value)
            reader.ReadEndElement()
            reader.MoveToContent()
        End While
        reader.ReadEndElement()
    End Sub

    Public Sub WriteXml(ByVal writer As XmlWriter) Implements IXmlSerializable.WriteXml
        Dim keySerializer As New XmlSerializer(GetType(TKey))
        Dim noNamespaces As New XmlSerializerNamespaces()
        noNamespaces.Add("", "")
        For Each pair As KeyValuePair(Of TKey, Object) In Me
            writer.WriteStartElement("item")
            writer.WriteStartElement("key")
            keySerializer.Serialize(writer, pair.Key, noNamespaces)
            writer.WriteEndElement()
            writer.WriteStartElement("value")
            writer.WriteAttributeString("type", pair.Value.GetType.GetGenericArguments()(0).Name)
            Call New XmlSerializer(pair.Value.GetType).Serialize(writer, pair.Value, noNamespaces)
            writer.WriteEndElement()
            writer.WriteEndElement()
        Next
    End Sub

    ''' <summary>
    ''' List(Of the record class named ClassName) of the entities assembly.
    ''' </summary>
    Private Shared Function ListTypeOf(ByVal ClassName As String) As Type
        Dim recordType As Type = GetType(EnergyLibraryObject).Assembly.GetType("AkWarmEnergyLibraryEntities." & ClassName, True)
        Return GetType(List(Of )).MakeGenericType(recordType)
    End Function
End Class
