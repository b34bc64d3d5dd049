Option Strict Off

''' <summary>
''' The improvements report, written into Microsoft Word through late binding.
''' </summary>
Public Class ReportImprovementsWord_20100324
    Implements IImprovementsReport

    Private _Proj As AkWarmCalc.Project

    Public Sub New(ByVal proj As AkWarmCalc.Project)
        _Proj = proj
    End Sub

    Public Sub CreateImprovementReport() Implements IImprovementsReport.CreateImprovementReport
        Dim wrd As Object = CreateObject("Word.Application")
        Dim doc As Object = wrd.Documents.Add()
        wrd.Selection.TypeText("Energy Improvements Report")
        wrd.Selection.TypeParagraph()
        wrd.Visible = True
    End Sub

End Class
