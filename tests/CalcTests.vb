' Builds homes from records of the newest shipped energy library, which is loaded once for the
' whole class, and checks the calculation as the program drives it. NewHome assembles the inputs
' and CalculateAll runs a CalcController until its improvement analysis reports 100 or an error.
' The tests then compare ratings and costs, read back the filled improvement, and round-trip .hm2
' saves. WriteHom writes a byte-exact old .hom file for import. Other tests check library
' selection by date and two stand-alone inputs: a heater and a wall check.
Imports System.IO
Imports System.Threading
Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports Xunit

''' <summary>
''' The calculation part as the program joins it: a home built here from records of the shipped
''' library (LibraryFiles beside the test output), calculated through CalcController.
''' </summary>
Public Class CalcTests

    ''' <summary>
    ''' Runs once, before the first use of CalcTests, and that includes CalculateUITests calling
    ''' NewHome. It sets the shared EnergyLibrary that every lookup below reads.
    ''' </summary>
    Shared Sub New()
        EnergyUtil.SetEnergyLibrary(New EnergyLibrary(LibraryUtil.NewestEnergyLibrary().FileName))
    End Sub

    ''' <summary>
    ''' Takes the first record of type T that the predicate accepts, narrowed to Short as the inputs
    ''' store IDs. First throws when nothing matches, so a library without such a record fails the
    ''' test rather than building a partial home.
    ''' </summary>
    Private Shared Function FirstID(Of T As {EnergyLibraryObject, New})(ByVal match As Func(Of T, Boolean)) As Short
        Return CShort(EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of T)().First(match).ID)
    End Function

    ''' <summary>An electrically heated single-family home with an attic, a wall, a window and a door.</summary>
    Friend Shared Function NewHome(ByVal atticInches As Single, ByVal windowU As Single) As Project
        Dim proj As New Project
        ' Skips inactive cities and cities flagged FuelOnly; the electric utility is then the
        ' first utility of Type 1 in that city.
        Dim city As City = EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of City)().First(Function(c) c.Active AndAlso Not c.FuelOnly)
        With proj.Hm.HmInputs
            .ClientLast = "Tester"
            .ReferenceCity = CShort(city.ID)
            .ElectricUtility = CShort(EnergyUtil.EnergyLibrary.GetUtilitiesInCity(city.ID).First(Function(u) u.Type = 1).ID)
            .GasUtility = -9
            .HouseType = HomeInputs.HomeType.Single_Family
            .Occupants = 3
            .Bedrooms = 3
            .FloorArea.Expression = "1200"
            .CeilingHeight = 8
            ' Volume is floor area times ceiling height, 1200 × 8 = 9600 cubic feet, so the
            ' expression agrees with the two inputs above.
            .EnVolumeExpression.Expression = "1200*8"
            .CFM50 = 1120
            .SpaceHeaters(0).Fuel = HomeInputs.FuelType.Electric
            .SpaceHeaters(0).Equip = FirstID(Of SpaceHeatingEquipment)(Function(e) e.Active AndAlso e.EquipTypeID = 1)
            .SpaceHeaters(0).Distribution.DistribType = HtrDistribution.DistributionType.Direct_to_Space
            .DHWheaters(0).Fuel = HomeInputs.FuelType.Electric
            .DHWheaters(0).EquipType = FirstID(Of DHWEquipment)(Function(e) e.Active AndAlso e.EquipTypeId = 1)
            .DHWheaters(0).Location = DHWheater.DHWlocation.Conditioned

            Dim attic As New Sh_CeilingAttic With {.IDname = "Attic"}
            attic.Size.Expression = "1200"
            attic.InsulSheathing.InsulID = -9
            attic.OutsideInsul.InsulID = -9
            ' Only the attic thickness and the window U-value come from the arguments, so two
            ' homes built here differ in nothing else.
            attic.InsideInsul.InsulID = FirstID(Of Insulation)(Function(i) i.Active AndAlso Not i.IsBatt AndAlso i.RValue > 2)
            attic.InsideInsul.Thickness = atticInches
            Dim wall As New Sh_AboveWall With {.IDname = "Walls", .WallType = Sh_AboveWall.AboveWallType.Other}
            ' 140 feet of perimeter at 8 feet high gives 1120 square feet of wall.
            wall.Size.Expression = "140*8"
            wall.OtherID = FirstID(Of OtherAboveWall)(Function(w) w.Active)
            Dim win As New Sh_Window With {.IDname = "Windows", .Orientation = Sh_Window.SurfaceOrientation.South, .CertUValue = windowU}
            win.Size.Expression = "150"
            win.GlassID = FirstID(Of WindowGlass)(Function(g) g.Active)
            Dim door As New Sh_ExternalDoor With {.IDname = "Front door"}
            door.Size.Expression = "20"
            door.DoorID = FirstID(Of Door)(Function(d) d.Active)
            ' The components go in this order: attic, wall, window, door.
            .ShellComponents.AddRange({attic, wall, win, door})
        End With
        Return proj
    End Function

    ''' <summary>Runs Calculate and waits for the improvement analysis to report 100 or an error.</summary>
    Friend Shared Function CalculateAll(ByVal proj As Project) As CalcController
        ' The event is set by whichever comes first: progress of 100 or an error message; failure
        ' keeps the message so it can be asserted after the wait.
        Dim done As New ManualResetEventSlim
        Dim failure As String = Nothing
        Dim ctl As New CalcController(proj)
        ' The handlers are attached before Calculate, so a report raised during the call itself is
        ' not lost.
        AddHandler ctl.ImprovementCalcProgress, Sub(pct) If pct = 100 Then done.Set()
        AddHandler ctl.ImprovementCalcError, Sub(msg)
                                                 failure = msg
                                                 done.Set()
                                             End Sub
        ctl.Calculate()
        ' Waits at most 60 seconds. A timeout fails with the message, and an error reported in
        ' time fails on the null check.
        Assert.True(done.Wait(60000), "improvement analysis did not finish")
        Assert.Null(failure)
        Return ctl
    End Function

    <Fact>
    Public Sub Calculated_home_is_rated_and_better_insulation_rates_higher()
        Dim proj = NewHome(4, 0.6F)
        CalculateAll(proj)
        Dim rate = proj.Hm.RateResults
        Assert.InRange(rate.RatingPoints, 0.1F, 99.9F)
        Dim info = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of RatingInfo)(1)
        ' The stars must equal what RatingInfo record 1 maps these points to, so points and stars
        ' stay consistent.
        Assert.Equal(info.RatingStarsNumber(rate.RatingPoints), rate.RatingStars)
        Assert.True(proj.Hm.EnrgResults.EnergyCost > 0)
        Assert.True(proj.Hm.EnrgResults.SpaceFuel.Electric > 0)
        Assert.True(proj.Hm.EnrgResults.DHWFuel.Electric > 0)
        Assert.True(proj.Hm.EnrgResults.CostByEndUse.Space > 0)

        ' Going from 4 to 16 inches in the attic and from U 0.6 to 0.25 in the window should raise
        ' the points and lower the cost.
        Dim better = NewHome(16, 0.25F)
        CalculateAll(better)
        Assert.True(better.Hm.RateResults.RatingPoints > rate.RatingPoints)
        Assert.True(better.Hm.EnrgResults.EnergyCost < proj.Hm.EnrgResults.EnergyCost)
    End Sub

    <Fact>
    Public Sub Improvement_analysis_fills_the_selected_improvement()
        Dim proj = NewHome(4, 0.6F)
        With proj.Hm.HmInputs
            ' Selecting air improvement 1 with a 400 reduction at a cost of 800 should give
            ' exactly one list item. Because it is the only item, the totals' annual savings must
            ' equal its own.
            .AirImprovement.ImproveID = 1
            .AirReduction = 400
            .AirCost = 800
        End With
        CalculateAll(proj)
        Dim item = Assert.Single(proj.Hm.ImpResults.ImprovementList)
        Assert.Equal(Improvement.ImproveCategory.Air_Tightening, item.ImproveCat)
        Assert.True(item.SavingsAnnual > 0)
        Assert.Equal(800.0F, item.InstallCost)
        Assert.Equal(item.SavingsAnnual, proj.Hm.ImpResults.TotalsAll.SavingsAnnual)
    End Sub

    <Fact>
    Public Sub Saved_hm2_opens_with_the_same_inputs_and_is_not_dirty()
        Dim proj = NewHome(6, 0.4F)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".hm2")
        Assert.True(proj.SaveToFile(file))
        Dim opened = Project.OpenFromFile(file)
        ' The whole inputs' ToString serves as the comparison, so every saved field must survive
        ' the round trip.
        Assert.Equal(proj.Hm.HmInputs.ToString, opened.Hm.HmInputs.ToString)
        Assert.False(opened.IsDirty)
        opened.Hm.HmInputs.ClientFirst = "Changed"
        ' The project opened from disk starts clean and becomes dirty on the first change to an
        ' input.
        Assert.True(opened.IsDirty)
    End Sub

    <Fact>
    Public Sub Official_save_with_a_wrong_password_writes_nothing()
        Dim proj = NewHome(6, 0.4F)
        ' FileName is set beforehand because this overload takes only the official flag and a
        ' password.
        proj.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".hm2")
        Assert.False(proj.SaveToFile(True, "not a password"))
        Assert.False(File.Exists(proj.FileName))
        Assert.False(proj.IsOfficial)
    End Sub

    <Fact>
    Public Sub Old_hom_file_imports_client_heater_and_shell_component()
        ' This city lookup does not filter out FuelOnly cities the way NewHome does.
        Dim city As Short = CShort(EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of City)().First(Function(c) c.Active).ID)
        Dim equip As Short = FirstID(Of SpaceHeatingEquipment)(Function(e) e.Active AndAlso e.EquipTypeID = 1)
        Dim doorID As Short = FirstID(Of Door)(Function(d) d.Active)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".hom")
        ' Using closes the writer before OpenFromFile reads the file.
        Using w As New BinaryWriter(IO.File.Create(file))
            WriteHom(w, city, equip, doorID)
        End Using

        Dim proj = Project.OpenFromFile(file)
        Assert.Equal("Smith", proj.Hm.HmInputs.ClientLast)
        Assert.Equal("99501", proj.Hm.HmInputs.HomeZip)
        Assert.Equal(HomeInputs.FuelType.Electric, proj.Hm.HmInputs.SpaceHeaters(0).Fuel)
        Assert.Equal(equip, proj.Hm.HmInputs.SpaceHeaters(0).Equip)
        Dim door = Assert.IsType(Of Sh_ExternalDoor)(Assert.Single(proj.Hm.HmInputs.ShellComponents))
        Assert.Equal("Front door", door.IDname)
        Assert.Equal(doorID, door.DoorID)
        Assert.Equal(20.0, door.Size.Value)
        ' The imported old file counts as official and opens clean.
        Assert.True(proj.IsOfficial)
        Assert.False(proj.IsDirty)
    End Sub

    ''' <summary>
    ''' Writes an AkWarm 2.0 .hom file field by field in the order OldFileDefs reads it: Shorts,
    ''' Integers, Singles and Doubles little-endian, strings as a 2-byte length and ANSI bytes,
    ''' fixed blocks as raw bytes. One electric heater, an electric water heater, one door.
    ''' </summary>
    Private Shared Sub WriteHom(ByVal w As BinaryWriter, ByVal city As Short, ByVal equip As Short, ByVal doorID As Short)
        ' Single-letter writers keep the field order readable: S writes a Short, F a Single, T a
        ' 2-byte length followed by the ASCII bytes, X n zero bytes, and Fs and Ts n zero Singles
        ' or empty strings. Every call must match the reader's order, because one byte too many or
        ' too few shifts every field after it.
        Dim S = Sub(v As Short) w.Write(v)
        Dim F = Sub(v As Single) w.Write(v)
        Dim T = Sub(v As String)
                    w.Write(CShort(v.Length))
                    w.Write(Text.Encoding.ASCII.GetBytes(v))
                End Sub
        ' BinaryWriter.Write of a byte array writes the raw bytes with no length prefix.
        Dim X = Sub(n As Integer) w.Write(New Byte(n - 1) {})
        Dim Fs = Sub(n As Integer)
                     For i = 1 To n : F(0) : Next
                 End Sub
        Dim Ts = Sub(n As Integer)
                     For i = 1 To n : T("") : Next
                 End Sub

        ' header: version 2.3, library date, two switches
        X(15) : F(0) : F(2.3F) : w.Write(CInt(EnergyUtil.EnergyLibraryVersion.ToOADate)) : S(0) : S(0)
        ' client and home
        T("Smith") : T("Ann") : T("1 Main St") : T("501") : T("Anchorage") : T("AK")
        ' The city ID written here is the one the test looked up and passed in.
        S(city) : S(-99) : S(-9) : S(1) : Ts(6)
        ' rating and rater
        F(0) : w.Write(New Date(2009, 6, 1).ToOADate) : T("R-1") : S(0) : S(0) : Ts(6) : S(0) : S(0)
        ' home description, air leakage, thermostat
        F(3) : S(0) : S(0) : S(-99) : T("") : S(1) : T("1985") : w.Write(1200) : S(3) : S(1) : S(0)
        ' w.Write(0) writes a 4-byte Integer, because an untyped literal 0 is Integer in VB,
        ' unlike S(0). "9600" is the same volume expression that NewHome uses.
        w.Write(0) : w.Write(0) : T("") : T("") : F(8) : S(0) : F(7) : T("9600") : S(0)
        S(0) : F(0) : F(0) : F(68) : S(0) : S(0) : F(1) : S(0) : X(8) : T("")
        ' two space heaters: fuel, equipment, upgrade bits, efficiencies, distribution
        For Each fuel As Short In {1, -9}
            ' The loop writes two heaters. The first has fuel code 1 and the test's equipment,
            ' which the import must read as Electric with that Equip; the second has fuel -9 and
            ' equipment -99.
            S(fuel) : S(If(fuel = 1, equip, -99S)) : S(0) : F(0) : F(0) : S(0) : S(3) : F(0) : F(0) : S(0) : S(0) : S(0) : F(0)
            X(12) : S(0) : S(0) : F(1) : S(0) : X(8) : T("")
            ' Six equal sub-records follow for each heater, and later six blocks of three Singles
            ' and 8 bytes each.
            For i = 0 To 5
                S(0) : F(0) : S(0) : X(8) : T("")
            Next
            X(16) : T("") : F(100) : F(0) : F(0) : S(1)
            For i = 0 To 5
                Fs(3) : X(8)
            Next
        Next
        ' water heater
        S(1) : S(-99) : F(0.9F) : S(0) : S(0) : S(0) : F(1) : S(0) : X(8) : T("") : X(12) : T("")
        F(0.9F) : F(98) : S(1) : F(12) : S(1)
        ' appliances and user fuel prices
        S(1) : S(1) : S(1) : S(city) : Fs(6) : X(50) : Ts(6) : F(0)
        ' one shell component: an exterior door
        S(1)
        ' The count 1 is followed by the component type, its name, a Short and the size expression
        ' "20", which the import must evaluate to 20.0.
        S(1) : S(ShellComponent.ShellCompType.External_Door) : T("Front door") : S(0) : T("20")
        ' The door record ID, which the imported component must carry as DoorID.
        S(doorID) : S(0) : X(56)
        S(0) : F(1) : S(0) : X(8) : T("") : X(12) : T("") : Fs(7)
        ' results, improvement totals, no improvement records
        Fs(4 + 8 + 8 + 3 + 24) : S(0)
        ' Four pairs of a Single and a Short, all zero.
        For i = 1 To 4
            F(0) : S(0)
        Next
        Fs(5) : S(0) : S(0) : X(50) : T("") : T("") : S(0)
        Fs(10) : X(24) : T("") : Fs(10) : X(24) : T("") : X(16) : T("")
    End Sub

    <Fact>
    Public Sub BestAvailableLibrary_exact_newer_and_between()
        ' The older library is an empty file named with the shipped date two years back, in the
        ' same folder. Only its name has to place it in the list.
        Dim shipped = LibraryUtil.NewestEnergyLibrary()
        Dim older As String = Path.Combine(Path.GetDirectoryName(shipped.FileName), shipped.LibDate.AddYears(-2).ToString("yyyy-MM-dd") & ".lib")
        IO.File.WriteAllBytes(older, {})
        Try
            ' Clears the cached list so the empty file just written is found.
            ResetLibraryList()
            Dim exact = LibraryUtil.BestAvailableLibrary(shipped.LibDate, "2")
            Assert.Equal(shipped.FileName, exact.FileName)
            Assert.Equal(LibraryUtil.LibMatch.Exact, exact.MatchQuality)

            Dim newer = LibraryUtil.BestAvailableLibrary(shipped.LibDate.AddDays(1), "2")
            Assert.Equal(shipped.FileName, newer.FileName)
            Assert.Equal(LibraryUtil.LibMatch.RequestedIsNewer, newer.MatchQuality)

            ' A date one year back lies between the two files; the newer, shipped one is chosen
            ' and reported as BestButNotExact.
            Dim between = LibraryUtil.BestAvailableLibrary(shipped.LibDate.AddYears(-1), "2")
            Assert.Equal(shipped.FileName, between.FileName)
            Assert.Equal(LibraryUtil.LibMatch.BestButNotExact, between.MatchQuality)

            ' Asking for exactly the older date picks the empty file.
            Assert.Equal(older, LibraryUtil.BestAvailableLibrary(shipped.LibDate.AddYears(-2), "2").FileName)
        Finally
            ' Deletes the file and clears the cache again, so later tests see only the shipped
            ' libraries.
            IO.File.Delete(older)
            ResetLibraryList()
        End Try
    End Sub

    ''' <summary>Makes LibraryUtil scan LibraryFiles again, as it does after a download.</summary>
    Private Shared Sub ResetLibraryList()
        ' Reflection sets the private shared list field to Nothing. If the field were renamed,
        ' GetField would return Nothing and this line would throw.
        GetType(LibraryUtil).GetField("_EnergyLibraryList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub Heater_with_a_fuel_and_equipment_None_calculates_as_missing()
        ' A fuel of Natural_Gas with Equip -9 must give the plant efficiency -99 after Calculate.
        Dim htr As New Heater With {.Fuel = HomeInputs.FuelType.Natural_Gas, .Equip = -9}
        htr.Calculate()
        Assert.Equal(-99.0F, htr.Output.EfficiencyPlant)
    End Sub

    <Fact>
    Public Sub Double_wall_asks_for_the_second_stud_rows_framing()
        Dim wall As New Sh_AboveWall With {.WallType = Sh_AboveWall.AboveWallType.Double_Wall}
        ' Collects the property names of the messages the validator's check methods return for a
        ' double wall.
        Dim names = New DataAttributes.Validator().RunCheckMethods(wall).Select(Function(m) m.PropertyName)
        Assert.Contains("OtherWall.FrameType", names)
    End Sub

End Class
