Imports AkWarmCalc

''' <summary>
''' The Improvements tab of CalculationResultsControl: one row per improvement of the
''' ImprovementAnalyzer, in rank order, with its installed cost, annual savings,
''' savings-to-investment ratio and the home's rating points after it. Only Location can be edited;
''' an edit goes to the improvement's inputs and to the matching item of the project's improvement
''' results, so the reports and the saved file show it.
''' </summary>
Public Class CalculationResultsImprovementsControl2

#Region "Declarations"
    Private mImprovementAnalyzer As ImprovementAnalyzer
    ''' <summary>
    ''' Set while the rows are rebuilt, so CellValueChanged doesn't treat them as edits.
    ''' </summary>
    Private mRefreshing As Boolean = False
#End Region

#Region "Properties"
    <System.ComponentModel.Browsable(False)> _
    Public Property ImprovementAnalyzer() As ImprovementAnalyzer
        Get
            Return mImprovementAnalyzer
        End Get
        Set(ByVal value As ImprovementAnalyzer)
            mImprovementAnalyzer = value
            RefreshImprovementList()
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub RefreshImprovementList()
        mRefreshing = True
        With Me.DataGridViewImprovements
            .Rows.Clear()
            If mImprovementAnalyzer IsNot Nothing AndAlso mImprovementAnalyzer.Improvements IsNot Nothing Then
                For Each imp As Improvement In mImprovementAnalyzer.Improvements
                    Dim rowIndex As Integer = .Rows.Add(imp.Rank, imp.Description, imp.Inputs.Location, _
                        imp.InstalledCost, imp.SavingsAnnual, imp.BCratio, imp.RatingPoints)
                    .Rows(rowIndex).Tag = imp
                Next
            End If
        End With
        mRefreshing = False
    End Sub

    ''' <summary>
    ''' The project's Home, reached through the CalculationResultsControl that holds this control;
    ''' Nothing when there is none.
    ''' </summary>
    Private Function ProjectHome() As AkWarmCalc.Home
        Dim c As Control = Me.Parent
        Do Until c Is Nothing OrElse TypeOf c Is CalculationResultsControl
            c = c.Parent
        Loop
        If c Is Nothing OrElse CType(c, CalculationResultsControl).CalcResults Is Nothing Then Return Nothing
        Return CType(c, CalculationResultsControl).CalcResults.Proj.Hm
    End Function
#End Region

    Private Sub DataGridViewImprovements_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewImprovements.CellValueChanged
        If mRefreshing OrElse e.RowIndex < 0 Then Return
        If Me.DataGridViewImprovements.Columns(e.ColumnIndex).Name <> "ColumnLocation" Then Return
        With Me.DataGridViewImprovements.Rows(e.RowIndex)
            Dim imp As Improvement = CType(.Tag, Improvement)
            ' An emptied cell holds DBNull, which Convert.ToString turns into "".
            Dim newLocation As String = Convert.ToString(.Cells(e.ColumnIndex).Value)
            imp.Inputs.Location = newLocation
            Dim hm As AkWarmCalc.Home = ProjectHome()
            If hm IsNot Nothing Then
                ' The inputs the project saves, in case the analyzer worked on a copy of them, and
                ' the results the reports print.
                Dim projectInputs As ImprovementInputs = hm.HmInputs.GetImprovementInputs(imp.ImproveCat, imp.AppliedToID, imp.ImproveID)
                If projectInputs IsNot Nothing Then projectInputs.Location = newLocation
                For Each item As ImprovementItemResults In hm.ImpResults.ImprovementList.FindAll(Function(x) x.ImproveCat = imp.ImproveCat AndAlso x.AppliedToID = imp.AppliedToID AndAlso x.ImproveID = imp.ImproveID)
                    item.Location = newLocation
                Next
            End If
        End With
    End Sub

End Class
