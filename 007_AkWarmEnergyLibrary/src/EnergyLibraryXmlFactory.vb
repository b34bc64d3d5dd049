Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports AkWarmEnergyLibraryEntities

''' <summary>
''' Keeps every library object list in one in-memory dictionary keyed by class name, which is read
''' from or written to a file; every Get method reads that dictionary, so load a file or assign
''' Cache before fetching objects.
''' </summary>
Public Class EnergyLibraryXmlFactory

    Private Const ENERGY_LIBRARY_OBJECT_TYPE_MAPPING_TABLE As String = "EnergyLibraryObjectTypeMapping"
    Private Const ENERGY_LIBRARY_OBJECT_FIELD_MAPPING_TABLE As String = "EnergyLibraryObjectFieldMapping"
    Private Const IS_TEST_OBJECT_FIELD As String = "IsTestObject"
    Private Const IS_TEST_OBJECT As String = "TRUE"
    Private _energyLibrary As EnergyLibrary

    Private _dal As IDatabaseAdapter

    Private _typeMaps As Dictionary(Of String, EnergyLibraryObjectTypeMap)

    ''' <summary>
    ''' Dictionary from a short class name such as "Utility" to that class's object list;
    ''' LoadFromCache and the Cache setter replace it as a whole.
    ''' </summary>
    Private _sdObjectCache As SerializableObjectDictionary(Of String)

    ''' <summary>
    ''' Starts with an empty cache; call LoadFromCache or set Cache before reading objects.
    ''' </summary>
    Public Sub New(ByVal Library As EnergyLibrary)
        InitializeFactory(Library)

    End Sub

    ''' <summary>
    ''' Expects a file written with SaveCache's defaults, so both compressed and encrypted.
    ''' </summary>
    Public Sub New(ByVal Library As EnergyLibrary, ByVal Filename As String)
        InitializeFactory(Library)
        InitializeLibraryCache(Filename, True, True)
    End Sub

    ''' <summary>
    ''' Uncompress and Decrypt must match the Compress and Encrypt flags used when the file was
    ''' saved, or the stream that reaches the serializer is not the XML that was written.
    ''' </summary>
    Public Sub New(ByVal Library As EnergyLibrary, ByVal Filename As String, ByVal Uncompress As Boolean, ByVal Decrypt As Boolean)
        InitializeFactory(Library)
        InitializeLibraryCache(Filename, Uncompress, Decrypt)
    End Sub

    ''' <summary>
    ''' Must run before any load, because LoadFromCache builds its XmlSerializer from the runtime
    ''' type of the cache, which needs a cache that is not Nothing.
    ''' </summary>
    Private Sub InitializeFactory(ByVal Library As EnergyLibrary)
        _energyLibrary = Library
        _sdObjectCache = New SerializableObjectDictionary(Of String)

    End Sub

    Private Sub InitializeLibraryCache(ByVal Filename As String, ByVal Uncompress As Boolean, ByVal Decrypt As Boolean)
        LoadFromCache(Filename, Uncompress, Decrypt)

    End Sub

    ''' <summary>
    ''' Serializes the whole cache to XML in memory, optionally compresses and then encrypts it, and
    ''' writes the bytes to Filename. FileMode.Create overwrites an existing file. LoadFromCache
    ''' undoes the steps in reverse order.
    ''' </summary>
    Public Sub SaveCache(ByVal Filename As String, Optional ByVal Compress As Boolean = True, Optional ByVal Encrypt As Boolean = True)
        'serialize object cache
        Dim fs As FileStream = Nothing

        Dim xmlStream As New MemoryStream
        Dim sw As StreamWriter = Nothing
        Dim xs As XmlSerializer
        Try
            xs = New XmlSerializer(_sdObjectCache.GetType)
            sw = New StreamWriter(xmlStream)

            Dim arrByte As Byte()

            Dim xn As New XmlSerializerNamespaces

            ' Mapping the empty prefix to the empty namespace stops XmlSerializer adding the
            ' default xsi and xsd declarations to the root element.
            xn.Add("", "")

            xs.Serialize(sw, _sdObjectCache, xn)

            ' Compression runs before encryption, and LoadFromCache reverses this by decrypting
            ' first.
            If Compress Then
                xmlStream = CompressionHelper.GZipCompressLibrary(xmlStream)

            End If

            If Encrypt Then
                xmlStream = CompressionHelper.XorEncryptStream(xmlStream)

            End If

            fs = New FileStream(Filename, FileMode.Create)

            ReDim arrByte(xmlStream.Length - 1)

            arrByte = xmlStream.ToArray

            fs.Write(arrByte, 0, arrByte.Length)

        Catch ex As Exception
            ' Any failure goes to the caller, and the Finally block still closes the writer and
            ' the file.
            Throw ex
        Finally
            If Not sw Is Nothing Then
                sw.Close()
            End If

            If Not fs Is Nothing Then
                fs.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens Filename read-only, optionally decrypts and then decompresses it, and deserializes the
    ''' result as the new cache. The cache is assigned only after Deserialize returns, so a missing
    ''' file or bad data throws and leaves the previous cache in place.
    ''' </summary>
    Public Sub LoadFromCache(ByVal Filename As String, Optional ByVal Uncompress As Boolean = True, Optional ByVal Decrypt As Boolean = True)
        Dim fs As FileStream = Nothing
        Dim xmlStream As MemoryStream = Nothing
        Dim libraryStream As Stream = Nothing

        Try
            ' Built from the current cache's type, so the file must hold a serialized
            ' SerializableObjectDictionary(Of String).
            Dim xs As XmlSerializer = New XmlSerializer(_sdObjectCache.GetType)

            fs = New FileStream(Filename, FileMode.Open, FileAccess.Read)
            libraryStream = fs

            If Decrypt Then
                ' SaveCache applied this same call last, after compression, so it runs first here.
                xmlStream = CompressionHelper.XorEncryptStream(libraryStream)
                libraryStream = xmlStream

            End If

            If Uncompress Then
                xmlStream = CompressionHelper.GZipDecompressLibrary(libraryStream)
                libraryStream = xmlStream

            End If

            ' Deserialize returns Object, and the late-bound assignment throws if the file held
            ' some other type.
            _sdObjectCache = xs.Deserialize(libraryStream)


        Catch ex As Exception
            Throw ex
        Finally
            If Not fs Is Nothing Then
                fs.Close()
            End If


        End Try


    End Sub


    Private ReadOnly Property Library As EnergyLibrary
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
    ''' Lets callers read or swap the whole dictionary, and a swapped-in dictionary is what the Get
    ''' methods and SaveCache use from then on.
    ''' </summary>
    Public Property Cache As SerializableObjectDictionary(Of String)
        Get
            Return _sdObjectCache
        End Get
        Set(value As SerializableObjectDictionary(Of String))
            _sdObjectCache = value
        End Set
    End Property

    Private Function GetClassNameForEnergyLibraryObjectType(ByVal ObjectType As AkWarmEnergyLibraryEntities.LibraryEnumerations.EnergyLibraryObjectType) As String
        Return System.Enum.GetName(GetType(AkWarmEnergyLibraryEntities.LibraryEnumerations.EnergyLibraryObjectType), ObjectType)
    End Function

    ''' <summary>
    ''' Returns the short type name without its namespace, so GetType(Utility) gives "Utility", the
    ''' key for the cache lookup.
    ''' </summary>
    Private Function GetClassNameForEnergyLibraryObjectType(ByVal Type As Type) As String

        Return Type.Name

    End Function


    Public Function GetEnergyLibraryObject(Of t As {EnergyLibraryObject, New})(ByVal ID As Integer) As t
        Return GetEnergyLibraryObject(Of t)(ID, 0)

    End Function

    ''' <summary>
    ''' Gets the full list for t through GetEnergyLibraryObjectAll, with the same test-object
    ''' filtering, and then scans it for the ID. When IDs repeat, the first match in list order is
    ''' returned; when nothing matches, the result is Nothing.
    ''' </summary>
    Public Function GetEnergyLibraryObject(Of t As {EnergyLibraryObject, New})(ByVal ID As Integer, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As t
        Dim results As IEnumerable(Of t)

        'get all energy library objects of the given type
        Dim eloList As List(Of t) = GetEnergyLibraryObjectAll(Of t)(IncludeTestObjects)

        'find the library object whose ID matches the given ID
        results = From eloFrom In eloList _
            Where eloFrom.ID = ID _
            Select eloFrom


        'return the queried item if it is found; otherwise return Nothing
        If results.Count > 0 Then
            Return results(0)
        Else
            Return Nothing
        End If

    End Function

    Public Function GetEnergyLibraryObjectAll(Of t As {EnergyLibraryObject, New})() As List(Of t)
        Return GetEnergyLibraryObjectAll(Of t)(AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption.ExcludeTestObjects)

    End Function

    ''' <summary>
    ''' Reads the list stored under t's short class name. Unless the option is exactly
    ''' IncludeTestObjects, it returns a new list without the entries whose IsTestObject is True, so
    ''' any other option value filters.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAll(Of t As {EnergyLibraryObject, New})(ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As List(Of t)
        Dim dsObject As New DataSet

        Dim strClassName As String = GetClassNameForEnergyLibraryObjectType(GetType(t))

        Dim eloList As List(Of t)
        'Get the type from a created EmptyList because when information is read from cache the T Type information is lost
        'the EmptyList, being created now, carries over the Type information from the generic method call.
        Dim typEloList As System.Type = GenericHelper.NewGenericListFromType(GetType(t)).GetType

        ' The cached value is converted to List(Of t) late-bound, so the list stored under this
        ' name must really have element type t.
        eloList = _sdObjectCache(strClassName)

        If IncludeTestObjects <> AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption.IncludeTestObjects Then
            Dim results As IEnumerable(Of t)

            results = From myObject In eloList _
            Where myObject.IsTestObject = False _
            Select myObject
            ' The filtered results are copied into a new list, separate from the one held in the
            ' cache.
            Return New List(Of t)(results)

        Else
            ' The unfiltered case returns the lookup result as it is, with no copy made here.
            Return eloList

        End If

    End Function


    ''' <summary>
    ''' Takes t from the runtime type of Variable, so passing any Utility returns the Utility list.
    ''' Reflection closes the GetEnergyLibraryObjectAll overload that takes the option over that type,
    ''' so the result follows IncludeTestObjects. A Variable of Nothing throws at GetType.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAllByVariable(ByVal Variable As Object, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Dim mi As MethodInfo
        Dim myTypes As Type()


        ' The option type selects the overload with one parameter, which is why Invoke passes
        ' IncludeTestObjects as the argument.
        mi = Me.GetType.GetMethod("GetEnergyLibraryObjectAll", {GetType(AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)})

        myTypes = {Variable.GetType}

        Dim returnList As Object
        Dim methodinfo As MethodInfo
        methodinfo = mi.GetGenericMethodDefinition.MakeGenericMethod(myTypes)

        returnList = methodinfo.Invoke(Me, New Object() {IncludeTestObjects})
        Return returnList

    End Function

    ''' <summary>
    ''' Works like GetEnergyLibraryObjectAllByVariable, but gets the type from a sample instance
    ''' that ReflectionHelper builds from ClassName.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAllByName(ByVal ClassName As String, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Dim mi As MethodInfo
        Dim myTypes As Type()

        mi = Me.GetType.GetMethod("GetEnergyLibraryObjectAll", {GetType(AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)})

        Dim varSample As Object = ReflectionHelper.NewObjectFromClassName(ClassName)
        myTypes = {varSample.GetType}

        Dim returnList As Object
        Dim methodinfo As MethodInfo
        methodinfo = mi.GetGenericMethodDefinition.MakeGenericMethod(myTypes)

        returnList = methodinfo.Invoke(Me, New Object() {IncludeTestObjects})
        Return returnList

    End Function


    ''' <summary>
    ''' Pairs every utility with every city-utility link and keeps the utilities whose ID matches a
    ''' link for CityID. With links (city 5, utility 1), (5, 2) and (7, 1), CityID 5 yields
    ''' utilities 1 and 2. A utility linked twice to the same city appears twice, and both lists
    ''' leave out test objects.
    ''' </summary>
    Public Function GetUtilitiesInCity(ByVal CityID As Integer) As List(Of Utility)

        Dim lUtility As List(Of Utility) = GetEnergyLibraryObjectAll(Of Utility)()


        Dim lCityUtilityLink As List(Of CityUtilityLink) = GetEnergyLibraryObjectAll(Of CityUtilityLink)()

        Dim results = (From x In lUtility _
        From y In lCityUtilityLink _
        Where x.ID = y.UtilityId And y.CityId = CityID _
        Select x)

        Return results.ToList

    End Function

End Class
