Imports AkWarmCalc

''' <summary>
''' Displays the results held by the CalcController assigned through CalcResults, and rebuilds its
''' tabs each time the control becomes visible: the rating text and cost table, the
''' cost-by-component bar graph, the energy flows preview and the list of printable reports. The
''' improvement calculation is tracked by polling rather than pushed to the screen. The controller's
''' progress event stores a percentage in a field, and a timer copies that value to the progress bar
''' until it reaches 100. At that point the improvements panel appears and official saving is
''' enabled. Hiding the control cancels the calculation and resets the bar. Base-case costs for the
''' graph persist across visibility changes until replaced with btnMakeBase.
''' </summary>
Public Class CalculationResultsControl


    ''' <summary>
    ''' Selecting the first print choice up front means btnPrintRating_Click always finds a matching
    ''' Case; with the designer's default index of -1, no PrintRange would be assigned.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cboPrintSelector.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Raised only when mCalcResults reports an improvement calculation error, passing its message
    ''' through unchanged.
    ''' </summary>
    Public Event CalculationError(ByVal message As String)

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever controller is currently
    ''' assigned.
    ''' </summary>
    Private WithEvents mCalcResults As CalcController

    ''' <summary>
    ''' Assigning a controller does not refresh anything itself; the tabs are rebuilt the next time
    ''' VisibleChanged fires with Visible True.
    ''' </summary>
    Public Property CalcResults() As CalcController
        Get
            Return mCalcResults
        End Get
        Set(ByVal value As CalcController)
            mCalcResults = value

        End Set
    End Property

    ''' <summary>
    ''' Saving stays disabled from the moment of showing until the tick handler sees 100 percent.
    ''' With no controller assigned, both showing and hiding return early, so nothing is cancelled.
    ''' </summary>
    Private Sub CalculationResultsControl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If CalcResults Is Nothing Then Exit Sub

        If Me.Visible = True Then

            btnSaveOfficial.Enabled = False

            'Run the Improvements calcs
            tmrProgBarImprovements.Enabled = True

            'Create the contents for the tabs
            FillEnergyRatingTab()

            'build graph for Cost by Component
            MakeCostByCompGraph()

            'Build Energy Flows Chart
            Dim rep As New AkWarmReporting.ReportEnergyFlows(CalcResults.EnergyCalculator)
            ' The flows report is rebuilt from the current EnergyCalculator on every show, so the
            ' preview always reflects the latest run.
            ppviewFlows.Report = rep

            'Build list of Reports
            BuildReportList()

        Else
            'Halt Improvements calcs, if running
            mCalcResults.CancelImprovementCalc()
            ' The timer is stopped and the bar zeroed so that the next show starts from an empty
            ' bar rather than from the last percentage.
            tmrProgBarImprovements.Enabled = False
            progBarImprovements.Value = 0

        End If
    End Sub

#Region "Rating Tab"
    ''' <summary>
    ''' Fills the rating text, CO2 text, message summary and the five-row cost and fuel table from
    ''' the home's latest results; nothing here is cached between calls.
    ''' </summary>
    Private Sub FillEnergyRatingTab()

        'Construct Costs, Fuel use table
        Dim h As AkWarmCalc.Home = Me.CalcResults.Proj.Hm
        Dim strCost, strFuel As String

        'Get the energy library object
        Dim rate As AkWarmEnergyLibraryEntities.RatingInfo
        ' RatingStarsDesc on this entry converts rating points into the star wording appended
        ' after the points value.
        rate = AkWarmCalc.EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.RatingInfo)(1)

        'Energy Rating
        Me.TextBoxEnergyRating.Text = String.Format("{0:0.0} Points, ", h.RateResults.RatingPoints) & _
        rate.RatingStarsDesc(h.RateResults.RatingPoints)

        'CO2 Emissions
        Me.TextBoxCO2Emissions.Text = String.Format("{0:#,##0} pounds per year", h.EnrgResults.CO2)

        'Rating Messages
        Dim s As String = ""
        ' Messages are joined with a comma. For example, a tight home on a BEES rating that fails
        ' BEES gives "Tight Home, BEES Fails"; only BEES and From Plans ratings are checked against
        ' BEES, so other rating types never show a BEES result.
        If h.EnrgResults.VentMsgGiven Then s = "Tight Home"
        If h.HmInputs.RatingType = HomeInputs.RateType.BEES Or h.HmInputs.RatingType = HomeInputs.RateType.From_Plans Then
            If s.Length <> 0 Then s &= ", "
            If h.RateResults.FailsBEES Then
                s &= "BEES Fails"
            Else
                s &= "BEES Pass"
            End If
        End If

        Me.TextBoxMessages.Text = s
        ' The More button is usable only when a summary exists; its full text comes from
        ' RatingMessages and EnergyMessages instead.
        If s.Length <> 0 Then
            Me.ButtonMoreMessages.Enabled = True
        Else
            Me.ButtonMoreMessages.Enabled = False
        End If

        'Energy Use
        DataGridViewEnergyUse.Rows.Clear()
        ' The "$#,##0" format rounds to whole dollars with thousands separators, so 1234.6 shows
        ' as "$1,235".
        strCost = Format(h.EnrgResults.CostByEndUse.Space, "$#,##0")
        strFuel = h.EnrgResults.SpaceFuel.FuelUseDescription
        DataGridViewEnergyUse.Rows.Add("Space Heating", strCost, strFuel)

        strCost = Format(h.EnrgResults.CostByEndUse.DHW, "$#,##0")
        strFuel = h.EnrgResults.DHWFuel.FuelUseDescription
        DataGridViewEnergyUse.Rows.Add("Water Heating", strCost, strFuel)

        strCost = Format(h.EnrgResults.CostByEndUse.Cooling, "$#,##0")
        strFuel = h.EnrgResults.CoolingFuel.FuelUseDescription
        DataGridViewEnergyUse.Rows.Add("Cooling", strCost, strFuel)

        strCost = Format(h.EnrgResults.CostByEndUse.Appliances, "$#,##0")
        strFuel = h.EnrgResults.AppFuel.FuelUseDescription
        DataGridViewEnergyUse.Rows.Add("Appliances / Lights", strCost, strFuel)

        ' The TOTAL row is taken from EnergyCost rather than added up from the rounded rows above
        ' it.
        strCost = Format(h.EnrgResults.EnergyCost, "$#,##0")
        strFuel = ""
        DataGridViewEnergyUse.Rows.Add("TOTAL", strCost, strFuel)

        ' Clears the highlight that adding rows can leave on the first row.
        Me.DataGridViewEnergyUse.ClearSelection()

        h = Nothing

    End Sub

    ''' <summary>
    ''' Shows the full rating messages, followed by the energy messages after a blank line; the
    ''' separator is added only when both parts are non-empty.
    ''' </summary>
    Private Sub ButtonMoreMessages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoreMessages.Click

        Dim msgs As String = ""
        Dim h As AkWarmCalc.Home = mCalcResults.Proj.Hm

        msgs = h.RateResults.RatingMessages
        If h.EnrgResults.EnergyMessages.Length <> 0 Then
            If msgs.Length <> 0 Then msgs &= vbCrLf & vbCrLf
            msgs &= h.EnrgResults.EnergyMessages
        End If
        h = Nothing

        MsgBox(msgs, MsgBoxStyle.OkOnly, "Rating Messages")

    End Sub


    ''' <summary>
    ''' The combo index maps to PrintRange in the same order as the designer's items: 0 is all
    ''' pages, 1 is the certificate and 2 is the features report.
    ''' </summary>
    Private Sub btnPrintRating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRating.Click

        Dim rep As New AkWarmReporting.ReportEnergyRating(CalcResults.Proj)
        Dim frm As AkWarmReporting.PrintPreviewForm

        Select Case cboPrintSelector.SelectedIndex
            Case 0
                rep.WhatToPrint = AkWarmReporting.ReportEnergyRating.PrintRange.All
            Case 1
                rep.WhatToPrint = AkWarmReporting.ReportEnergyRating.PrintRange.Rating_Certificate
            Case 2
                rep.WhatToPrint = AkWarmReporting.ReportEnergyRating.PrintRange.Features_Report
        End Select

        frm = New AkWarmReporting.PrintPreviewForm
        frm.Report = rep
        frm.Zoom = 0.85R
        frm.ShowDialog()
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' A project without a file name must first get one from the save dialog; cancelling that
    ''' dialog ends the whole operation before any password is asked for.
    ''' </summary>
    Private Sub btnSaveOfficial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveOfficial.Click

        'If the filename is "", then we are saving a new rating that never has been saved before
        If CalcResults.Proj.FileName = "" Then
            Dim fileSaveDialog As SaveFileDialog = New SaveFileDialog()

            With fileSaveDialog
                .Title = "Save current project (" & Me.Text & ") as:"
                .InitialDirectory = My.Settings.AkWarmHomeFileDirectory
                .DefaultExt = ".hm2"
                .Filter = "AkWarm Files (*.hm2)|*.hm2"
            End With

            If fileSaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                CalcResults.Proj.FileName = fileSaveDialog.FileName
                My.Settings.AkWarmHomeFileDirectory = System.IO.Path.GetDirectoryName(CalcResults.Proj.FileName)
            Else
                fileSaveDialog.Dispose()
                Exit Sub
            End If
            ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
            fileSaveDialog.Dispose()
        End If

        'A password entry form is used to collect the password
        If Password.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' A chosen file name stays on the project even if the password dialog is cancelled or
            ' this save returns False.
            If CalcResults.Proj.SaveToFile(True, Password.txtPassword.Text) Then
                MsgBox("Rating was Saved as an Official Rating.", MsgBoxStyle.Information, "Official Rating Saved")

            Else
                MsgBox("The Password is not valid, or you do not have privleges to Save Official Ratings.", MsgBoxStyle.Exclamation, "Failed Save")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Works in inches by dividing pixels by DPI. The star line is 7.7 times as wide as it is tall
    ''' and keeps a 0.2 inch margin. For example, the 939x160 panel at 96 DPI is 9.78 by 1.67
    ''' inches. Since 9.58 is less than 7.7 times 1.47, width limits the size: the stars are 9.58 by
    ''' 1.24 inches, offset 0.1 inches from the left and 0.21 inches from the top.
    ''' </summary>
    Private Sub PanelRatingStars_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelRatingStars.Paint

        If Not CalcResults Is Nothing Then

            Dim pnlIn As Panel = CType(sender, Panel)
            Dim heightIn As Single = pnlIn.Height / e.Graphics.DpiY
            Dim widthIn As Single = pnlIn.Width / e.Graphics.DpiX
            Dim perStarWidth As Single
            Dim starHeight As Single
            Dim starOffset As Single

            'Determine the largest that the stars will fit in the area, in inches
            If widthIn - 0.2F < 7.7F * (heightIn - 0.2F) Then
                perStarWidth = widthIn - 0.2F
                starHeight = perStarWidth / 7.7F
            Else
                starHeight = heightIn - 0.2F
                perStarWidth = 7.7F * starHeight
            End If
            starOffset = (widthIn - perStarWidth) / 2
            Dim ratingDraw As New AkWarmReporting.RatingLineDrawing(e.Graphics, perStarWidth, starOffset, (heightIn - starHeight) / 2)
            ratingDraw.Draw(CalcResults.Proj.Hm.RateResults.RatingPoints, AkWarmReporting.RatingLineDrawing.ColorChoice.Color)

        End If

    End Sub
#End Region

#Region "Cost by Component Graph"

    ''' <summary>
    ''' Current draws only this run with full-height bars; Compare adds the base case with
    ''' half-height bars and a legend.
    ''' </summary>
    Private Enum GraphState
        Current
        Compare
    End Enum

    ''' <summary>
    ''' Rebuilt by each MakeCostByCompGraph call, then drawn by the panel's Paint handler and handed
    ''' to the print report.
    ''' </summary>
    Private _CostByCompGraph As AkWarmReporting.BarGraph
    Private _TotalCostCur As Single
    Private _SavingsToBase As Single
    Private _gphState As GraphState = GraphState.Current
    ''' <summary>
    ''' Stays Nothing until the first graph build fills it; after that it changes only through
    ''' btnMakeBase, so later runs are measured against it.
    ''' </summary>
    Private _baseCosts As AkWarmCalc.SummaryByLoss = Nothing

    ''' <summary>
    ''' The eight category names must stay in the same order as the vals and baseVals arrays,
    ''' because bars are matched to categories by position.
    ''' </summary>
    Private Sub MakeCostByCompGraph()
        If Me.CalcResults Is Nothing Then Exit Sub

        'Defines a series of bars by component
        'X axis lists each end use type
        'Y axis represents cost in dollars
        'Item bar graphs for each component, stacked on same graph
        'Create a series for each run

        'Get list of categories with appropriate costs
        Dim cats() As String = {"Floor", "Wall/Door", "Window", _
                        "Ceiling", "Air/Vent", "Htg System Loss", _
                        "Hot Water", "Space Cooling"}
        Dim gphHndle As AkWarmCalc.SummaryByLoss

        ' The fonts are sized in inches, which keeps labels the same physical size on screen and
        ' in the printed graph.
        Dim catFont As New System.Drawing.Font("Tahoma", 0.15F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Inch)
        Dim valueLabelFont As New System.Drawing.Font("Tahoma", 0.13F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Inch)

        'Create the current layer of data
        gphHndle = CalcResults.Proj.Hm.EnrgResults.CostByComponent
        Dim vals() As Single = {gphHndle.Floor, gphHndle.WallDoor, gphHndle.Window, _
                                    gphHndle.Ceiling, gphHndle.Air, gphHndle.HeatingSystem, _
                                    gphHndle.DHW, gphHndle.Cooling}
        Dim appVal As Single = gphHndle.Appliances
        gphHndle = Nothing

        ' On the first build the base case comes from the current run, so the two match and the
        ' savings start at $0.
        If _baseCosts Is Nothing Then
            _baseCosts = CalcResults.Proj.Hm.EnrgResults.CostByComponent.Clone()
        End If
        Dim baseVals() As Single = {}
        Dim baseAppVal As Single = 0
        gphHndle = _baseCosts
        baseVals = { _
                gphHndle.Floor, gphHndle.WallDoor, gphHndle.Window, _
                        gphHndle.Ceiling, gphHndle.Air, gphHndle.HeatingSystem, _
                        gphHndle.DHW, gphHndle.Cooling _
                }
        baseAppVal = gphHndle.Appliances
        gphHndle = Nothing

        _CostByCompGraph = New AkWarmReporting.BarGraph

        With _CostByCompGraph
            .Categories.AddRange(cats)
            .BarSpacing = 0.13F
            .CategoryFont = catFont
            .DrawAxis = True
            ' IIf returns Object, so this Boolean and the bar heights below are converted at run
            ' time.
            .DrawLegend = IIf(_gphState = GraphState.Compare, True, False)

            'Add the current run
            Dim s As New AkWarmReporting.BarGraphSeries
            s.Name = "Current Run"
            s.Values.AddRange(vals)
            ' A lone series gets 0.3 inch bars; in Compare mode each series gets 0.15 inches so
            ' that two bars fit in a category.
            s.BarHeight = IIf(_gphState = GraphState.Current, 0.3F, 0.15F)
            s.ValueLabelFont = valueLabelFont
            s.ValueLabelFormat = "{0:$#,##0}"
            s.BarBrush = New SolidBrush(Color.Blue)
            .Series.Add(s)

            'If Requested, add the base case
            If _gphState = GraphState.Compare Then
                s = New AkWarmReporting.BarGraphSeries
                s.Name = "Base Case"
                s.Values.AddRange(baseVals)
                s.BarHeight = 0.15F
                s.ValueLabelFont = valueLabelFont
                s.ValueLabelFormat = "{0:$#,##0}"
                s.BarBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Green, Color.White)
                .Series.Add(s)
            End If

        End With

        ' Appliances are left out of the bars but counted in both totals. For example, bars
        ' summing $1,800 plus $534 of appliances give $2,334; a base total of $2,658 gives $324 in
        ' savings, and a costlier current run gives a negative value.
        _TotalCostCur = vals.Sum + appVal
        _SavingsToBase = baseVals.Sum + baseAppVal - _TotalCostCur

        ' Invalidating the panel triggers its Paint handler, which draws the new graph and updates
        ' the two cost labels.
        PanelCostByComponentGraph.Invalidate()

    End Sub

    ''' <summary>
    ''' Flips the mode and relabels the button with the other mode, then rebuilds the graph so the
    ''' bar heights and legend match.
    ''' </summary>
    Private Sub btnCostGphToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCostGphToggle.Click
        If _gphState = GraphState.Current Then
            _gphState = GraphState.Compare
            btnCostGphToggle.Text = "Show Current Run Only"
        Else
            _gphState = GraphState.Current
            btnCostGphToggle.Text = "Compare against Base Case"
        End If
        MakeCostByCompGraph()
    End Sub

    ''' <summary>
    ''' Replaces the base with the current costs, so the savings shown drop to $0 until later
    ''' results differ.
    ''' </summary>
    Private Sub btnMakeBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeBase.Click
        _baseCosts = CalcResults.Proj.Hm.EnrgResults.CostByComponent.Clone()
        MakeCostByCompGraph()
    End Sub
    ''' <summary>
    ''' The graph is drawn 0.2 inches narrower than the panel at a 0.1 inch offset. The labels are
    ''' updated here, so they change only when the panel repaints.
    ''' </summary>
    Private Sub PanelCostByComponentGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelCostByComponentGraph.Paint

        If Me.CalcResults Is Nothing Then Exit Sub

        _CostByCompGraph.Draw(e.Graphics, sender.width / e.Graphics.DpiX - 0.2F, 0.1F, 0.1F)

        lblTotalCost.Text = String.Format("Total Cost including Lights/Appliances = {0:$#,##0}", _TotalCostCur)
        lblSavings.Text = String.Format("Savings compared to Base Case = {0:$#,##0}", _SavingsToBase)

    End Sub
    ''' <summary>
    ''' InputBox returns an empty string when cancelled, so printing still goes ahead with a blank
    ''' note. The report receives the same graph object and totals that are shown on screen.
    ''' </summary>
    Private Sub btnPrintCostByComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCostByComp.Click
        Dim Note As String = InputBox("Enter a one-line Note to print with this graph, if desired.", , "")


        Dim rep As New AkWarmReporting.ReportCostByComponent(CalcResults.EnergyCalculator, _
                                                             _CostByCompGraph, _TotalCostCur, _SavingsToBase, Note)
        Dim frm As AkWarmReporting.PrintPreviewForm = New AkWarmReporting.PrintPreviewForm
        frm.Report = rep
        frm.Zoom = 0.85R
        frm.ShowDialog()
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        frm.Dispose()

    End Sub

#End Region

#Region "Improvements Tab"
    ''' <summary>
    ''' Written by the progress event and read by the timer tick; the tick resets it to 0 once it
    ''' reaches 100.
    ''' </summary>
    Private _PercentDoneImproveCalc As Integer = 0
    Private Sub mCalcResults_ImprovementCalcError(ByVal message As String) Handles mCalcResults.ImprovementCalcError
        RaiseEvent CalculationError(message)
    End Sub

    ''' <summary>
    ''' Only records the percentage; the visible progress bar changes on the next timer tick.
    ''' </summary>
    Private Sub mCalcResults_ImprovementCalcProgress(ByVal PercentDone As Integer) Handles mCalcResults.ImprovementCalcProgress
        _PercentDoneImproveCalc = PercentDone
    End Sub

    ''' <summary>
    ''' ProgressBar.Value accepts only values within Minimum to Maximum, which default to 0 to 100.
    ''' If no improvements were found, both panels are hidden and LabelNoImprovements, which sits
    ''' underneath, is left showing.
    ''' </summary>
    Private Sub tmrProgBarImprovements_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgBarImprovements.Tick

        progBarImprovements.Value = _PercentDoneImproveCalc
        If _PercentDoneImproveCalc = 100 Then
            tmrProgBarImprovements.Enabled = False
            _PercentDoneImproveCalc = 0
            pnlImproveProgress.Visible = False
            btnSaveOfficial.Enabled = True
            If mCalcResults.ImprovementCalculator.Improvements.Count > 0 Then
                CalculationResultsImprovementsControl21.ImprovementAnalyzer = mCalcResults.ImprovementCalculator
                pnlImprovements.Visible = True
            Else
                pnlImprovements.Visible = False
                pnlImproveProgress.Visible = False
            End If
        Else
            pnlImproveProgress.Visible = True
            pnlImprovements.Visible = False
            btnSaveOfficial.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Improvement results are refreshed from the user's inputs first, so the report reflects
    ''' current selections. The report is the same for either side of the library version cutoff.
    ''' </summary>
    Private Sub btnWordImpReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWordImpReport.Click

        Me.Cursor = Cursors.WaitCursor

        'Only the 2010-03-24 report is in the build, so every library version gets it
        CalcResults.Proj.Hm.ImpResults.RefreshFromUserInputs(CalcResults.Proj.Hm.HmInputs)

        Dim improveRep As AkWarmReporting.IImprovementsReport

        Select Case CalcResults.Proj.Hm.HmInputs.RatingType
            Case Else
                Select Case EnergyUtil.EnergyLibraryVersion
                    Case Is < New DateTime(2009, 9, 5)
                        improveRep = New AkWarmReporting.ReportImprovementsWord_20100324(CalcResults.Proj)
                    Case Else
                        improveRep = New AkWarmReporting.ReportImprovementsWord_20100324(CalcResults.Proj)
                End Select
        End Select

        improveRep.CreateImprovementReport()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Reports Tab"

    ''' <summary>
    ''' Builds four reports in a fixed order, so a list position selects the same report each time.
    ''' The bindings are cleared before being re-added because this runs on every show. Any
    ''' exception from binding is ignored, leaving the labels unbound.
    ''' </summary>
    Private Sub BuildReportList()

        'Define list of reports
        Dim reps As New List(Of AkWarmReporting.PrintableReport)

        Dim r1 As New AkWarmReporting.ReportEnergyRating(CalcResults.Proj)
        r1.WhatToPrint = AkWarmReporting.ReportEnergyRating.PrintRange.Rating_Certificate
        reps.Add(r1)

        Dim r2 As New AkWarmReporting.ReportEnergyRating(CalcResults.Proj)
        r2.WhatToPrint = AkWarmReporting.ReportEnergyRating.PrintRange.Features_Report
        reps.Add(r2)

        Dim r3 As New AkWarmReporting.ReportEnergyFlows(CalcResults.EnergyCalculator)
        reps.Add(r3)

        Dim r4 As New AkWarmReporting.HomeInputsReport(CalcResults.Proj)
        reps.Add(r4)

        DataRepeaterReportList.DataSource = reps

        Try
            LabelReportTitle.DataBindings.Clear()
            LabelReportTitle.DataBindings.Add(New Binding("Text", reps, "Title"))

            LabelReportDescription.DataBindings.Clear()
            LabelReportDescription.DataBindings.Add(New Binding("Text", reps, "Description"))
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Items are reused while scrolling, so both branches set the colours explicitly; otherwise an
    ''' old highlight would remain on a recycled item.
    ''' </summary>
    Private Sub DataRepeaterReportList_DrawItem(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.PowerPacks.DataRepeaterItemEventArgs) Handles DataRepeaterReportList.DrawItem

        If e.DataRepeaterItem Is sender.CurrentItem Then
            e.DataRepeaterItem.BackColor = SystemColors.Highlight
            e.DataRepeaterItem.Controls("PanelReportListItem").BackColor = SystemColors.Highlight
            e.DataRepeaterItem.Controls("PanelReportListItem").ForeColor = SystemColors.HighlightText
        Else
            e.DataRepeaterItem.BackColor = Me.DataRepeaterReportList.BackColor
            e.DataRepeaterItem.Controls("PanelReportListItem").BackColor = Me.DataRepeaterReportList.BackColor
            e.DataRepeaterItem.Controls("PanelReportListItem").ForeColor = SystemColors.ControlText
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking any part of an item, or pressing the button, previews the report at
    ''' CurrentItemIndex in the list that BuildReportList bound as the DataSource.
    ''' </summary>
    Private Sub PreviewReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            LabelReportTitle.DoubleClick, _
            LabelReportDescription.DoubleClick, _
            PanelReportListItem.DoubleClick, _
            ButtonPreviewReport.Click

        Dim frm As New AkWarmReporting.PrintPreviewForm
        frm.Report = DataRepeaterReportList.DataSource(DataRepeaterReportList.CurrentItemIndex)
        frm.Zoom = 0.85R
        frm.ShowDialog()
        ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
        frm.Dispose()

    End Sub


#End Region
End Class
