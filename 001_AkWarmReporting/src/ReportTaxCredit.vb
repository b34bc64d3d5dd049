Imports AkWarmCalc

''' <summary>
''' Draws a one-page tax credit certificate in inches. Either a numbered error list, a "does not
''' qualify" notice, or the declarations and signature block follow the header and savings tables.
''' </summary>
Public Class ReportTaxCredit
	Inherits PrintableReport
	''' <summary>
	''' The project whose home inputs, rater details and file name fill the certificate.
	''' </summary>
	Private _Proj As AkWarmCalc.Project
    ''' <summary>Short, human-readable string that names the report</summary>
    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Homebuilder Tax Credit Report"
        End Get
    End Property
    ''' <summary>Short, human-readable string that describes the report</summary>
    Public Overrides ReadOnly Property Description() As String
        Get
            Return "Determines compliance with Federal Homebuilder Tax Credit program and prints needed documentation. You must also print attach the Home Inputs Report for compliance."
        End Get
    End Property
    Public Sub New(ByVal proj As AkWarmCalc.Project)
        _Proj = proj
    End Sub

    Protected Overrides Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.PrintPage(sender, e)
        ' Column positions in inches: LeftM is where the dwelling and software values start, and
        ' ColR is the certifier value column and the date column of the signature block.
        Dim LeftM As Single = 2.0F
        Dim ColL3 As Single = 4.87F
        Dim ColR As Single = 5.57F

        Dim StrFont As New System.Drawing.Font("Arial", 0.25, FontStyle.Bold, GraphicsUnit.Inch)
        Dim str As String
        'Printing Master Drawing Object
        Dim SD As New StringDrawer(G, StrFont)
        ' X = 4.25 is the midpoint of the 0.75 to 7.75 span that the rule lines use, so centered
        ' text sits in the middle of the printed area.
        SD.Alignment = StringAlignment.Center

        SD.CurY = 0.75
        SD.CurX = 4.25
        SD.Draw("Federal Homebuilder Tax Credit Compliance")
        SD.CurFont = New Font("Arial", 0.14, FontStyle.Bold, GraphicsUnit.Inch)
        Dim h As HomeInputs = _Proj.Hm.HmInputs
        With h
            SD.CurY = 1.25
            SD.Alignment = StringAlignment.Near
            ' This evaluates to 1, which is single line spacing.
            SD.LineSpacing = 1 + 0 / 12
            ' Each label and its multi-line value are drawn from the same starting row, so the
            ' value block sits beside its label.
            SD.Draw("Dwelling:", FontStyle.Bold, 0.75)
            ' Only the state code "AK", in any case, is spelled out as Alaska; other states print
            ' as stored. The rating date prints as M/d/yyyy.
            str = .HomeAddr & vbCrLf & .HomeCity & ", " & IIf(.HomeState.ToUpper = "AK", "Alaska", .HomeState) & " " & .HomeZip & vbCrLf _
             & "Rating Date: " & Format(.RatingDateTime, "M/d/yyyy")
            SD.Draw(str, LeftM)

            SD.Draw("Certifier: ", FontStyle.Bold, ColL3)
            str = .Rater.FirstLastName
            ' Adds the rater's company, address, city line, phone and email to the certifier block
            ' after the name.
            StringDrawer.AddToString(.Rater.Company, str)
            StringDrawer.AddToString(.Rater.Address, str)
            StringDrawer.AddToString(.Rater.CityStateZip, str)
            StringDrawer.AddToString(.Rater.Phone, str)
            StringDrawer.AddToString(.Rater.Email, str)
            SD.Draw(str, ColR)

            Dim ver As New VersionInfo
            ' Moves down four font heights to clear the multi-line dwelling and certifier blocks
            ' before the software block starts.
            SD.CurY += SD.FontHeight * 4.0
            SD.Draw("Software:", FontStyle.Bold, 0.75)
            str = "AkWarm ver. " & ver.AppVersion & vbCrLf & _
                  "Calculation ver. " & ver.AkWarmCalcVersion & vbCrLf & _
                  "Energy Library " & Format(ver.LibraryVersion, "M/d/yyyy") & vbCrLf & _
                  "File Name: " & IO.Path.GetFileName(_Proj.FileName)
            SD.Draw(str, LeftM)
            ' The rule under the header is placed four font heights below the software block.
            Dim curY As Single = SD.CurY + SD.FontHeight * 4.0
            Using rulePen As New System.Drawing.Pen(Color.Black, 0.015)
                G.DrawLine(rulePen, 0.75F, curY, 7.75F, curY)
            End Using

            ' Any entry here stops the report after the errors are listed, so no savings figures
            ' are printed for an invalid setup.
            Dim Errors As New List(Of String) 'Can be used for other warnings, too in the future
            Dim dt As DateTime = New VersionInfo().LibraryVersion
            Dim minLibDate As New DateTime(2009, 10, 1)
            ' For example, a library dated 9/15/2009 adds the first error.
            If dt < minLibDate Then
                Errors.Add("You must use an Energy Library more current than 10/1/2009 in order to determine Tax Credit Compliance.")
            End If
            If h.HouseType = HomeInputs.HomeType.Multi_Family_Whole_Building Then
                Errors.Add("The Tax Credit can only apply to a single dwelling, not an entire multi-family building.")
            End If
            If Errors.Count <> 0 Then
                SD.CurY = curY + 0.2
                SD.CurFont = New Font("Arial", 0.17, FontStyle.Bold, GraphicsUnit.Inch)
                SD.Draw("The following Errors occurred during the Tax Credit analysis:", FontStyle.Bold, 0.75)
                SD.ChangeFontStyle(0)
                SD.IncrementLine(2.0)

                For i As Integer = 0 To Errors.Count - 1
                    str = String.Format("{0}.  {1}", i + 1, Errors(i))
                    ' Measuring with a 7 inch wide layout gives the wrapped height, so CurY moves
                    ' past every wrapped line plus one blank line before the next numbered error.
                    Dim S1 As SizeF = G.MeasureString(str, SD.CurFont, New SizeF(7, 10))
                    G.DrawString(str, SD.CurFont, Brushes.Black, New RectangleF(0.75, SD.CurY, 7, 5))
                    SD.CurY += S1.Height + SD.FontHeight
                Next
                Exit Sub
            End If

            ' Rate must run before any TaxCrLoad, savings or Qualifies value is read, because
            ' those results are read from this object after it rates the inputs.
            Dim ourTaxCredit As New AkWarmCalc.IECCrating
            ourTaxCredit.Rate(h)

            SD.CurY = curY + 0.14
            ' PrintSavingsTable depends on each Draw moving down one line, so auto-increment must
            ' be on before the tables are drawn.
            SD.AutoIncrementLine = True
            SD.LineSpacing = 1.1
            SD.Draw("Energy Savings Calculation", FontStyle.Bold, 0.75)
            SD.IncrementLine()
            Dim Col1 As Single = 2.3
            SD.CurX = Col1
            ' Compares the home as built with the reference home. It passes at 50 percent savings
            ' or more, which is the 0.5 argument.
            PrintSavingsTable(SD, "Energy Use Savings", _
              ourTaxCredit.TaxCrLoad(AkWarmCalc.IECCrating.TaxCrLoadType.Reference), _
              ourTaxCredit.TaxCrLoad(AkWarmCalc.IECCrating.TaxCrLoadType.QualifyingNormalized), _
              ourTaxCredit.TotalSavingsFrac, _
              ourTaxCredit.TotalSavingsPass, 0.5)

            SD.IncrementLine()
            SD.CurX = Col1
            ' Compares the envelope-only target with the reference home against the lower 10
            ' percent threshold.
            PrintSavingsTable(SD, "Envelope Load Savings", _
              ourTaxCredit.TaxCrLoad(AkWarmCalc.IECCrating.TaxCrLoadType.Reference), _
              ourTaxCredit.TaxCrLoad(AkWarmCalc.IECCrating.TaxCrLoadType.Qualifying), _
              ourTaxCredit.EnvelopeSavingsFrac, _
              ourTaxCredit.EnvelopeSavingsPass, 0.1)

            SD.AutoIncrementLine = False
            SD.Alignment = StringAlignment.Near
            SD.AutoIncrementLine = False
            SD.LineSpacing = 1.0
            SD.IncrementLine()
            SD.CurFont = New System.Drawing.Font("Arial", 0.13, FontStyle.Regular, GraphicsUnit.Inch)
            ' The note appears only for homes without a cooling system, because the cooling rows
            ' in the tables are modeled anyway.
            If Not h.CoolingSys.IsPresent Then
                str = "NOTE: Even though this home does not have a cooling system, tax credit rules require modeling the home as if it does have a cooling system."
                Dim S1 As SizeF = G.MeasureString(str, SD.CurFont, New SizeF(7, 10))
                G.DrawString(str, SD.CurFont, Brushes.Black, New RectangleF(0.75, SD.CurY, 7, 5))
                SD.CurY += S1.Height
            End If
            ' The rule is placed just below the note, or below the tables when there is no note.
            curY = SD.CurY + 0.08
            G.DrawLine(New System.Drawing.Pen(Color.Black, 0.015), 0.75F, curY, 7.75F, curY)

            ' A failing home gets only a centered notice, with no declarations or signature lines.
            If Not ourTaxCredit.Qualifies Then
                SD.CurY = curY + 0.2
                SD.CurFont = New Font("Arial", 0.2, FontStyle.Bold, GraphicsUnit.Inch)
                SD.Alignment = StringAlignment.Center
                SD.Draw("Dwelling does Not Qualify for Tax Credit.", 4.25F)
                Exit Sub
            End If
            SD.CurFont = New Font("Arial", 0.11, FontStyle.Regular, GraphicsUnit.Inch)
            SD.CurY = curY + 0.12
            ' These are the compliance declarations that the certifier signs. They are wrapped
            ' into a 7 inch wide box, and their measured height sets where the perjury statement
            ' starts.
            str = "This dwelling unit has a projected level of annual heating and cooling energy consumption that is at least 50 percent below the annual level of heating and cooling energy consumption of a reference dwelling unit in the same climate zone.  " & _
                  "Building envelope component improvements alone account for a level of annual heating and cooling energy consumption that is at least 10 percent below the annual level of heating and cooling energy consumption of a reference dwelling unit in the same climate zone.  " & _
                  "Heating and cooling energy and cost savings have been calculated in the manner prescribed in section 2.02 of IRS Notice 2006-27.  " & _
                  "Field inspections of the dwelling unit (or of other dwelling units using the sampling protocol found in the current ENERGYSTAR for Homes Sampling Protocol Guidelines) performed by the eligible certifier during and after the completion of the construction have confirmed that all features of the home affecting such heating and cooling energy consumption comply with the design specifications provided to the eligible certifier."
            Dim S2 As SizeF = G.MeasureString(str, SD.CurFont, New SizeF(7, 10))
            G.DrawString(str, SD.CurFont, Brushes.Black, New RectangleF(0.75, SD.CurY, 7, 5))
            SD.CurY += S2.Height
            SD.IncrementLine()
            SD.CurFont = New Font("Arial", 0.13, FontStyle.Regular, GraphicsUnit.Inch)
            str = "Under penalties of perjury, I declare that I have examined this certification, including accompanying documents, and to the best of my knowledge and belief, the facts presented in support of this certification are true, correct, and complete."
            Dim S3 As SizeF = G.MeasureString(str, SD.CurFont, New SizeF(7, 10))
            G.DrawString(str, SD.CurFont, Brushes.Black, New RectangleF(0.75, SD.CurY, 7, 5))
            SD.CurY += S3.Height
            ' Leaves three lines of blank space to sign above the signature and date labels.
            SD.IncrementLine(3)
            SD.Draw("Certifier Signature", 1.15F)
            SD.Draw("Date", ColR)
            ' Both lines sit just above the labels. The signature line runs from 1.15 to ColR -
            ' 0.5 = 5.07 inches, and the date line runs from 5.57 to 7.35 inches.
            curY = SD.CurY - 0.05
            G.DrawLine(New System.Drawing.Pen(Color.Black, 0.01), 1.15F, curY, ColR - 0.5F, curY)
            G.DrawLine(New System.Drawing.Pen(Color.Black, 0.01), ColR, curY, 7.35F, curY)

            SD.IncrementLine(3)
            SD.Draw("Attachments:", FontStyle.Bold, 0.75)
            SD.Draw("  AkWarm Home Inputs Report", FontStyle.Regular)
            ' The certificate always fits on a single page.
            e.HasMorePages = False

            'End of Each-page routine
        End With
    End Sub
    ''' <summary>
    ''' Draws a three-column table: row labels at the caller's CurX, then this home's values and the
    ''' reference values, both right-aligned. The savings verdict is centered below it.
    ''' </summary>
    Private Sub PrintSavingsTable(ByRef sd As StringDrawer, _
      ByVal tableTitle As String, _
      ByVal refLoad As SingleDictionary(Of AkWarmCalc.IECCrating.TaxCrEndUse), _
      ByVal thisLoad As SingleDictionary(Of AkWarmCalc.IECCrating.TaxCrEndUse), _
      ByVal savings As Double, ByVal DoesPass As Boolean, ByVal passSavings As Double)
        ' With the caller's X of 2.3, ColL2 = 5.1 and ColR = 6.0. Both value columns end at those
        ' positions because they use far alignment.
        Dim ColL As Single = sd.CurX
        Dim ColL2 As Single = ColL + 2.8
        Dim ColR As Single = ColL2 + 0.9
        sd.Alignment = StringAlignment.Near
        sd.Draw(tableTitle, FontStyle.Bold, ColL)
        sd.Draw("(Values are Annual MMBtu)", FontStyle.Italic, ColL)
        ' Columns are drawn one at a time. CurY is reset to this row so the value columns line up
        ' with the label rows.
        Dim top As Single = sd.CurY
        ' Skips two lines so the first label row lines up with the first value, below the two-line
        ' "This / Home" and "Reference / Home" headings.
        sd.IncrementLine(2.0)
        sd.Draw("Space Heating, Primary", FontStyle.Regular, ColL)
        sd.Draw("Space Heating, Secondary", ColL)
        sd.Draw("Space Cooling", ColL)
        sd.Draw("Total", ColL)
        sd.CurY = top
        sd.Alignment = StringAlignment.Far
        sd.Draw("This", ColL2)
        sd.Draw("Home", ColL2)

        Dim Dotline As Single = sd.CurY - 0.025
        ' Underlines the column headings from 4.4 to 6.0 inches when ColL is 2.3.
        G.DrawLine(New System.Drawing.Pen(Color.Black, 0.01), ColL2 - 0.7F, Dotline, ColR, Dotline)
        sd.Draw(Format(thisLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceHeatingPrimary), "0.00"), ColL2)
        sd.Draw(Format(thisLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceHeatingSecondary), "0.00"), ColL2)
        sd.Draw(Format(thisLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceCooling), "0.00"), ColL2)
        ' The total row shows the sum of every end use in the dictionary.
        sd.Draw(Format(thisLoad.Sum, "0.00"), ColL2)
        sd.CurY = top
        sd.Draw("Reference", ColR)
        sd.Draw("Home", ColR)
        sd.Draw(Format(refLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceHeatingPrimary), "0.00"), ColR)
        sd.Draw(Format(refLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceHeatingSecondary), "0.00"), ColR)
        sd.Draw(Format(refLoad(AkWarmCalc.IECCrating.TaxCrEndUse.SpaceCooling), "0.00"), ColR)
        ' After the three reference rows, a full-width line is drawn above the totals, from ColL
        ' to ColR.
        Dotline = sd.CurY - 0.022
        G.DrawLine(New System.Drawing.Pen(Color.Black, 0.01), ColL, Dotline, ColR, Dotline)
        sd.Draw(Format(refLoad.Sum, "0.00"), ColR)
        ' Centers the verdict between the table edges, at (2.3 + 6.0) / 2 = 4.15 inches.
        sd.CurX = (ColL + ColR) / 2
        sd.Alignment = StringAlignment.Center
        ' For example, savings 0.5234 with DoesPass True and passSavings 0.5 gives "Savings:
        ' 52.34%, PASS (must be at least 50%)". PASS or FAIL comes from DoesPass and is not
        ' computed from savings here.
        Dim str As String = String.Format("Savings: {0:0.00%}, {1} (must be at least {2:0%})", savings, IIf(DoesPass, "PASS", "FAIL"), passSavings)
        sd.Draw(str, FontStyle.Bold)
    End Sub
End Class
