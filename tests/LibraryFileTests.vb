Imports System.IO
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports Xunit

''' <summary>
''' The energy library that the build writes from 004_AkWarmUI/LibraryFiles/*.xml into
''' LibraryFiles beside the program and beside these tests.
''' </summary>
Public Class LibraryFileTests
    Private Shared ReadOnly Shipped As EnergyLibrary = New EnergyLibrary(Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LibraryFiles"), "*.lib").Max())

    <Fact>
    Public Sub Shipped_library_has_the_records_the_calculation_looks_up_by_fixed_ID()
        Assert.NotNull(Shipped.GetEnergyLibraryObject(Of RatingInfo)(1))
        Assert.NotNull(Shipped.GetEnergyLibraryObject(Of MiscellaneousInformation)(1))
        Dim months = Shipped.GetEnergyLibraryObjectAll(Of MonthlyWeatherItem)()
        Dim cities = Shipped.GetEnergyLibraryObjectAll(Of City)()
        Assert.True(cities.Count >= 2)
        For Each city In cities
            Assert.NotNull(Shipped.GetEnergyLibraryObject(Of Weather)(city.WeatherID))
            Assert.Equal(Enumerable.Range(1, 12), months.Where(Function(m) m.WeatherID = city.WeatherID).Select(Function(m) m.Month).OrderBy(Function(m) m))
            Dim types = Shipped.GetUtilitiesInCity(city.ID).Select(Function(u) CInt(u.Type)).OrderBy(Function(t) t)
            Assert.Equal({Utility.UTILITY_ELECTRIC, Utility.UTILITY_GAS}, types)
        Next
    End Sub

    ''' <summary>A class with no key throws KeyNotFoundException on its first lookup.</summary>
    <Fact>
    Public Sub Every_record_class_has_its_list()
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
        missing.AddRange(From id In ids Where Shipped.GetEnergyLibraryObject(Of T)(id) Is Nothing Select GetType(T).Name & " " & id)
    End Sub

    ''' <summary>EnergyUtil.WindowComboUvalue throws when a chosen make-up has no row.</summary>
    <Fact>
    Public Sub Every_window_make_up_has_a_U_value()
        Dim combos = Shipped.GetEnergyLibraryObjectAll(Of WindowCombination)()
        Dim missing As New List(Of String)
        For Each glass In Shipped.GetEnergyLibraryObjectAll(Of WindowGlass)()
            Dim fills = If(glass.Layers = 1, {0}, {0, 1})
            For Each frame In Shipped.GetEnergyLibraryObjectAll(Of WindowFrame)()
                For Each skylight In {False, True}
                    For Each gas In fills
                        For Each gap In fills
                            If Not combos.Exists(Function(c) c.FrameID = frame.ID AndAlso c.GlassID = glass.ID AndAlso c.IsSkylight = skylight AndAlso c.GasID = gas AndAlso c.GapID = gap AndAlso c.UValue > 0) Then
                                missing.Add(String.Join(",", frame.ID, glass.ID, skylight, gas, gap))
                            End If
                        Next
                    Next
                Next
            Next
        Next
        Assert.Empty(missing)
    End Sub
End Class
