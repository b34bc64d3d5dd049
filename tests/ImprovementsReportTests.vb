' Builds and calculates a home with one air improvement and writes the Word improvements report.
' It then checks that the RTF file beside the project names the first improvement and shows its
' annual savings in the report's dollar format.
Imports System.IO
Imports AkWarmReporting
Imports Xunit

Public Class ImprovementsReportTests

    <Fact>
    Public Sub Improvements_report_in_Word_names_the_improvement_and_its_savings()
        Dim proj = CalcTests.NewHome(4, 0.6F)
        With proj.Hm.HmInputs
            .AirImprovement.ImproveID = 1
            .AirReduction = 400
            .AirCost = 800
        End With
        CalcTests.CalculateAll(proj)
        proj.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".hm2")

        Dim report As IImprovementsReport = New ReportImprovementsWord_20100324(proj)
        report.CreateImprovementReport()

        ' The report path is the project path without its extension plus " Improvements.rtf".
        Dim written As String = File.ReadAllText(Path.ChangeExtension(proj.FileName, Nothing) & " Improvements.rtf")
        Dim item = proj.Hm.ImpResults.ImprovementList(0)
        Assert.Contains(item.Description, written)
        Assert.Contains(String.Format("Annual Savings: {0:$#,##0}", item.SavingsAnnual), written)
    End Sub
End Class
