Imports System.Drawing.Printing
Imports AkWarmCalc
Imports AkWarmReporting
Imports Xunit

''' <summary>
''' The reports printed as the print preview prints them, on the home that CalcTests builds and
''' calculates.
''' </summary>
Public Class ReportTests

    ''' <summary>Prints the report through a PreviewPrintController and returns its page count.</summary>
    Private Shared Function PreviewPages(ByVal report As PrintableReport) As Integer
        report.PrinterDoc.PrintController = New PreviewPrintController
        report.PrinterDoc.Print()
        Return report.PageCount
    End Function

    <Fact>
    Public Sub Each_report_of_a_calculated_home_prints()
        Dim proj = CalcTests.NewHome(4, 0.6F)
        Dim ctl = CalcTests.CalculateAll(proj)
        Dim pages As New Dictionary(Of ReportEnergyRating.PrintRange, Integer)
        For Each range As ReportEnergyRating.PrintRange In [Enum].GetValues(GetType(ReportEnergyRating.PrintRange))
            pages(range) = PreviewPages(New ReportEnergyRating(proj) With {.WhatToPrint = range})
        Next
        Assert.Equal(1, pages(ReportEnergyRating.PrintRange.Rating_Certificate))
        Assert.True(pages(ReportEnergyRating.PrintRange.Features_Report) >= 1)
        Assert.Equal(1 + pages(ReportEnergyRating.PrintRange.Features_Report), pages(ReportEnergyRating.PrintRange.All))
        Assert.Equal(1, PreviewPages(New ReportEnergyFlows(ctl.EnergyCalculator)))

        Dim graph As New BarGraph
        graph.Categories.AddRange({"Wall/Door", "Window"})
        Dim series As New BarGraphSeries
        series.Values.AddRange({proj.Hm.EnrgResults.CostByComponent.WallDoor, proj.Hm.EnrgResults.CostByComponent.Window})
        graph.Series.Add(series)
        Assert.Equal(1, PreviewPages(New ReportCostByComponent(ctl.EnergyCalculator, graph, proj.Hm.EnrgResults.EnergyCost, 0, "")))

        ' The components of every category of the shell are listed, doors and windows too.
        Dim inputs As New HomeInputsReport(proj)
        Assert.Contains("Tester", inputs.RichTextControl.Text)
        Assert.Contains("Exterior Door: Front door", inputs.RichTextControl.Text)
        Assert.Contains("Window: Windows", inputs.RichTextControl.Text)
        Assert.True(PreviewPages(inputs) >= 1)
    End Sub

    <Fact>
    Public Sub Report_text_lands_where_the_report_places_it_not_at_the_page_corner()
        Dim proj = CalcTests.NewHome(4, 0.6F)
        Dim preview As New PreviewPrintController
        Dim report As New ReportEnergyFlows(CalcTests.CalculateAll(proj).EnergyCalculator)
        report.PrinterDoc.PrintController = preview
        report.PrinterDoc.Print()
        Dim page As New Drawing.Bitmap(preview.GetPreviewPageInfo()(0).Image)
        ' The report writes from about an inch in, so the page's top-left tenth holds no ink...
        Dim ink = Function(x As Integer, y As Integer) page.GetPixel(x, y).GetBrightness < 0.5
        Assert.False(Enumerable.Range(0, page.Width \ 10).Any(Function(x) Enumerable.Range(0, page.Height \ 10).Any(Function(y) ink(x, y))))
        ' ... and its monthly table lies a quarter of the way down.
        Assert.True(Enumerable.Range(0, page.Width).Any(Function(x) Enumerable.Range(page.Height \ 4, page.Height \ 10).Any(Function(y) ink(x, y))))
    End Sub

    <Fact>
    Public Sub Home_inputs_report_too_long_for_a_page_prints_two_and_starts_over_when_printed_again()
        Dim proj As New Project
        proj.Hm.HmInputs.ClientLast = "Tester"
        For i = 1 To 4
            proj.Hm.HmInputs.ShellComponents.Add(New Sh_AboveWall With {.IDname = "Wall " & i, .WallType = Sh_AboveWall.AboveWallType.Log})
        Next
        Dim report As New HomeInputsReport(proj)
        Assert.Equal(2, PreviewPages(report))
        Assert.Equal(2, PreviewPages(report))
    End Sub
End Class
