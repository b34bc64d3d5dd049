' Checks the shipped energy library file against the records that lookups depend on. It tests that
' the newest file is the one chosen, each city has weather and both utility types, each record
' class loads, fixed IDs exist, each fuel has equipment lists, and each window make-up has a
' U-value. The library is loaded once into a shared field and queried by every test.
Imports System.IO
Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports Xunit

''' <summary>
''' The energy library that the build writes from 004_AkWarmUI/LibraryFiles/*.xml into
''' LibraryFiles beside the program and beside these tests.
''' </summary>
Public Class LibraryFileTests
    ''' <summary>
    ''' Shared read-only fields are set once, before the first test in this class runs, so all tests
    ''' query the same loaded library.
    ''' </summary>
    Private Shared ReadOnly Newest As LibraryUtil.EnergyLibraryInfo = LibraryUtil.NewestEnergyLibrary()
    Private Shared ReadOnly Shipped As New EnergyLibrary(Newest.FileName)

    <Fact>
    Public Sub Newest_library_is_the_shipped_file_with_the_records_looked_up_by_fixed_ID()
        ' The textual maximum of the *.lib paths is used, so the newest file is the one whose name
        ' sorts last.
        Assert.Equal(Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LibraryFiles"), "*.lib").Max(), Newest.FileName)
        ' A cooling system is accepted only with a library dated after 2010-03-24.
        Assert.True(Newest.LibDate > New DateTime(2010, 3, 24))
        Assert.NotNull(Shipped.GetEnergyLibraryObject(Of RatingInfo)(1))
        Assert.NotNull(Shipped.GetEnergyLibraryObject(Of MiscellaneousInformation)(1))
        Dim months = Shipped.GetEnergyLibraryObjectAll(Of MonthlyWeatherItem)()
        Dim cities = Shipped.GetEnergyLibraryObjectAll(Of City)()
        Assert.True(cities.Count >= 2)
        For Each city In cities
            Assert.NotNull(Shipped.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Weather)(city.WeatherID))
            ' Each city's weather must have months 1 to 12 exactly once each. A missing or
            ' duplicated month fails the sequence comparison.
            Assert.Equal(Enumerable.Range(1, 12), months.Where(Function(m) m.WeatherID = city.WeatherID).Select(Function(m) m.Month).OrderBy(Function(m) m))
            Dim types = Shipped.GetUtilitiesInCity(city.ID).Select(Function(u) CInt(u.Type)).Distinct().OrderBy(Function(t) t)
            ' The distinct, sorted types must be exactly electric and gas, so a city with only one
            ' kind, or with a third kind, fails.
            Assert.Equal({Utility.UTILITY_ELECTRIC, Utility.UTILITY_GAS}, types)
        Next
    End Sub

    ''' <summary>A class with no key throws KeyNotFoundException on its first lookup.</summary>
    <Fact>
    Public Sub Every_record_class_has_its_list()
        ' Lists records by class name for each enum member, so each record type named there must
        ' load.
        For Each name In [Enum].GetNames(GetType(AkWarmEnergyLibraryEntities.LibraryEnumerations.EnergyLibraryObjectType))
            Assert.NotNull(Shipped.GetEnergyLibraryObjects(name))
        Next
        Assert.Empty(Shipped.GetEnergyLibraryObjectAll(Of Password)())
    End Sub

    <Fact>
    Public Sub IDs_that_the_code_hard_codes_are_there()
        Dim missing As New List(Of String)
        Check(Of MiscellaneousImprovement)({4, 500, 501, 502, 700, 701, 702, 703}, missing)
        Check(Of Insulation)({1, 2, 5, 9, 10, 18, 49}, missing)
        Check(Of Framing)({3, 4}, missing)
        Check(Of Door)({32}, missing)
        Check(Of ShellType)(Enumerable.Range(0, 10), missing)
        Check(Of FuelEscalation)(Enumerable.Range(1, 30), missing)
        Check(Of FuelInformation)({1, 2, 3, 4, 5, 6, 7, 8, 101}, missing)
        Assert.Empty(missing)
    End Sub

    Private Shared Sub Check(Of T As {EnergyLibraryObject, New})(ByVal ids As IEnumerable(Of Integer), ByVal missing As List(Of String))
        ' Each ID whose lookup returns Nothing is added as "TypeName id", so one run reports every
        ' gap instead of stopping at the first.
        missing.AddRange(From id In ids Where Shipped.GetEnergyLibraryObject(Of T)(id) Is Nothing Select GetType(T).Name & " " & id)
    End Sub

    ''' <summary>The heater dialogs and replacement lists offer the records of the fuel's category.</summary>
    <Fact>
    Public Sub Every_fuel_has_equipment_and_replacements()
        ' Fuel values above 0 and below Special_Hydro are checked. For each one, the four
        ' equipment classes are queried for active rows whose EquipTypeID is the fuel's category,
        ' and each empty result is reported as "class fuel".
        Dim empty = From fuel In [Enum].GetValues(GetType(HomeInputs.FuelType)).Cast(Of HomeInputs.FuelType)()
                    Where fuel > 0 AndAlso fuel < HomeInputs.FuelType.Special_Hydro
                    From cls In {"SpaceHeatingEquipment", "DHWEquipment", "HeaterReplacement", "DHWReplacement"}
                    Where CType(Shipped.GetEnergyLibraryObjects(cls, "Active = True And EquipTypeID = " & EnergyUtil.FuelData(fuel).Category), IList).Count = 0
                    Select cls & " " & fuel.ToString()
        Assert.Empty(empty)
    End Sub

    ''' <summary>EnergyUtil.WindowComboUvalue throws when a window make-up has no row.</summary>
    <Fact>
    Public Sub Every_window_make_up_has_a_U_value()
        ' EnergyUtil is pointed at the shipped library before its U-value lookups run.
        EnergyUtil.SetEnergyLibrary(Shipped)
        ' Each glass and frame pair is tried in all eight combinations of skylight, gas and gap,
        ' and any result of zero or less is listed by name.
        Dim missing = From glass In Shipped.GetEnergyLibraryObjectAll(Of WindowGlass)()
                      From frame In Shipped.GetEnergyLibraryObjectAll(Of WindowFrame)()
                      From skylight In {False, True}
                      From gas In {Sh_Window.GasType.Air, Sh_Window.GasType.Argon}
                      From gap In {Sh_Window.GasGap.Quarter_Inch, Sh_Window.GasGap.Half_Inch}
                      Where UValue(frame.ID, skylight, glass.ID, gas, gap) <= 0
                      Select String.Join(",", frame.Name, glass.Name, skylight, gas, gap)
        Assert.Empty(missing)
    End Sub

    ''' <summary>
    ''' A NullReferenceException from the lookup becomes 0, so the query lists that make-up instead
    ''' of aborting.
    ''' </summary>
    Private Shared Function UValue(ByVal frame As Short, ByVal skylight As Boolean, ByVal glass As Short, ByVal gas As Sh_Window.GasType, ByVal gap As Sh_Window.GasGap) As Single
        Try
            Return EnergyUtil.WindowComboUvalue(frame, skylight, glass, gas, gap)
        Catch ex As NullReferenceException
            Return 0
        End Try
    End Function
End Class
