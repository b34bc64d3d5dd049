' Drives the Home window on projects built from CalcTests' home, extended by ValidHome with what
' the window requires. The first test clicks Calculate, compares the shown rating with a home
' calculated directly, waits for the official-save button as the sign that the improvement
' analysis finished, and clicks again to return to unchanged inputs. The second test answers the
' modal dialogs raised during Calculate from a Forms timer, which keeps ticking inside their
' message loops.
Imports System.Windows.Forms
Imports AkWarmCalc
Imports AkWarmUI
Imports Xunit

''' <summary>The Home window's Calculate button on a home built like CalcTests' (runs under Xvfb).</summary>
Public Class CalculateUITests

    ''' <summary>
    ''' Searches the whole control tree; Single throws when the name matches no control or more than
    ''' one.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single, T)
    End Function

    ''' <summary>CalcTests' home with what the Home window requires besides: names, address, gas utility, a floor (with an ID of its own, as the Home window gives one).</summary>
    Friend Shared Function ValidHome() As Project
        Dim proj = CalcTests.NewHome(4, 0.6F)
        With proj.Hm.HmInputs
            .ClientFirst = "Ann" : .HomeAddr = "1 Main St" : .HomeCity = "Town" : .Rater.FirstLastName = "R"
            ' The gas utility is the first one in the reference city that allows gas.
            .GasUtility = CShort(EnergyUtil.EnergyLibrary.GetUtilitiesInCity(.ReferenceCity).First(Function(u) u.IsGasAllowed).ID)
            Dim floor As New Sh_AboveFloor With {.IDname = "Floor", .ID = 2, .Exposure = Sh_AboveFloor.FloorExposure.Tight_Crawlspace}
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
        ' Runs the queued messages so the window shows the state after the click.
        Application.DoEvents()
        Assert.Equal("Return to Inputs", btn.Text)
        Assert.False(Find(Of TabControl)(frm, "TabControlHomeInputs").Visible)
        Dim expected = ValidHome()
        CalcTests.CalculateAll(expected)
        ' The text must start with the points, to one decimal, of an identical home run through
        ' CalcController.
        Assert.StartsWith(String.Format("{0:0.0} Points", expected.Hm.RateResults.RatingPoints), Find(Of TextBox)(frm, "TextBoxEnergyRating").Text)
        Dim saveOfficial = Find(Of Button)(frm, "btnSaveOfficial")
        Dim until As Date = Now.AddSeconds(60)
        ' Polls for up to 60 seconds and pumps messages so the analysis can report back to the
        ' window.
        Do Until saveOfficial.Enabled OrElse Now > until
            Application.DoEvents() : Threading.Thread.Sleep(50)
        Loop
        Assert.True(saveOfficial.Enabled, "improvement analysis did not reach 100")
        Dim inputs As String = proj.Hm.HmInputs.ToString
        btn.PerformClick()
        Assert.True(Find(Of TabControl)(frm, "TabControlHomeInputs").Visible)
        ' Returning to the inputs must leave every input unchanged.
        Assert.Equal(inputs, proj.Hm.HmInputs.ToString)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub A_missing_coal_price_is_asked_for_until_it_is_above_0_and_the_dialogs_are_disposed()
        Dim proj = ValidHome()
        With proj.Hm.HmInputs
            ' ValidHome's city has no coal price; a setpoint of 85 F is warned of.
            .SpaceHeaters(0).Fuel = HomeInputs.FuelType.Coal
            .SpaceHeaters(0).Equip = 16   ' wood or coal boiler
            .SpaceHeaters(0).Distribution.DistribType = HtrDistribution.DistributionType.Hydronic
            .HtgSetpoint.SetpointTemp = 85
        End With
        Dim frm As New AkWarmUI.Home(proj)
        frm.Show()
        Dim shown As New List(Of Form), messages As Integer
        ' Answers the dialog on top: Ignore to the warnings, 0 and then 100 to the coal price, OK to a message.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible)
                                 ' A message box is counted and closed through its DialogResult.
                                 If top.GetType.Name = "MessageBoxForm" Then
                                     messages += 1
                                     top.DialogResult = DialogResult.OK
                                 ElseIf TypeOf top Is DialogMessageList Then
                                     shown.Add(top)
                                     CType(top, DialogMessageList).OK_Button.PerformClick()
                                 ElseIf TypeOf top Is FuelPrices Then
                                     shown.Add(top)
                                     ' The first price dialog gets 0. After the message box has
                                     ' been counted, the next one gets 100, so the test expects
                                     ' exactly one message and a stored coal price of 100.
                                     CType(top, FuelPrices).txtCoal.Value = If(messages = 0, 0, 100)
                                     ' After this tick: the timer doesn't tick again inside its own handler.
                                     top.BeginInvoke(New Action(AddressOf CType(top, FuelPrices).btnOK.PerformClick))
                                 End If
                             End Sub
        tmr.Start()
        Dim btn = Find(Of Button)(frm, "btnCalculate")
        btn.PerformClick()
        ' PerformClick returns only after all modal dialogs are closed, so the timer can be
        ' disposed here.
        tmr.Dispose()
        Assert.Equal(1, messages)
        Assert.Equal("Return to Inputs", btn.Text)
        Assert.Equal(100, proj.Hm.HmInputs.UserFuelPr.FuelPriceDictionary(HomeInputs.FuelType.Coal))
        ' Distinct keeps the order in which the names were first seen.
        Assert.Equal({"DialogMessageList", "FuelPrices"}, shown.Select(Function(f) f.GetType.Name).Distinct())
        Assert.All(shown, Sub(f) Assert.True(f.IsDisposed))
        ' Clicks again to leave the results before the window is disposed.
        btn.PerformClick()
        frm.Dispose()
    End Sub
End Class
