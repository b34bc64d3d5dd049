''' <summary>
''' Describes how one library class maps to a database table: the table name, the columns that hold
''' the ID, name, description and test flag, and a map for each attribute.
''' </summary>
Public Class EnergyLibraryObjectTypeMap
    Private _className As String
    Private _tableName As String

    ''' <summary>
    ''' These three are Public fields, so unlike the other settings they can be changed after
    ''' construction, and the read-only properties below then return the new value.
    ''' </summary>
    Public _idFieldName As String

    Public _nameFieldName As String

    Public _descriptionFieldName As String

    Private _isTestObjectFieldName As String

    Private _dal As IDatabaseAdapter

    Private _fieldMap As EnergyLibraryObjectFieldMaps  'collection_of_classes.Add(Save_to_field_name_string to Fetch_from_database_field_name_string)

    ''' <summary>
    ''' Stores every value as given, with no checks, so FieldMap can be Nothing.
    ''' </summary>
    Public Sub New(ByVal ClassName As String, ByVal TableName As String, ByVal IDFieldName As String, ByVal NameFieldName As String, ByVal DescriptionFieldName As String, ByVal IsTestObjectFieldName As String, ByVal FieldMap As EnergyLibraryObjectFieldMaps)

        _className = ClassName
        _tableName = TableName
        _idFieldName = IDFieldName
        _nameFieldName = NameFieldName
        _descriptionFieldName = DescriptionFieldName
        _isTestObjectFieldName = IsTestObjectFieldName
        _fieldMap = FieldMap

    End Sub

    ''' <summary>
    ''' Declared without As, so this property and the other name properties below return Object
    ''' rather than String.
    ''' </summary>
    Public ReadOnly Property ClassName
        Get
            Return _className
        End Get
    End Property

    Public ReadOnly Property TableName
        Get
            Return _tableName
        End Get
    End Property

    Public ReadOnly Property IDFieldName
        Get
            Return _idFieldName
        End Get
    End Property

    Public ReadOnly Property NameFieldName
        Get
            Return _nameFieldName
        End Get
    End Property

    Public ReadOnly Property DescriptionFieldName
        Get
            Return _descriptionFieldName
        End Get
    End Property


    Public ReadOnly Property FieldMap() As EnergyLibraryObjectFieldMaps
        Get
            Return _fieldMap
        End Get
    End Property


    Private ReadOnly Property Dal() As IDatabaseAdapter
        Get
            Return _dal
        End Get
    End Property

    Public ReadOnly Property IsTestObjectFieldName As String
        Get
            Return _isTestObjectFieldName
        End Get
    End Property
End Class
