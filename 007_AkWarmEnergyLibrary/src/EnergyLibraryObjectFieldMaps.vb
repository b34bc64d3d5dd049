''' <summary>
''' Two-way index over one class's field maps, in which each EnergyLibraryObjectFieldMap is stored
''' under both its attribute name and its database field name.
''' </summary>
Public Class EnergyLibraryObjectFieldMaps
    Private _className As String
    Private _mapAttributeToField As Dictionary(Of String, EnergyLibraryObjectFieldMap) 'This could be a collection or hash table
    Private _mapFieldToAttribute As Dictionary(Of String, EnergyLibraryObjectFieldMap) 'This could be a collection or hash table


    Public Sub New(ByVal ClassName As String)
        _className = ClassName
        _mapAttributeToField = New Dictionary(Of String, EnergyLibraryObjectFieldMap)
        _mapFieldToAttribute = New Dictionary(Of String, EnergyLibraryObjectFieldMap)
    End Sub

    Public ReadOnly Property ClassName As String
        Get
            Return _className
        End Get
    End Property


    ''' <summary>
    ''' Adds one map to both dictionaries, and Dictionary.Add throws on a repeated key. A repeated
    ''' FieldName with a new AttributeName throws only after the attribute entry was added, so the
    ''' two dictionaries then differ.
    ''' </summary>
    Public Sub AddMap(ByVal AttributeName As String, ByVal FieldName As String, ByVal DataTypeName As String, ByVal IsNullable As Boolean)
        Dim efm As New EnergyLibraryObjectFieldMap(_className, FieldName, AttributeName, DataTypeName, IsNullable)

        _mapAttributeToField.Add(AttributeName, efm)
        _mapFieldToAttribute.Add(FieldName, efm)

    End Sub

    ''' <summary>
    ''' This is the default property, so maps("FieldName") returns the attribute name. An unknown
    ''' field name throws KeyNotFoundException, which FieldMapExists can check first.
    ''' </summary>
    Default Public ReadOnly Property GetAttributeName(ByVal FieldName As String) As String
        Get
            Return _mapFieldToAttribute.Item(FieldName).AttributeName
        End Get
    End Property

    ''' <summary>
    ''' Builds a new list on each call, so changing it does not change the maps.
    ''' </summary>
    Public ReadOnly Property AttributeNameList() As List(Of String)
        Get
            Return New List(Of String)(_mapAttributeToField.Keys)

        End Get
    End Property

    Public ReadOnly Property FieldMapList() As List(Of EnergyLibraryObjectFieldMap)
        Get
            Return New List(Of EnergyLibraryObjectFieldMap)(_mapAttributeToField.Values)
        End Get
    End Property


    ''' <summary>
    ''' Looks up the field name for an attribute and throws KeyNotFoundException for an unknown
    ''' attribute, which AttributeMapExists can check first.
    ''' </summary>
    Public ReadOnly Property GetFieldName(ByVal AttributeName As String) As String
        Get
            Return _mapAttributeToField.Item(AttributeName).FieldName
        End Get
    End Property

    Public ReadOnly Property FieldNameList() As List(Of String)
        Get
            Return New List(Of String)(_mapFieldToAttribute.Keys)
        End Get
    End Property


    Public Function FieldMapExists(ByVal FieldName As String) As Boolean
        Return _mapFieldToAttribute.ContainsKey(FieldName)
    End Function

    Public Function AttributeMapExists(ByVal AttributeName As String) As Boolean
        Return _mapAttributeToField.ContainsKey(AttributeName)
    End Function


End Class
