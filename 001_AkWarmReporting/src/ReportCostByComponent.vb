Imports System.Drawing.Printing
Imports System.Drawing
Imports AkWarmCalc

''' <summary>
''' Prints one page with the address header, an optional note, a cost-by-component bar graph built
''' by the caller, the total cost and the savings. The graph and the totals arrive through the
''' constructor and are only drawn here.
''' </summary>
Public Class ReportCostByComponent
    Inherits PrintableReport

    Dim _EnergyCalc As EnergyCalc
    Dim _CostByCompGraph As BarGraph
    Dim _TotalCost As Single
    Dim _SavingsToBase As Single
    Dim _Note As String

    Public Overrides ReadOnly Property Description() As String
        Get
            Return "A report showing the Cost by Component graph."
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Cost by Component Report"
        End Get
    End Property

    Public Sub New(ByVal EnergyCalculator As EnergyCalc, ByVal CostByCompGraph As BarGraph, ByVal TotalCost As Single, ByVal SavingsToBase As Single, ByVal Note As String)
        _EnergyCalc = EnergyCalculator
        _CostByCompGraph = CostByCompGraph
        _TotalCost = TotalCost
        _SavingsToBase = SavingsToBase
        _Note = Note
    End Sub


    Protected Overrides Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.PrintPage(sender, e)

        Dim BigFont As New Font("Arial", 0.3F, FontStyle.Bold, GraphicsUnit.Inch)

        Dim SDR As New StringDrawer(G, BigFont)
        SDR.Alignment = StringAlignment.Center
        SDR.CurY = 1
        SDR.CurX = 8.5 / 2
        SDR.Draw("Cost by Component")
        SDR.IncrementLine(2)

        'Determine LabelX
        Dim LabelX As Single = 1.8
        SDR.Alignment = StringAlignment.Near

        'HEADER INFO
        Dim SmallFont As New Font("Arial", 0.15F, FontStyle.Bold, GraphicsUnit.Inch)
        Dim h As HomeInputs = _EnergyCalc.Home
        With h
            SDR.CurFont = SmallFont
            SDR.Draw("Client:  ", 1)
            SDR.Draw(.ClientString, FontStyle.Regular, LabelX)
            SDR.IncrementLine(1)

            SDR.Draw("Home at:  ", FontStyle.Bold, 1)
            SDR.Draw(.HomeAddr, FontStyle.Regular, LabelX)
            SDR.IncrementLine(1)

            SDR.Draw(.HomeCity & ", " & .HomeState & "  " & .HomeZip, LabelX)
        End With

        ' The note block prints only when the note still has text after trimming, so a note of
        ' spaces alone is skipped.
        If _Note.Trim.Length Then
            SDR.IncrementLine(2)
            SDR.Draw("Note:  ", FontStyle.Bold, 1)
            SDR.Draw(_Note, FontStyle.Regular)
        End If

        SDR.IncrementLine(3)


        ' Draws the graph 6.5 inches wide at x = 1, starting from the current cursor Y. The cursor
        ' is then moved past the graph by hand below.
        _CostByCompGraph.Draw(G, 6.5, 1, SDR.CurY)

        ' A graph with more than one series is treated as including the base-case comparison. In
        ' that case the cursor moves down 4.2 inches instead of 3.8, and a savings line is printed
        ' after the total.
        Dim SavingsPartial As Boolean = _CostByCompGraph.Series.Count > 1
        SDR.CurY += IIf(SavingsPartial, 4.2, 3.8)
        SDR.Draw("Total Annual Energy Cost including Lights/Appliances (not shown above):  ", FontStyle.Regular, 1)
        SDR.Draw(Format(_TotalCost, "$#,##0"), FontStyle.Regular)

        If SavingsPartial Then
            SDR.IncrementLine(1)
            SDR.Draw("Savings relative to Base Case:  ", FontStyle.Regular, 1)
            SDR.Draw(Format(_SavingsToBase, "$#,##0"), FontStyle.Regular)
        End If

        BigFont.Dispose()
        SmallFont.Dispose()
    End Sub
End Class
