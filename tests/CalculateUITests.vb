Imports System.Windows.Forms
Imports AkWarmCalc
Imports Xunit

''' <summary>The Home window's Calculate button on a home built like CalcTests' (runs under Xvfb).</summary>
Public Class CalculateUITests

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single, T)
    End Function

    ''' <summary>CalcTests' home with what the Home window requires besides: names, address, gas utility, a floor.</summary>
    Friend Shared Function ValidHome() As Project
        Dim proj = CalcTests.NewHome(4, 0.6F)
        With proj.Hm.HmInputs
            .ClientFirst = "Ann" : .HomeAddr = "1 Main St" : .HomeCity = "Town" : .Rater.FirstLastName = "R"
            .GasUtility = CShort(EnergyUtil.EnergyLibrary.GetUtilitiesInCity(.ReferenceCity).First(Function(u) u.IsGasAllowed).ID)
            Dim floor As New Sh_AboveFloor With {.IDname = "Floor", .Exposure = Sh_AboveFloor.FloorExposure.Tight_Crawlspace}
            floor.Size.Expression = "1200"
            floor.InsulSheathing.InsulID = -9 : floor.InsideInsul.InsulID = -9 : floor.OutsideInsul.InsulID = -9
            .ShellComponents.Add(floor)
        End With
        Return proj
    End Function

    <Fact>
    Public Sub Calculate_shows_the_rating_of_the_controller_and_Return_brings_the_inputs_back()
        Dim proj = ValidHome()
        Dim frm As New AkWarmUI.Home(proj)
        frm.Show()
        Dim btn = Find(Of Button)(frm, "btnCalculate")
        btn.PerformClick()
        Application.DoEvents()
        Assert.Equal("Return to Inputs", btn.Text)
        Assert.False(Find(Of TabControl)(frm, "TabControlHomeInputs").Visible)
        Dim expected = ValidHome()
        CalcTests.CalculateAll(expected)
        Assert.StartsWith(String.Format("{0:0.0} Points", expected.Hm.RateResults.RatingPoints), Find(Of TextBox)(frm, "TextBoxEnergyRating").Text)
        Dim saveOfficial = Find(Of Button)(frm, "btnSaveOfficial")
        Dim until As Date = Now.AddSeconds(60)
        Do Until saveOfficial.Enabled OrElse Now > until
            Application.DoEvents() : Threading.Thread.Sleep(50)
        Loop
        Assert.True(saveOfficial.Enabled, "improvement analysis did not reach 100")
        Dim inputs As String = proj.Hm.HmInputs.ToString
        btn.PerformClick()
        Assert.True(Find(Of TabControl)(frm, "TabControlHomeInputs").Visible)
        Assert.Equal(inputs, proj.Hm.HmInputs.ToString)
        frm.Dispose()
    End Sub
End Class
