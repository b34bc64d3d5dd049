Imports System.Data.SqlClient
Imports System.Text
Imports AkWarmEnergyLibraryEntities
Imports AkWarmEnergyLibraryEntities.Utility
Imports AkWarmEnergyLibraryEntities.LibraryEnumerations

''' <summary>
''' Turns rows of the library tables into typed EnergyLibraryObject subclasses. Type maps, each
''' carrying its field maps, are read from the mapping tables on demand and memoised in TypeMaps by
''' class name. Whole-table object lists are kept in Cache by class name, so each table is read at
''' most once per factory unless Cache is replaced.
''' </summary>
Public Class EnergyLibraryObjectFactory

#Region " Local Constants "

    Private Const ENERGY_LIBRARY_OBJECT_TYPE_MAPPING_TABLE As String = "EnergyLibraryObjectTypeMapping"
    Private Const ENERGY_LIBRARY_OBJECT_FIELD_MAPPING_TABLE As String = "EnergyLibraryObjectFieldMapping"
    Private Const IS_TEST_OBJECT_FIELD As String = "IsTestObject"
    Private Const IS_TEST_OBJECT As String = "TRUE"

#End Region

#Region " Local Variables "

    Private _energyLibrary As EnergyLibraryOld
    Private _dal As IDatabaseAdapter
    ''' <summary>
    ''' Built lazily by the TypeMaps property. It is keyed by class name and can hold Nothing for a
    ''' class with no mapping row, because GetEnergyLibraryObjectTypeMap stores whatever
    ''' CreateEnergyLibraryObjectTypeMap returns.
    ''' </summary>
    Private _typeMaps As Dictionary(Of String, EnergyLibraryObjectTypeMap)
    ''' <summary>
    ''' Keyed by the simple type name; each value is the List(Of t) built by
    ''' GetEnergyLibraryObjectAll, stored as Object and cast back when read.
    ''' </summary>
    Private _dictObjectCache As SerializableObjectDictionary(Of String)

#End Region

#Region " Constructors "

    Public Sub New(ByVal Library As EnergyLibraryOld, ByVal DataAccessLayer As IDatabaseAdapter)
        _energyLibrary = Library
        _dal = DataAccessLayer
        _dictObjectCache = New SerializableObjectDictionary(Of String)
    End Sub

#End Region

#Region " Properties "

    Private ReadOnly Property Library() As EnergyLibraryOld
        Get
            Return _energyLibrary
        End Get
    End Property

    Private ReadOnly Property Dal() As IDatabaseAdapter
        Get
            Return _dal
        End Get
    End Property

    ''' <summary>
    ''' Replacing the dictionary changes what GetEnergyLibraryObjectAll finds on later calls. Each
    ''' entry must be a List(Of t) stored under t's simple name, or the CType on read throws
    ''' InvalidCastException.
    ''' </summary>
    Public Property Cache() As SerializableObjectDictionary(Of String)
        Get
            Return _dictObjectCache
        End Get
        Set(ByVal value As SerializableObjectDictionary(Of String))
            _dictObjectCache = value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Fills Cache for every EnergyLibraryObject subclass in the entities assembly by going through
    ''' the reflective by-name loader. The returned lists are discarded, so the only lasting effect
    ''' is the populated Cache.
    ''' </summary>
    Public Sub PrePopulateCache()
        Dim currentAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetAssembly(GetType(EnergyLibraryObject))

        Dim myAssemblyTypes As New List(Of System.Type)(currentAssembly.GetTypes)
        For Each myType As System.Type In myAssemblyTypes
            ' IsSubclassOf is false for EnergyLibraryObject itself, so only derived classes are
            ' loaded.
            If myType.IsSubclassOf(GetType(EnergyLibraryObject)) = True Then
                Dim myEnergyLibraryObject = GetEnergyLibraryObjectAllByName(myType.Name, IncludeTestObjectsOption.IncludeAllObjects)
            End If
        Next
    End Sub

#End Region

#Region " Private Helper methods -- EnergyLibraryObjectTypeMap "

    ''' <summary>
    ''' Created on first access, so callers never see Nothing here even before any map has been
    ''' built.
    ''' </summary>
    Private ReadOnly Property TypeMaps() As Dictionary(Of String, EnergyLibraryObjectTypeMap)
        Get
            If _typeMaps Is Nothing = True Then
                _typeMaps = New Dictionary(Of String, EnergyLibraryObjectTypeMap)
            End If
            Return _typeMaps
        End Get
    End Property

    ''' <summary>
    ''' Memoised lookup: the first call for a class costs two queries (type map plus field maps),
    ''' and later calls return the same instance. A class without a mapping row is stored as Nothing
    ''' and keeps returning Nothing without another query.
    ''' </summary>
    Public Function GetEnergyLibraryObjectTypeMap(ByVal ClassName As String) As EnergyLibraryObjectTypeMap

        If TypeMaps.ContainsKey(ClassName) Then
            Return TypeMaps(ClassName)
        Else
            Dim myETM As EnergyLibraryObjectTypeMap = CreateEnergyLibraryObjectTypeMap(ClassName)
            TypeMaps.Add(ClassName, myETM)
            Return myETM
        End If
    End Function

    ''' <summary>
    ''' Uses the object's runtime type name, so a derived object is mapped under its own class name,
    ''' not under a base class.
    ''' </summary>
    Public Function GetEnergyLibraryObjectTypeMap(ByVal LibraryObject As EnergyLibraryObject) As EnergyLibraryObjectTypeMap
        Dim myClassName As String = GetClassNameForEnergyLibraryObjectType(LibraryObject.GetType)
        Dim myETM As EnergyLibraryObjectTypeMap = GetEnergyLibraryObjectTypeMap(myClassName)
        Return myETM
    End Function

    ''' <summary>
    ''' Every ObjectType row goes through the memoised lookup, so the returned maps are the same
    ''' instances held in TypeMaps.
    ''' </summary>
    Public Function GetAllEnergyLibraryObjectTypeMaps() As List(Of EnergyLibraryObjectTypeMap)
        Dim myResults As New List(Of EnergyLibraryObjectTypeMap)

        Dim mySelect As String = "select ObjectType from [EnergyLibraryObjectTypeMapping]"
        Dim ds As DataSet = Dal.GetDataset(mySelect, "ObjectType")
        For Each row As DataRow In ds.Tables("ObjectType").Rows
            myResults.Add(GetEnergyLibraryObjectTypeMap(row.Field(Of String)("ObjectType")))
        Next
        Return myResults
    End Function

    Private Function CreateEnergyLibraryObjectTypeMap(ByVal ClassName As String) As EnergyLibraryObjectTypeMap
        ' Doubling single quotes keeps a class name containing an apostrophe inside the SQL string
        ' literal.
        Dim mySql As String = "select TableName, IDFieldName, NameFieldName, DescriptionFieldName, IsTestObjectFieldName from [EnergyLibraryObjectTypeMapping] where ObjectType = '" & Replace(ClassName, "'", "''") & "'"
        Dim dataset As DataSet = Dal.GetDataset(mySql, "MapTable")
        Dim myTypeMap As EnergyLibraryObjectTypeMap
        Dim myTableName As String
        Dim myIDFieldName As String
        Dim myNameFieldName As String
        Dim myDescriptionFieldName As String
        Dim myIsTestObjectFieldName As String

        ' Only the first matching row is used. When there is none, Nothing is returned and no
        ' field-map query is made.
        If dataset.Tables("MapTable").Rows.Count > 0 Then

            Dim dr As DataRow = dataset.Tables("MapTable").Rows(0)

            myTableName = dr.Field(Of String)("TableName")
            myIDFieldName = dr.Field(Of String)("IDFieldName")
            myNameFieldName = dr.Field(Of String)("NameFieldName")
            myDescriptionFieldName = dr.Field(Of String)("DescriptionFieldName")
            myIsTestObjectFieldName = dr.Field(Of String)("IsTestObjectFieldName")

            Dim myFieldMap As EnergyLibraryObjectFieldMaps = CreateEnergyLibraryObjectFieldMap(ClassName)

            myTypeMap = New EnergyLibraryObjectTypeMap(ClassName, myTableName, myIDFieldName, _
                                                       myNameFieldName, myDescriptionFieldName, myIsTestObjectFieldName, myFieldMap)
        Else
            myTypeMap = Nothing

        End If

        Return myTypeMap
    End Function

    ''' <summary>
    ''' Unlike GetEnergyLibraryObjectTypeMap, these overloads bypass TypeMaps, so every call queries
    ''' the database again.
    ''' </summary>
    Private Function CreateEnergyLibraryObjectTypeMap(ByVal ObjectType As EnergyLibraryObjectType) As EnergyLibraryObjectTypeMap
        Dim myClassName As String = GetClassNameForEnergyLibraryObjectType(ObjectType)
        Dim myETM As EnergyLibraryObjectTypeMap = CreateEnergyLibraryObjectTypeMap(myClassName)
        Return myETM
    End Function

    Private Function CreateEnergyLibraryObjectTypeMap(ByVal Type As System.Type) As EnergyLibraryObjectTypeMap
        Dim myClassName As String = GetClassNameForEnergyLibraryObjectType(Type)
        Dim myETM As EnergyLibraryObjectTypeMap = CreateEnergyLibraryObjectTypeMap(myClassName)
        Return myETM
    End Function

    Private Function GetClassNameForEnergyLibraryObjectType(ByVal ObjectType As EnergyLibraryObjectType) As String
        ' Enum.GetName returns the member name, which must match the ObjectType text stored in the
        ' mapping table; a value not defined in the enum yields Nothing.
        Dim myClassName As String = System.Enum.GetName(GetType(EnergyLibraryObjectType), ObjectType)
        Return myClassName
    End Function

    Private Function GetClassNameForEnergyLibraryObjectType(ByVal Type As System.Type) As String
        ' Type.Name omits the namespace, so two classes with the same simple name in different
        ' namespaces would share one mapping and one cache entry.
        Dim myClassName As String = Type.Name
        Return myClassName
    End Function


#End Region

#Region " Private Helper Methods -- EnergyLibraryObjectFieldMaps "

    Private Function CreateEnergyLibraryObjectFieldMap(ByVal Type As System.Type) As EnergyLibraryObjectFieldMaps
        Dim myClassName As String = GetClassNameForEnergyLibraryObjectType(Type)
        Dim myEFMs As EnergyLibraryObjectFieldMaps = CreateEnergyLibraryObjectFieldMap(myClassName)
        Return myEFMs
    End Function


    ''' <summary>
    ''' Collects every field-mapping row for the class into one EnergyLibraryObjectFieldMaps, keyed
    ''' so that PopulateEnergyObjectFromDataRow can look up an attribute by column name.
    ''' </summary>
    Private Function CreateEnergyLibraryObjectFieldMap(ByVal ClassName As String) As EnergyLibraryObjectFieldMaps
        Dim myEFMs As New EnergyLibraryObjectFieldMaps(ClassName)
        Dim myFieldName As String
        Dim myAttributeName As String
        Dim myDataTypeName As String
        Dim myIsNullable As Boolean

        Dim mySql As String = "select ID, AttributeName, FieldName, DataTypeName, IsNullable from [EnergyLibraryObjectFieldMapping] where ObjectType = '" & Replace(ClassName, "'", "''") & "'"
        Dim dataset As DataSet = Dal.GetDataset(mySql, "MapTable")

        For Each dr As DataRow In dataset.Tables("MapTable").Rows
            myFieldName = dr.Field(Of String)("FieldName")
            myAttributeName = dr.Field(Of String)("AttributeName")
            myDataTypeName = dr.Field(Of String)("DataTypeName")
            ' Field(Of Boolean) throws InvalidCastException when IsNullable is null in a row, so
            ' every mapping row needs a value there.
            myIsNullable = dr.Field(Of Boolean)("IsNullable")

            myEFMs.AddMap(myAttributeName, myFieldName, myDataTypeName, myIsNullable)
        Next

        Return myEFMs
    End Function

#End Region

#Region " Methods to get entire tables of objects "

    Private Function GetTableNameForEnergyLibraryObjectType(ByVal ObjectType As EnergyLibraryObjectType) As String
        Dim mySql As String = "select TableName from [EnergyLibraryObjectTypeMapping] where ObjectType = '" & GetClassNameForEnergyLibraryObjectType(ObjectType) & "'"
        ' ExecuteScalar takes the first column of the first row, so only one TableName is used
        ' even if ObjectType repeats.
        Dim myResult = CStr(Dal.ExecuteScalar(mySql))
        Return myResult
    End Function

#Region " Generic Methods "

    ''' <summary>
    ''' Returns the raw rows for one ID without mapping them to an object; the result table is named
    ''' after the database table.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAsDataset(ByVal ObjectType As String, ByVal ID As Integer) As DataSet

        Dim myDataset As DataSet

        Dim myObjectTable As String = GetTableNameForEnergyLibraryObjectType(CType(System.Enum.Parse(GetType(EnergyLibraryObjectType), ObjectType), EnergyLibraryObjectType))
        Dim mySql As String = "select * from [" & myObjectTable & "] where ID = " & ID
        myDataset = Dal.GetDataset(mySql, myObjectTable)

        Return myDataset
    End Function

    Public Function GetEnergyLibraryObject(Of t As {EnergyLibraryObject, New})(ByVal ID As Integer) As t
        Return GetEnergyLibraryObject(Of t)(ID, IncludeTestObjectsOption.ExcludeTestObjects)
    End Function

    ''' <summary>
    ''' Loads the whole list (from Cache or the database) and filters it in memory. For example,
    ''' with cached IDs 3, 5 and 9, asking for 5 returns that object and asking for 4 returns
    ''' Nothing.
    ''' </summary>
    Public Function GetEnergyLibraryObject(Of t As {EnergyLibraryObject, New})(ByVal ID As Integer, ByVal IncludeTestObjects As IncludeTestObjectsOption) As t
        Dim myEloList As List(Of t) = GetEnergyLibraryObjectAll(Of t)(IncludeTestObjects)
        Dim myQuery = (From eloFrom In myEloList _
                                     Where eloFrom.ID = ID _
                                     Select eloFrom)

        If myQuery.Count > 0 Then
            Return myQuery(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' This parameterless overload returns every object, test objects included.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAll(Of t As {EnergyLibraryObject, New})() As List(Of t)
        Return GetEnergyLibraryObjectAll(Of t)(IncludeTestObjectsOption.IncludeAllObjects)
    End Function

    Public Function GetEnergyLibraryObjectAll(Of t As {EnergyLibraryObject, New})(ByVal IncludeTestObjects As IncludeTestObjectsOption) As List(Of t)

        Dim ds As DataSet = New DataSet
        Dim myTypeName As String = GetClassNameForEnergyLibraryObjectType(GetType(t))
        Dim myObjectList As List(Of t)

        ' A cache hit never rereads the table, so rows changed in the database after the first
        ' load are not seen by this factory.
        If _dictObjectCache.ContainsKey(myTypeName) Then
            myObjectList = CType(_dictObjectCache(myTypeName), List(Of t))
        Else
            myObjectList = New List(Of t)
            ' This overload does not use TypeMaps. A class with no mapping row gets Nothing here,
            ' and the TableName access on the next line then throws NullReferenceException.
            Dim myETM As EnergyLibraryObjectTypeMap = CreateEnergyLibraryObjectTypeMap(GetType(t))
            Dim mySql As String = "select * from [" & myETM.TableName & "]"
            Dim myType As String = myETM.ClassName

            ' The table is read back below under the same class name that is passed here.
            Me.Dal.FillDataset(ds, mySql, myType)

            For Each dr As DataRow In ds.Tables(myType).Rows
                ' Every object is created fresh through the New constraint and then filled column
                ' by column from its row.
                Dim myObject As t = Activator.CreateInstance(Of t)()
                Me.PopulateEnergyObjectFromDataRow(myObject, dr)
                myObjectList.Add(myObject)
            Next
            ' The cache keeps the unfiltered list, including test objects; filtering happens on
            ' each call below.
            _dictObjectCache.Add(myTypeName, myObjectList)
        End If

        ' ExcludeTestObjects and FilterOutTestObjects return a new list holding only objects whose
        ' IsTestObject is False.
        ' Any other option returns the cached list itself, so adding to or removing from it
        ' changes the cache.
        If IncludeTestObjects = IncludeTestObjectsOption.ExcludeTestObjects OrElse IncludeTestObjects = IncludeTestObjectsOption.FilterOutTestObjects Then
            Dim query = (From myObject In myObjectList _
                        Where myObject.IsTestObject = False _
                        Select myObject)
            Return New List(Of t)(query)
        Else
            Return myObjectList
        End If
    End Function

    ''' <summary>
    ''' Builds GetEnergyLibraryObjectAll(Of T) for Variable's runtime type and invokes the
    ''' overload taking IncludeTestObjects. MakeGenericMethod throws ArgumentException if that type does not
    ''' satisfy the EnergyLibraryObject and New constraints.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAllByVariable(ByVal Variable As Object, ByVal IncludeTestObjects As IncludeTestObjectsOption) As Object

        Dim methodinfo As System.Reflection.MethodInfo
        Dim types(0) As System.Type
        Dim genericListGetAllMethod As System.Reflection.MethodInfo = Me.GetType.GetMethod("GetEnergyLibraryObjectAll", New System.Type() {GetType(IncludeTestObjectsOption)})
        Dim returnList As Object

        types(0) = Variable.GetType
        methodinfo = genericListGetAllMethod.GetGenericMethodDefinition.MakeGenericMethod(types)
        returnList = methodinfo.Invoke(Me, New Object() {IncludeTestObjects})

        Return returnList
    End Function

    ''' <summary>
    ''' Gets the type by instantiating the named class. An unknown name makes NewObjectFromClassName
    ''' return Nothing, and variable.GetType then throws NullReferenceException.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAllByName(ByVal ClassName As String, ByVal IncludeTestObjects As IncludeTestObjectsOption) As Object

        Dim methodinfo As System.Reflection.MethodInfo
        Dim types(0) As System.Type
        Dim genericListGetAllMethod As System.Reflection.MethodInfo = Me.GetType.GetMethod("GetEnergyLibraryObjectAll", New System.Type() {GetType(IncludeTestObjectsOption)})
        Dim variable As Object = NewObjectFromClassName(ClassName)
        Dim returnList As Object

        types(0) = variable.GetType
        methodinfo = genericListGetAllMethod.GetGenericMethodDefinition.MakeGenericMethod(types)
        returnList = methodinfo.Invoke(Me, New Object() {IncludeTestObjects})

        Return returnList
    End Function

#End Region

#End Region

#Region " LinkObject-specific methods "

    ''' <summary>
    ''' Joins the cached utility list to the link rows for the city. The parameterless overload
    ''' passes IncludeAllObjects, so utilities flagged as test objects are kept.
    ''' </summary>
    Public Function GetUtilitiesInCity(CityID As Integer) As List(Of Utility)

        ' get all utilities
        Dim myUtilities As List(Of Utility) = GetEnergyLibraryObjectAll(Of Utility)()
        Dim myDataset As New DataSet

        ' get all objects in City Utilities Link object
        Dim mySql As String = "select * from [City Utility Links] where CityID = " & CityID
        ' The result table is named "UtilityID", and the LINQ query below reads it under that
        ' name.
        Me.Dal.FillDataset(myDataset, mySql, "UtilityID")
        ' Values stay as Object, so the comparison in the join below is late-bound rather than
        ' typed.
        Dim myRows = (From utility In myDataset.Tables("UtilityID") _
                      Select utility("UtilityID"))
        Dim myIDs As List(Of Object) = myRows.ToList

        ' find objects that match the City ID
        Dim query = From utilityFrom In myUtilities From x In myIDs _
                    Where utilityFrom.Id = x _
                    Select utilityFrom

        ' if any, return the object
        Return New List(Of Utility)(query)

    End Function

#End Region

#Region " Reflection-related methods "

    ''' <summary>
    ''' The class must sit directly in the AkWarmEnergyLibraryEntities namespace and have a public
    ''' parameterless constructor. Assembly.CreateInstance returns Nothing when no type has that
    ''' full name.
    ''' </summary>
    Private Function NewObjectFromClassName(ByVal ClassName As String) As Object
        Return ReflectionHelper.NewObjectFromClassName(ClassName)
    End Function

    ''' <summary>
    ''' Obtaining the type requires a throwaway instance, so the class's constructor runs once just
    ''' to build an empty List(Of T).
    ''' </summary>
    Private Function NewGenericListFromClassName(ByVal ClassName As String) As Object
        Dim myObject As Object = NewObjectFromClassName(ClassName)
        Dim myObjectType As Type = myObject.GetType
        Dim myGenericListType As Type = GetType(List(Of)).MakeGenericType(myObjectType)
        Dim mygenericListConstructor As System.Reflection.ConstructorInfo = myGenericListType.GetConstructor(System.Type.EmptyTypes)
        Dim myObjectList As Object = mygenericListConstructor.Invoke(Nothing)
        Return myObjectList
    End Function


#End Region

#Region " Populate EnergyObject from DataRow "

    ''' <summary>
    ''' Walks the row's columns rather than the map: columns without a field map are ignored, and
    ''' mapped fields missing from the row leave the object's members at their defaults. The type
    ''' map comes from the memoised TypeMaps; if the class has no mapping, FieldMap access throws.
    ''' </summary>
    Public Sub PopulateEnergyObjectFromDataRow(ByVal LibraryObject As EnergyLibraryObject, ByVal Row As DataRow)

        Dim myETM As EnergyLibraryObjectTypeMap = Me.GetEnergyLibraryObjectTypeMap(LibraryObject)
        Dim mapFields As EnergyLibraryObjectFieldMaps = myETM.FieldMap
        Dim myAttribute As String

        For Each Column As DataColumn In Row.Table.Columns
            If mapFields.FieldMapExists(Column.ColumnName) = True Then
                myAttribute = mapFields(Column.ColumnName)
                SafeUpdateAttribute(LibraryObject, myAttribute, Row(Column.ColumnName))
            End If
        Next

    End Sub

    ''' <summary>
    ''' DBNull leaves the member as the constructor set it. GetMember matches public members by
    ''' exact name, and zero or several matches (such as overloads) skip the update. SetValue does
    ''' no conversion, so a String value into an Integer property throws. Any exception is caught
    ''' and discarded, leaving the member unchanged.
    ''' </summary>
    Private Sub SafeUpdateAttribute(ByVal LibraryObject As EnergyLibraryObject, _
                                    ByVal AttributeName As String, ByVal Value As Object)

        Dim pInfo As Reflection.PropertyInfo
        Dim fInfo As Reflection.FieldInfo
        Dim Tinfo As System.Reflection.MemberInfo()
        Dim myType As Type = LibraryObject.GetType
        Dim cnt As Integer

        If IsDBNull(Value) = True Then

        Else
            Tinfo = myType.GetMember(AttributeName)
            cnt = Tinfo.Count
            If cnt = 1 Then
                Try
                    Select Case Tinfo(0).MemberType
                        Case Reflection.MemberTypes.Property
                            pInfo = myType.GetProperty(AttributeName)
                            ' Read-only properties are skipped rather than raising an error.
                            If pInfo.CanWrite = True Then
                                pInfo.SetValue(LibraryObject, Value, Nothing)
                            End If
                        Case Reflection.MemberTypes.Field
                            fInfo = myType.GetField(AttributeName)
                            fInfo.SetValue(LibraryObject, Value)

                    End Select
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

#End Region

#Region " Metadata update methods "

    ''' <summary>
    ''' Reads one row from each mapped table only to learn its column schema. For each column it
    ''' inserts a field map whose attribute name equals the column name when none exists for that
    ''' class and field; otherwise it refreshes DataTypeName. The insert does not set IsNullable, so
    ''' that column gets the database default.
    ''' </summary>
    Public Sub MetadataGenerateDefaultDatabaseFieldMaps()

        Const BLANK_FIELD_MAP As String = "insert into [@FieldMappingTable@](ObjectType, AttributeName, FieldName, DataTypeName) values ('@ClassName@', '@AttributeName@', '@FieldName@', '@DataTypeName@')"
        ' Matches rows by object type and FieldName, so only this class's field map gets the new
        ' DataTypeName.
        Const UPDATE_FIELD_MAP As String = "update [@FieldMappingTable@] set DataTypeName = '@DataTypeName@' where ObjectType = '@ClassName@' and FieldName = '@FieldName@'"

        Const VERIFY_EXISTENCE As String = "select AttributeName from [EnergyLibraryObjectFieldMapping] where ObjectType = '@ClassName@' and FieldName = '@FieldName@'"


        Dim mySelect As String
        Dim myDataset As DataSet
        Dim myClassTypeMap As EnergyLibraryObjectTypeMap
        Dim mySql As String
        Dim myDataTable As DataTable
        Dim myAttributeName As String
        Dim myClassList As List(Of EnergyLibraryObjectTypeMap) = GetAllEnergyLibraryObjectTypeMaps()

        For Each myClassTypeMap In myClassList
            mySelect = "select top 1 * from [" & myClassTypeMap.TableName & "]"
            myDataset = Dal.GetDataset(mySelect, myClassTypeMap.ClassName)
            myDataTable = myDataset.Tables(myClassTypeMap.ClassName)

            For Each column As DataColumn In myDataTable.Columns
                myAttributeName = VERIFY_EXISTENCE.Replace("@ClassName@", myClassTypeMap.ClassName)
                myAttributeName = myAttributeName.Replace("@FieldName@", column.ColumnName)
                ' With no mapping row, ExecuteScalar returns Nothing, which VB's late-bound
                ' comparison treats as equal to the empty string, so the insert branch is taken.
                If Dal.ExecuteScalar(myAttributeName) = "" Then
                    ' create blank field map for field
                    mySql = BLANK_FIELD_MAP.Replace("@FieldMappingTable@", ENERGY_LIBRARY_OBJECT_FIELD_MAPPING_TABLE)
                Else
                    mySql = UPDATE_FIELD_MAP.Replace("@FieldMappingTable@", ENERGY_LIBRARY_OBJECT_FIELD_MAPPING_TABLE)
                End If
                mySql = mySql.Replace("@ClassName@", myClassTypeMap.ClassName)
                mySql = mySql.Replace("@AttributeName@", column.ColumnName)
                mySql = mySql.Replace("@FieldName@", column.ColumnName)
                ' DataColumn.DataType.Name gives framework names such as Int32 or String;
                ' CodeDatatypeName later turns Int16 and Int32 into VB keywords.
                mySql = mySql.Replace("@DataTypeName@", column.DataType.Name)
                Dal.ExecuteNonQuery(mySql)
            Next
        Next

    End Sub

#End Region

End Class

''' <summary>
''' Holds one column-to-member mapping and produces code-generation text for a member declaration
''' and a property.
''' </summary>
Public Class EnergyLibraryObjectFieldMap

#Region " Local Variables "

    Private _className As String
    Private _fieldName As String
    Private _attributeName As String
    Private _databaseDatatypeName As String
    ''' <summary>
    ''' Decides whether CodeDatatypeName wraps the type in Nullable(Of ...).
    ''' </summary>
    Private _isNullable As Boolean

#End Region

#Region " Constructor "

    Public Sub New(ByVal ClassName As String, ByVal FieldName As String, ByVal AttributeName As String, ByVal DatabaseDatatypeName As String, ByVal IsNullable As Boolean)
        _className = ClassName
        _fieldName = FieldName
        _attributeName = AttributeName
        _databaseDatatypeName = DatabaseDatatypeName
        _isNullable = IsNullable
    End Sub

#End Region

#Region " Properties "


    Public ReadOnly Property ClassName() As String
        Get
            Return _className
        End Get
    End Property

    Public ReadOnly Property FieldName() As String
        Get
            Return _fieldName
        End Get
    End Property

    Public ReadOnly Property AttributeName() As String
        Get
            Return _attributeName
        End Get
    End Property

    Public ReadOnly Property DatabaseDatatypeName() As String
        Get
            Return _databaseDatatypeName
        End Get
    End Property

    ''' <summary>
    ''' Converts a database datatype into a .NET datatype.  
    ''' </summary>
    Public ReadOnly Property CodeDatatypeName() As String
        Get
            Dim myResult As String

            ' For example, "Int32" with IsNullable True yields "Nullable(Of Integer)", and
            ' "Double" with IsNullable False yields "Double".
            If _isNullable = True Then
                myResult = "Nullable(Of %T%)"
            Else
                myResult = "%T%"
            End If
            myResult = myResult.Replace("%T%", ConvertDatabaseToCodeDatatypeName(_databaseDatatypeName))

            Return myResult
        End Get

    End Property

    ''' <summary>Returns a string containing the name to use for the private member in code generation.</summary>
    Public ReadOnly Property CodePrivateMemberName() As String
        Get
            Dim myResult As String

            ' Lowercases only the first character and prefixes an underscore, so "HeatingValue"
            ' becomes "_heatingValue". An empty AttributeName makes Substring throw
            ' ArgumentOutOfRangeException.
            myResult = "_" & AttributeName.Substring(0, 1).ToLower & AttributeName.Substring(1)
            Return myResult
        End Get

    End Property

    ''' <summary>Returns a string containing the line of code necessary to declare the private member</summary>
    Public ReadOnly Property CodePrivateMemberText() As String
        Get
            Dim myResult As String

            ' Gives one tab-indented line without a trailing newline, for example "Private
            ' _heatingValue As Nullable(Of Double)" after the tab.
            myResult = vbTab & "Private " & CodePrivateMemberName & " As " & CodeDatatypeName
            Return myResult
        End Get
    End Property

    ''' <summary>Returns a string containing the public property text for code generation.</summary>
    Public ReadOnly Property CodePublicPropertyText() As String
        Get
            Dim myResult As New StringBuilder

            ' Emits eight lines, each ended by AppendLine, for a property backed by
            ' CodePrivateMemberName. It is meant to be used alongside CodePrivateMemberText, which
            ' declares that member.
            myResult.AppendLine(vbTab & "Public Property " & AttributeName & "() As " & CodeDatatypeName)
            myResult.AppendLine(vbTab & vbTab & "Get")
            myResult.AppendLine(vbTab & vbTab & vbTab & "Return " & CodePrivateMemberName)
            myResult.AppendLine(vbTab & vbTab & "End Get")
            myResult.AppendLine(vbTab & vbTab & "Set(ByVal value As " & CodeDatatypeName & ")")
            myResult.AppendLine(vbTab & vbTab & vbTab & CodePrivateMemberName & " = value")
            myResult.AppendLine(vbTab & vbTab & "End Set")
            myResult.AppendLine(vbTab & "End Property")
            Return myResult.ToString

        End Get

    End Property

    Private Function ConvertDatabaseToCodeDatatypeName(ByVal DatabaseDatatypeName As String) As String
        Dim myResult As String

        ' Matching is exact and case-sensitive. Only Int16 and Int32 are translated; every other
        ' name, such as Double or String, is returned unchanged.
        Select Case DatabaseDatatypeName
            Case "Int16"
                myResult = "Short"
            Case "Int32"
                myResult = "Integer"
            Case Else
                myResult = DatabaseDatatypeName

        End Select

        Return myResult
    End Function


#End Region



End Class
