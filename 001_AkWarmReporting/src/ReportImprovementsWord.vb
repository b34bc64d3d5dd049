Option Strict Off

Imports System.IO
Imports AkWarmCalc
Imports AkWarmEnergyLibraryEntities
Imports BoilerplateLib

''' <summary>
''' The improvements report, written into Microsoft Word through late binding: client, rater and
''' the home's rating, then each improvement of Hm.ImpResults in its rank order with its costs,
''' savings, savings-to-investment ratio (SIR), rating after, note and selected boilerplate
''' snippets (inserted from the Snippets folder beside the program), then the totals. The document
''' is saved as rich text beside the home file, when the home has one, and Word is shown. The
''' report is the same for every library version, so this class serves both library dates.
''' </summary>
Public Class ReportImprovementsWord_20100324
    Implements IImprovementsReport

    Private Const wdFormatRTF As Integer = 6
    Private _Proj As AkWarmCalc.Project
    Private mSel As Object
    Private mRatingInfo As RatingInfo

    Public Sub New(ByVal proj As AkWarmCalc.Project)
        _Proj = proj
    End Sub

    Public Sub CreateImprovementReport() Implements IImprovementsReport.CreateImprovementReport
        Dim wrd As Object = CreateObject("Word.Application")
        Dim doc As Object = wrd.Documents.Add()
        mSel = wrd.Selection
        mRatingInfo = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of RatingInfo)(1)

        Line("Home Energy Improvements Report", True, 16)
        With _Proj.Hm.HmInputs
            Line("Client: " & .ClientString)
            Line("Home: " & .HomeAddr & ", " & .HomeCity & ", " & .HomeState)
            Line("Rater: " & .Rater.FirstLastName & If(.Rater.Company.Length <> 0, ", " & .Rater.Company, ""))
            Line(.Rater.Phone & If(.Rater.Email.Length <> 0, ", " & .Rater.Email, ""))
        End With
        Line(String.Format("Rating before improvements: {0}; annual energy cost {1:$#,##0}", _
                           RatingText(_Proj.Hm.RateResults.RatingPoints), _Proj.Hm.EnrgResults.EnergyCost))
        Line("")
        Line("Improvements in order of their savings-to-investment ratio (SIR)", True, 14)

        Dim theLibrary As BoilerplateLibrary = Nothing
        Dim rank As Integer = 0
        For Each item As ImprovementItemResults In _Proj.Hm.ImpResults.ImprovementList
            rank += 1
            Line(rank & ". " & item.Description, True)
            Line("Location: " & item.Location)
            Line(String.Format("Installed Cost: {0:$#,##0}    Annual Savings: {1:$#,##0}    SIR: {2:0.00}{3}", _
                               item.InstallCost, item.SavingsAnnual, item.BCratio, If(item.IsCostEffective, "", " (not cost effective)")))
            Line("Rating after: " & RatingText(item.RatingPoints))
            If item.Note.Length <> 0 Then Line("Note: " & item.Note)
            ' The snippets chosen for the improvement follow it; a missing library or snippet
            ' leaves a line saying so in its place.
            For Each bp_id As String In item.SelectedBoilerplate
                Try
                    If theLibrary Is Nothing Then theLibrary = New BoilerplateLibrary(Path.Combine(My.Application.Info.DirectoryPath, "Snippets"))
                    mSel.InsertFile(theLibrary.GetFileName(bp_id))
                    mSel.TypeParagraph()
                Catch
                    Line("Boilerplate " & bp_id & " couldn't be inserted!")
                End Try
            Next
            Line("")
        Next

        Totals("All improvements", _Proj.Hm.ImpResults.TotalsAll)
        Totals("Cost-effective improvements", _Proj.Hm.ImpResults.TotalsCostEffective)

        If Not String.IsNullOrEmpty(_Proj.FileName) Then
            doc.SaveAs(Path.ChangeExtension(_Proj.FileName, Nothing) & " Improvements.rtf", wdFormatRTF)
        End If
        wrd.Visible = True
    End Sub

    Private Sub Totals(ByVal title As String, ByVal t As ImprovementTotals)
        Line(title, True)
        Line(String.Format("Installed Cost: {0:$#,##0}    Annual Savings: {1:$#,##0}    SIR: {2:0.00}", t.InstallCost, t.SavingsAnnual, t.BCratio))
        Line("Rating after: " & RatingText(t.RatingPoints))
    End Sub

    Private Function RatingText(ByVal pts As Single) As String
        Return String.Format("{0}, {1:0.0} pts", mRatingInfo.RatingStarsDescShort(pts), pts)
    End Function

    ''' <summary>Types one paragraph in the given weight and size.</summary>
    Private Sub Line(ByVal s As String, Optional ByVal bold As Boolean = False, Optional ByVal size As Single = 11)
        mSel.Font.Bold = bold
        mSel.Font.Size = size
        mSel.TypeText(s)
        mSel.TypeParagraph()
    End Sub

End Class
