Imports System.Linq.Dynamic
Imports AkWarmEnergyLibraryEntities
''' <summary>
''' Every retrieval call is passed straight to the EnergyLibraryXmlFactory held in _objectFactory,
''' which is built once per instance by a constructor.
''' </summary>
Public Class EnergyLibrary
    Private _objectFactory As EnergyLibraryXmlFactory
    Private _FileName As String = ""

    ' ReadOnly Property FileName defined here because
    ' it cannot be set by user.
    ReadOnly Property FileName() As String
        Get
            Return _FileName
        End Get
    End Property

    ' Class constructor
    Public Sub New()
        ' This constructor passes no file name to the factory, so FileName stays an empty string.
        If _objectFactory Is Nothing Then
            _objectFactory = New EnergyLibraryXmlFactory(Me)
        End If
    End Sub

    ''' <summary>
    ''' The file name is stored first so FileName reports it, and then a factory is built for that
    ''' file.
    ''' </summary>
    Public Sub New(ByVal fname As String)
        _FileName = fname
        InitializeObjectFactory(fname)
    End Sub

    Private Sub InitializeObjectFactory(ByVal fname As String)
        ' The factory is created only once, and a later call keeps the existing one.
        If _objectFactory Is Nothing Then
            _objectFactory = New EnergyLibraryXmlFactory(Me, fname)
        End If
    End Sub

    ReadOnly Property ObjectFactory() As EnergyLibraryXmlFactory
        Get
            Return _objectFactory
        End Get
    End Property


    Function GetEnergyLibraryObject(Of t As {New, EnergyLibraryObject})(ByVal ID As Integer, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As t
        Return ObjectFactory.GetEnergyLibraryObject(Of t)(ID, IncludeTestObjects)
    End Function

    Function GetEnergyLibraryObject(Of t As {New, EnergyLibraryObject})(ByVal ID As Integer) As t
        Return ObjectFactory.GetEnergyLibraryObject(Of t)(ID)
    End Function

    Function GetEnergyLibraryObjectAll(Of t As {New, EnergyLibraryObject})() As List(Of t)
        Return ObjectFactory.GetEnergyLibraryObjectAll(Of t)()
    End Function

    Function GetEnergyLibraryObjectAll(Of t As {New, EnergyLibraryObject})(ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption) As List(Of t)
        Return ObjectFactory.GetEnergyLibraryObjectAll(Of t)(IncludeTestObjects)
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is Object and callers use it late bound.
    ''' </summary>
    Function GetEnergyLibraryObjectAllByName(ByVal ClassName As String, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Return ObjectFactory.GetEnergyLibraryObjectAllByName(ClassName, IncludeTestObjects)
    End Function

    Function GetEnergyLibraryObjectAllByVariable(ByVal Variable As Object, ByVal IncludeTestObjects As AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption)
        Return ObjectFactory.GetEnergyLibraryObjectAllByVariable(Variable, IncludeTestObjects)
    End Function

    Public Function GetUtilitiesInCity(ByVal CityID As Integer) As List(Of Utility)
        Return ObjectFactory.GetUtilitiesInCity(CityID)
    End Function

    ''' <summary>
    ''' Returns 1, -1 or 0 in the shape a Comparison delegate expects. For example, "Boiler" against
    ''' "Furnace" gives -1, so "Boiler" sorts first.
    ''' </summary>
    Function SortEnergyLibraryObjectsByName(ByVal x As EnergyLibraryObject, ByVal y As EnergyLibraryObject)
        If x.Name > y.Name Then
            Return 1
        ElseIf x.Name < y.Name Then
            Return -1
        Else
            Return 0
        End If
    End Function

    Function GetEnergyLibraryObjects(ByVal ClassName As String, Optional ByVal WhereClause As String = "", Optional ByVal OrderBy As String = "")
        ' Test objects are always left out here. Callers that need them use the overloads taking
        ' IncludeTestObjectsOption.
        Dim LibraryObjects = GetEnergyLibraryObjectAllByName(ClassName, AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption.FilterOutTestObjects)
        SortAndFilterList(LibraryObjects, WhereClause, OrderBy)
        Return LibraryObjects
    End Function
    ''' <summary>
    ''' The list is passed ByRef because filtering and sorting build new lists. The caller's
    ''' variable ends up pointing at a new List(Of T), and the original list object is left
    ''' unchanged.
    ''' </summary>
    Public Sub SortAndFilterList(Of T)(ByRef theList As List(Of T), Optional ByVal theWhereClause As String = "", Optional ByVal theOrderByClause As String = "")
        ' An empty clause skips that step. Filtering runs before ordering, so only the kept items
        ' are sorted.
        If theWhereClause <> "" Then
            ' Dynamic LINQ parses the clause text at run time, so a malformed clause or unknown
            ' member raises an exception here rather than at compile time.
            theList = System.Linq.Dynamic.DynamicQueryable.Where(theList.AsQueryable, theWhereClause).ToList
        End If
        If theOrderByClause <> "" Then

            ' The order text uses Dynamic LINQ syntax, e.g. "Name descending" sorts by Name from Z
            ' to A.
            theList = theList.AsQueryable.OrderBy(theOrderByClause).ToList
        End If
    End Sub

End Class
