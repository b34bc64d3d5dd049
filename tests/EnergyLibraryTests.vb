' Round-trips a small energy library through a saved file and checks the lookups made on it:
' fetching by ID, listing a class, utilities linked to a city, hiding records flagged as test
' objects, and filtering and ordering by text clauses. SavedLibrary writes and loads a fresh file
' for each test, so the tests share no library.
Imports System.IO
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports Xunit

Public Class EnergyLibraryTests
    Private Shared Function NewUtility(ByVal id As Integer, ByVal name As String, Optional ByVal isTest As Boolean = False) As Utility
        Return New Utility With {.ID = id, .Name = name, .Type = Utility.UTILITY_ELECTRIC, .Rate1 = 0.2F, .IsTestObject = isTest}
    End Function

    ''' <summary>Writes a library of utilities and city links through SaveCache and loads it as the program does.</summary>
    Private Shared Function SavedLibrary() As EnergyLibrary
        Dim source As New EnergyLibrary()
        ' Utilities are added out of ID and name order, and ID 2 is flagged as a test object, so
        ' ordering, filtering and test-object hiding each have something to prove.
        source.ObjectFactory.Cache.Add("Utility", New List(Of Utility) From {NewUtility(3, "Zeta Power"), NewUtility(1, "Alpha Electric"), NewUtility(2, "Test Utility", True), NewUtility(4, "Far Away Power")})
        source.ObjectFactory.Cache.Add("CityUtilityLink", New List(Of CityUtilityLink) From {
            New CityUtilityLink With {.ID = 1, .CityId = 7, .UtilityId = 1},
            New CityUtilityLink With {.ID = 2, .CityId = 7, .UtilityId = 3},
            New CityUtilityLink With {.ID = 3, .CityId = 8, .UtilityId = 4}})
        ' A new GUID name gives each call its own file.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".lib")
        source.ObjectFactory.SaveCache(file)
        Return New EnergyLibrary(file)
    End Function

    <Fact>
    Public Sub Saved_library_file_reads_back_the_same_records()
        Dim loaded = SavedLibrary()
        Dim utility = loaded.GetEnergyLibraryObject(Of Utility)(1)
        Assert.Equal("Alpha Electric", utility.Name)
        Assert.Equal(0.2F, utility.Rate1)
        Assert.Equal(3, loaded.GetEnergyLibraryObjectAll(Of CityUtilityLink)().Count)
    End Sub

    <Fact>
    Public Sub Utilities_in_city_are_the_linked_ones_only()
        ' City 7 links utilities 1 and 3, while utility 4 belongs to city 8 and must not appear.
        ' Sorting the names makes the check independent of return order.
        Dim names = SavedLibrary().GetUtilitiesInCity(7).Select(Function(u) u.Name).OrderBy(Function(n) n).ToList()
        Assert.Equal({"Alpha Electric", "Zeta Power"}, names)
    End Sub

    <Fact>
    Public Sub Test_objects_are_left_out_unless_asked_for()
        Dim loaded = SavedLibrary()
        ' Four utilities were saved, but one is a test object, so the default listing gives 3 and
        ' the lookup of ID 2 gives Nothing.
        Assert.Equal(3, loaded.GetEnergyLibraryObjectAll(Of Utility)().Count)
        Assert.Null(loaded.GetEnergyLibraryObject(Of Utility)(2))
        Assert.Equal(4, loaded.GetEnergyLibraryObjectAll(Of Utility)(AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption.IncludeTestObjects).Count)
    End Sub

    <Fact>
    Public Sub GetEnergyLibraryObjects_applies_where_and_order()
        ' IDs 2, 3 and 4 pass "ID > 1", and test object 2 is left out, which leaves Far Away Power
        ' before Zeta Power by name.
        Dim found As List(Of Utility) = SavedLibrary().GetEnergyLibraryObjects("Utility", "ID > 1", "Name")
        Assert.Equal({"Far Away Power", "Zeta Power"}, found.Select(Function(u) u.Name).ToList())
    End Sub
End Class
