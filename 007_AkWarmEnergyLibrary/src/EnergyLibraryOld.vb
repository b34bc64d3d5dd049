Imports AkWarmEnergyLibraryEntities

''' <summary>
''' Front end that builds an EnergyLibraryObjectFactory over an Access database adapter and
''' forwards every query to it.
''' </summary>
Public Class EnergyLibraryOld


    Private _objectFactory As EnergyLibraryObjectFactory


    ''' <summary>
    ''' Connects through AccessAdapter. The factory's cache is filled up front only when
    ''' CacheOptions is PrePopulateCache, and any other value skips that step.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal CacheOptions As LibraryEnumerations.LibraryCacheOptions)
        Dim Dal As IDatabaseAdapter

        Dal = New AccessAdapter(ConnectionString)

        InitializeObjectFactory(Dal)

        If CacheOptions = LibraryEnumerations.LibraryCacheOptions.PrePopulateCache Then
            _objectFactory.PrePopulateCache()

        End If

    End Sub

    ''' <summary>
    ''' Same as the other constructor, except that it always prepopulates the cache.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        Dim Dal As IDatabaseAdapter

        Dal = New AccessAdapter(ConnectionString)

        InitializeObjectFactory(Dal)
        _objectFactory.PrePopulateCache()

    End Sub

    ''' <summary>
    ''' Creates the factory only once and passes this library to it, so the factory can refer
    ''' back to its owner.
    ''' </summary>
    Private Sub InitializeObjectFactory(ByVal DataAccessLayer As IDatabaseAdapter)

        If _objectFactory Is Nothing Then
            _objectFactory = New EnergyLibraryObjectFactory(Me, DataAccessLayer)

        End If

    End Sub

    ''' <summary>
    ''' Set by both constructors, so every forwarding method below can rely on it.
    ''' </summary>
    Public ReadOnly Property ObjectFactory() As EnergyLibraryObjectFactory
        Get
            Return _objectFactory
        End Get
    End Property

    Public Function GetEnergyLibraryObjectAsDataset(ByVal ObjectType As String, ByVal ID As Integer) As DataSet
        Return ObjectFactory.GetEnergyLibraryObjectAsDataset(ObjectType, ID)
    End Function

    Public Function GetEnergyLibraryObject(Of t As {New, EnergyLibraryObject})(ByVal ID As Integer, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As t
        Return ObjectFactory.GetEnergyLibraryObject(Of t)(ID, IncludeTestObjects)
    End Function

    ''' <summary>
    ''' Passes no test-object option, so the factory's own overload decides the filtering.
    ''' </summary>
    Public Function GetEnergyLibraryObject(Of t As {New, EnergyLibraryObject})(ByVal ID As Integer) As t
        Return ObjectFactory.GetEnergyLibraryObject(Of t)(ID)
    End Function

    Public Function GetEnergyLibraryObjectAll(Of t As {New, EnergyLibraryObject})() As List(Of t)
        Return ObjectFactory.GetEnergyLibraryObjectAll(Of t)()

    End Function

    Public Function GetEnergyLibraryObjectAll(Of t As {New, EnergyLibraryObject})(ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As List(Of t)
        Return ObjectFactory.GetEnergyLibraryObjectAll(Of t)(IncludeTestObjects)

    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object, because the element type is known
    ''' only at run time.
    ''' </summary>
    Public Function GetEnergyLibraryObjectAllByName(ByVal ClassName As String, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Return ObjectFactory.GetEnergyLibraryObjectAllByName(ClassName, IncludeTestObjects)
    End Function

    Public Function GetEnergyLibraryObjectAllByVariable(ByVal Variable As Object, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Return ObjectFactory.GetEnergyLibraryObjectAllByVariable(Variable, IncludeTestObjects)
    End Function

    Public Function GetUtilitiesInCity(ByVal CityID As Integer) As List(Of Utility)

        Return ObjectFactory.GetUtilitiesInCity(CityID)

    End Function

    Public Sub MetadataGenerateDefaultDatabaseFieldMaps()
        ObjectFactory.MetadataGenerateDefaultDatabaseFieldMaps()

    End Sub

#Region "Sort Trash"
    ''' <summary>
    ''' Compares Name values with the string operators and returns 1, -1 or 0 for ascending
    ''' order; for example, "Coal" against "Oil" gives -1.
    ''' </summary>
    Public Function SortEnergyLibraryObjectsByName(ByVal x As AkWarmEnergyLibraryEntities.EnergyLibraryObject, ByVal y As AkWarmEnergyLibraryEntities.EnergyLibraryObject)
        If x.Name > y.Name Then
            Return 1
        ElseIf x.Name < y.Name Then
            Return -1
        Else
            Return 0
        End If
    End Function

#End Region
End Class
