Imports System.Drawing
Imports System.Drawing.Printing
Imports AkWarmCalc

''' <summary>
''' Prints one page of monthly energy flows, then annual totals and a December design heat loss.
''' Every figure is read from the EnergyCalc passed to the constructor, which this class never
''' changes, so its calculations must already be done before the page prints.
''' </summary>
Public Class ReportEnergyFlows
    Inherits PrintableReport

    Dim mEnergyCalc As EnergyCalc

    Public Sub New(ByVal EnergyCalculator As EnergyCalc)
        MyBase.New()
        mEnergyCalc = EnergyCalculator
    End Sub

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Heating Energy Flows Report"
        End Get
    End Property

    Public Overrides ReadOnly Property Description() As String
        Get
            Return "Shows monthly losses and gains for the home and estimates the design heating load."
        End Get
    End Property

    ''' <summary>
    ''' Layout is in inches on a letter page. The StringDrawer cursor moves down only through
    ''' IncrementLine and CurY, and each Draw takes its own X, so the order of calls sets the
    ''' order of the printed lines.
    ''' </summary>
    Protected Overrides Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.PrintPage(sender, e)

        Dim BigFont As New Font("Arial", 0.3F, FontStyle.Bold, GraphicsUnit.Inch)

        'Print the title
        Dim SDR As New StringDrawer(G, BigFont)
        SDR.Alignment = StringAlignment.Center
        SDR.CurY = 1
        ' This is half of an 8.5-inch page width, so the center-aligned title sits in the
        ' middle of the sheet.
        SDR.CurX = 8.5 / 2
        SDR.Draw("AkWarm Heating Energy Flows Report")
        SDR.IncrementLine(2)

        Dim LabelX As Single = 2.3
        SDR.Alignment = StringAlignment.Near

        'Print the header
        With mEnergyCalc.Home
            SDR.CurFont = New Font("Arial", 0.15F, FontStyle.Bold, GraphicsUnit.Inch)
            SDR.Draw("Client:  ", 1.5F)
            ' Each label is drawn at 1.5 and its value at LabelX (2.3), so the header values
            ' line up in one column.
            SDR.Draw(.ClientString, FontStyle.Regular, LabelX)
            SDR.IncrementLine(1)

            SDR.Draw("Home at:  ", FontStyle.Bold, 1.5)
            SDR.Draw(.HomeAddr, FontStyle.Regular, LabelX)
            SDR.IncrementLine(1)

            SDR.Draw(.HomeCity & ", " & .HomeState & "  " & .HomeZip, LabelX)
        End With

        'Setup X variables
        Dim XSep As Single = 0.7
        ' Columns are 0.7 inch apart: XLab is 2.2, XHrs 2.9, XLoss 3.6 and so on up to XInfil
        ' at 7.1. Numbers are right-aligned so they end at these X values. Heads are centered
        ' at X minus XMid (0.245), which puts them over the numbers.
        Dim XMid As Single = XSep * 0.35
        Dim XLab As Single = 1.5 + XSep   'Leave an extra section for the dividing line
        Dim XHrs As Single = XLab + XSep
        Dim XLoss As Single = XHrs + XSep
        Dim XIGgross As Single = XLoss + XSep
        Dim XIGnet As Single = XIGgross + XSep
        Dim XSolGross As Single = XIGnet + XSep
        Dim XSolNet As Single = XSolGross + XSep
        Dim XInfil As Single = XSolNet + XSep

        SDR.IncrementLine(2)
        SDR.Draw("Energy Flows below are in Btu/hour", FontStyle.Bold Or FontStyle.Italic, 1.5)
        SDR.IncrementLine(1.5)

        'Column heads
        SDR.Alignment = StringAlignment.Center
        SDR.Draw("Gross", FontStyle.Bold, XLoss - XMid)
        SDR.Draw("Gross", XIGgross - XMid)
        SDR.Draw("Useable", XIGnet - XMid)
        SDR.Draw("Gross", XSolGross - XMid)
        SDR.Draw("Useable", XSolNet - XMid)
        SDR.Draw("Natural", XInfil - XMid)
        SDR.IncrementLine(1)

        SDR.Draw("Month", XLab - XMid)
        SDR.Draw("Hours", XHrs - XMid)
        SDR.Draw("Loss", XLoss - XMid)
        SDR.Draw("Internal", XIGgross - XMid)
        SDR.Draw("Internal", XIGnet - XMid)
        SDR.Draw("Solar", XSolGross - XMid)
        SDR.Draw("Solar", XSolNet - XMid)
        SDR.Draw("Infil cfm", XInfil - XMid)
        SDR.IncrementLine(1.5)

        ' The rule sits 0.05 inch above the first data row. It runs from the left margin to
        ' XInfil, the right edge of the last right-aligned column.
        G.DrawLine(New Pen(Color.Black, 0.015F), 1.5F, SDR.CurY - 0.05F, XInfil, SDR.CurY - 0.05F)


        'Data for the months
        Dim strMonth() As String = MonthArray.MonthAbbrev
        Dim iHours() As Single = MonthArray.HoursInMonth
        Dim Loss As MonthArray = mEnergyCalc.LossGr.Total() 'Includes injection loss
        Dim IntGain As MonthArray = mEnergyCalc.IntGainGr
        Dim IntGainNet As MonthArray = mEnergyCalc.IntGainNet
        Dim SolGain As MonthArray = mEnergyCalc.SolarGr.Total() 'Includes glazing losses
        Dim SolGainNet As MonthArray = mEnergyCalc.SolarNet
        Dim Infil As MonthArray = mEnergyCalc.NatInfil

        SDR.CurFont = New Font(SDR.CurFont, FontStyle.Regular)
        SDR.NumFormat = "#,##0"
        ' The month arrays are read at indexes 1 through 12, giving one row per month, so
        ' index 0 is never printed.
        For iMonth As Integer = 1 To 12
            SDR.Alignment = StringAlignment.Center
            SDR.Draw(strMonth(iMonth), XLab - XMid)
            SDR.Alignment = StringAlignment.Far
            SDR.DrawNum(iHours(iMonth), XHrs)
            SDR.DrawNum(Loss(iMonth), XLoss)
            SDR.DrawNum(IntGain(iMonth), XIGgross)
            SDR.DrawNum(IntGainNet(iMonth), XIGnet)
            SDR.DrawNum(SolGain(iMonth), XSolGross)
            SDR.DrawNum(SolGainNet(iMonth), XSolNet)
            SDR.DrawNum(Infil(iMonth), XInfil)
            SDR.IncrementLine(1)
        Next iMonth

        'Draw the annual summary
        SDR.AutoIncrementLine = True
        ' The summary lines below have no IncrementLine between them, so they rely on this
        ' flag to move down after each Draw.
        SDR.IncrementLine(1)
        SDR.Alignment = StringAlignment.Near
        SDR.Draw("Annual Energy Flows", FontStyle.Bold, 1.5)
        SDR.IncrementLine(0.5)

        ' Each total is divided by 1,000,000 so it prints in MMBtu with one decimal.
        SDR.Draw(String.Format("Gross Loss:  {0:#,##0.0} MMBtu", (Loss.TotalHourly) / 1000000), FontStyle.Regular, 1.5)

        SDR.IncrementLine(0.5)
        SDR.Draw(String.Format("Gross Internal:  {0:#,##0.0} MMBtu", (IntGain.TotalHourly) / 1000000), 1.5F)
        SDR.Draw(String.Format("Useable Internal:  {0:#,##0.0} MMBtu", (IntGainNet.TotalHourly) / 1000000), 1.5F)
        ' Utilization is useable gain over gross gain; for example, 15.0 of 20.0 MMBtu gives
        ' 0.750. A zero gross gain would mean dividing by zero, so 1 is printed instead.
        Dim intergalUtil As Single = IIf(IntGain.TotalHourly <> 0, IntGainNet.TotalHourly / IntGain.TotalHourly, 1)
        SDR.Draw(String.Format("Internal Utilization:  {0:0.000}", intergalUtil), 1.5F)

        SDR.IncrementLine(0.5)
        SDR.Draw(String.Format("Gross Solar:  {0:#,##0.0} MMBtu", (SolGain.TotalHourly) / 1000000), 1.5F)
        SDR.Draw(String.Format("Useable Solar:  {0:#,##0.0} MMBtu", (SolGainNet.TotalHourly) / 1000000), 1.5F)
        Dim sorlarUtil As Single = IIf(SolGain.TotalHourly <> 0, SolGainNet.TotalHourly / SolGain.TotalHourly, 1)
        SDR.Draw(String.Format("Solar Utilization:  {0:0.000}", sorlarUtil), 1.5F)

        SDR.IncrementLine(0.5)
        ' Net load subtracts the useable internal and solar gains from the gross loss, not the
        ' gross gains.
        SDR.Draw(String.Format("Net Heat Load:  {0:#,##0.0} MMBtu", (Loss.TotalHourly - IntGainNet.TotalHourly - SolGainNet.TotalHourly) / 1000000), 1.5F)

        'Calculate the design heat load.
        '   Calculate Garage and Living UAs for 12th month
        Dim dUALiving As Single = mEnergyCalc.UAShell(ShellComponent.IndoorTemp.Living_Space).Sum() + mEnergyCalc.UAAir(ShellComponent.IndoorTemp.Living_Space)(12)
        Dim dUAGarage As Single = mEnergyCalc.UAShell(ShellComponent.IndoorTemp.Cool).Sum() + mEnergyCalc.UAAir(ShellComponent.IndoorTemp.Cool)(12)
        Dim dDesignT As Single = mEnergyCalc.Wx.HtDesignTemp
        Dim dDesignHL As Single

        SDR.IncrementLine(1)
        SDR.Draw("December UA Values and Design Heat Loss", FontStyle.Bold, 1.5)
        SDR.IncrementLine(0.5)
        SDR.Draw(String.Format("Living Space UA:  {0:#,##0.0} Btu/hr/deg-F", dUALiving), FontStyle.Regular, 1.5)
        SDR.Draw(String.Format("Garage UA:  {0:#,##0.0} Btu/hr/deg-F", dUAGarage), 1.5F)

        ' Both UAs are multiplied by the same difference between 70 and the design
        ' temperature, so the garage is treated as held at 70 like the living space. For
        ' example, UAs of 300 and 50 with a -20 design temperature give 350 × 90 = 31,500
        ' Btu/hour.
        dDesignHL = (dUALiving + dUAGarage) * (70 - dDesignT)
        SDR.Draw(String.Format("Design Heat Loss of Conditioned Space (70 deg F Indoor and Garage): {0:#,##0} Btu/hour", dDesignHL), 1.5F)

        SDR.IncrementLine(1)
        SDR.Draw("The above value is the required amount of heat delivered to the conditioned spaces.", 1.5F)
        SDR.Draw("If you need to determine the required Input Rating of the heating system, you must ", 1.5F)
        SDR.Draw("increase this figure to account for the inefficiency of the heating distribution system,", 1.5F)
        SDR.Draw("the inefficiency of the furnace or boiler, and an appropriate sizing safety margin.", 1.5F)

        ' Stamps the page with the current calculation version and library date.
        Dim versionInfo As New VersionInfo
        versionInfo.SetToCurrent()
        SDR.IncrementLine(1)
        SDR.CurFont = New System.Drawing.Font("Arial", 0.12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Inch)
        SDR.Draw(String.Format("AkWarmCalc ver. {0}, Energy Library ver. {1:M/d/yyyy}", versionInfo.AkWarmCalcVersion, versionInfo.LibraryVersion), 1.5F)

        'Done!
        e.HasMorePages = False

    End Sub

End Class
