Imports System.Drawing.Printing

Imports AkWarmCalc
Imports AkWarmEnergyLibraryEntities

Public Class ReportEnergyRating
    Inherits PrintableReport

    ''' <summary>
    ''' Selects which pages a print job produces. BeginPrint uses it to choose the first page, and
    ''' PrintPage uses it to decide whether the certificate is followed by the features pages.
    ''' </summary>
    Enum PrintRange
        Rating_Certificate
        Features_Report
        All
    End Enum
    ''' <summary>
    ''' Names the physical pages in the order they can print. Features2 only follows Features1 when
    ''' the notes and footer would not fit on Features1.
    ''' </summary>
    Private Enum Page
        RatingCert
        Features1
        Features2
    End Enum

    ''' <summary>
    ''' The project whose inputs and results every page reads. Values are read at print time, not
    ''' copied when the report is built, so edits made after construction still show on the
    ''' printout.
    ''' </summary>
    Private _Proj As Project

    ''' <summary> The current rating info object in the energy library. </summary>
    Private mRatingInfo As RatingInfo = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject( _
                                                                Of RatingInfo)(1)

    ''' <summary> What pages are to be printed on this report? </summary>
    Private mWhatToPrint As PrintRange = PrintRange.All   ' the default

    ''' <summary> Internal variable to track which page we are printing now. </summary>
    Private mPageToPrint As Page

    ''' <summary>
    ''' Builds the display name from WhatToPrint. For All, the two single-page titles are joined
    ''' with " + ".
    ''' </summary>
    Overrides ReadOnly Property Title() As String
        Get
            Select Case WhatToPrint
                Case PrintRange.All
                    Return "Energy Rating Certificate" & " + " & "Energy Features Report"
                Case PrintRange.Features_Report
                    Return "Energy Features Report"
                Case PrintRange.Rating_Certificate
                    Return "Energy Rating Certificate"
                Case Else
                    Return ""
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Gives a description matching WhatToPrint, so the title and description always describe the
    ''' same page selection.
    ''' </summary>
    Overrides ReadOnly Property Description() As String
        Get
            Select Case WhatToPrint
                Case PrintRange.Rating_Certificate
                    Return "The Certificate that shows the Official or Unofficial Energy Rating of " & _
                           "the home."
                Case PrintRange.Features_Report
                    Return "A report showing the summary R-values, heating efficiencies, and other " & _
                           "energy characteristics of the home."
                Case PrintRange.All
                    Return "A report with both the Energy Rating Certificate and the summary R-values, " & _
                           "heating efficiencies, and energy characteristics of the home."
                Case Else
                    Return ""
            End Select
        End Get
    End Property


    ''' <summary>
    ''' Only stores the project. The page selection keeps its default of All until WhatToPrint is
    ''' set.
    ''' </summary>
    Sub New(ByVal proj As Project)
        _Proj = proj
    End Sub

    ''' <summary> Which specific pages to print. </summary>
    ''' <remarks> A user-controllable property that can be linked to the Page Layout
    ''' form. </remarks>
    Public Property WhatToPrint() As PrintRange
        Get
            ' Returns the backing field that PrintPage also reads directly when deciding what
            ' follows the certificate.
            Return mWhatToPrint
        End Get
        Set(ByVal value As PrintRange)
            ' A new value takes effect at the next BeginPrint, because that is where the starting
            ' page is chosen.
            mWhatToPrint = value
        End Set
    End Property

    ''' <summary> Start printing and set the first page to be printed. </summary>
    Protected Overrides Sub BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        ' The base class runs first, then the page cursor is reset. This order lets each new job,
        ' such as a preview followed by a real print, start again from the first page instead of
        ' continuing from the last job's position.
        MyBase.BeginPrint(sender, e)
        ' All and Rating_Certificate both begin with the certificate. Features_Report skips
        ' straight to the first features page.
        Select Case WhatToPrint
            Case PrintRange.All, PrintRange.Rating_Certificate
                mPageToPrint = Page.RatingCert
            Case Else
                mPageToPrint = Page.Features1
        End Select
    End Sub

    Protected Overrides Sub PrintPage(ByVal sender As Object, _
                ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' The base handling runs before any page is drawn. Each branch below then draws one page
        ' and sets HasMorePages, which tells the print framework whether to raise PrintPage again.
        MyBase.PrintPage(sender, e)

        ' Works as a small state machine. With All, the sequence is RatingCert, then Features1,
        ' then Features2 only if Features1 reports overflow. With Rating_Certificate it stops
        ' after one page, and with Features_Report it starts at Features1.
        Select Case mPageToPrint
            Case Page.RatingCert
                PrintRatingCertificate(G)
                If mWhatToPrint = PrintRange.Rating_Certificate Then
                    e.HasMorePages = False
                Else
                    mPageToPrint = Page.Features1
                    e.HasMorePages = True
                End If
            Case Page.Features1
                ' PrintEnergyFeatures1 returns True when the rater notes and footer were held back
                ' for lack of room. Those are then printed by the Features2 branch on the next
                ' call.
                If PrintEnergyFeatures1(G) Then
                    mPageToPrint = Page.Features2
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Case Page.Features2
                PrintEnergyFeatures2(G)
                e.HasMorePages = False
        End Select
    End Sub

    ''' <summary>
    ''' Draws the whole certificate on one page around a center line at x = 4.25, the midpoint of
    ''' the border rectangle drawn from 0.5 to 8.0. Every centered string uses the sf format, so its
    ''' x value is the text's center rather than its left edge.
    ''' </summary>
    Private Sub PrintRatingCertificate(ByVal G As Graphics)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        G.DrawRectangle(New Pen(Color.Black, 0.015), 0.5F, 0.5F, 7.5F, 10)

        ' If not an official rating, write UNOFFICIAL over the center...
        If Not _Proj.IsOfficial Or _Proj.IsDirty Then
            ' Rotates the drawing surface so the watermark runs at an angle. It covers both a
            ' project that is not official and one that is official but has unsaved changes.
            G.RotateTransform(-20)
            G.DrawText("UNOFFICIAL", _
                         New Font("Courier New", 0.9, FontStyle.Bold, GraphicsUnit.Inch), _
                         New SolidBrush(Color.FromArgb(150, 150, 150)), 0.2, 3.5)
            ' Undoes the rotation. Without it, every later element on the certificate would also
            ' be drawn at -20 degrees.
            G.RotateTransform(+20)
        End If

        ' Draw the logo:
        G.DrawImage(My.Resources.SOLNORIA_logo, 0.85F, 0.75F, 1.7F, 1.2F)

        ' Left-aligned title placed to the right of the logo, which spans x 0.85 to 2.55.
        G.DrawText("HOME ENERGY RATING CERTIFICATE", _
                     New Font("Arial", 0.24, FontStyle.Bold, GraphicsUnit.Inch), Brushes.Black, _
                     3.1, 1)


        'Address:
        Dim s As String = "The Home Located At:"
        ' The height of one line in this font is measured once and reused. It places the address
        ' block directly under the caption.
        Dim f As New Font("Times New Roman", 0.17, FontStyle.Regular, GraphicsUnit.Inch)
        Dim w As SizeF = G.MeasureText(s, f)
        Dim lineheight As Single = w.Height
        G.DrawText(s, f, Brushes.Black, 4.25, 1.67, sf)

        ' Street, then city and state on a second line. A state of "AK" in any letter case is
        ' spelled out as Alaska; any other state prints as entered.
        s = _Proj.Hm.HmInputs.HomeAddr & vbCrLf & _
            _Proj.Hm.HmInputs.HomeCity & ", " & _
            IIf(_Proj.Hm.HmInputs.HomeState.ToUpper = "AK", "Alaska", _Proj.Hm.HmInputs.HomeState)
        G.DrawText(s, New Font(f, FontStyle.Italic), Brushes.Black, 4.25, 1.67 + lineheight, sf)

        ' Energy Rating STARS:
        s = "Has Been Energy-Rated As:"
        ' From here on, f is the bold version. It serves all the following headings and the two
        ' boxed values.
        f = New Font(f, FontStyle.Bold)
        G.DrawText(s, f, Brushes.Black, 4.25, 2.42, sf)

        ' Only the whole number of stars is drawn as repeated characters. For example, a
        ' RatingStars of 4.5 gives NumStars = 4, and the fraction is handled below.
        Dim NumStars As Integer = CInt(Math.Truncate(_Proj.Hm.RateResults.RatingStars))
        Dim FontStars As New Font("Wingdings", 0.28, FontStyle.Bold, GraphicsUnit.Inch)
        w = G.MeasureText(StrDup(NumStars, Chr(171)), FontStars)
        Dim StarsWidth As Single = w.Width
        ' Any fractional part, not only .5, adds a single "+" after the stars.
        Dim HalfStar As Boolean = (_Proj.Hm.RateResults.RatingStars <> Int(_Proj.Hm.RateResults.RatingStars))
        Dim FontPlus As New Font("Arial", 0.28, FontStyle.Bold, GraphicsUnit.Inch)
        Dim xPos, xPosPlus As Single   ' left-most point for stars and "+".
        ' With a "+", the row is shifted left by half the plus sign's width so that stars and plus
        ' together stay centered. For example, with stars 1.2 wide and "+" 0.2 wide, the stars
        ' start at 4.25 - 0.6 - 0.1 = 3.55. The plus then runs from 4.75 to 4.95, whose midpoint
        ' with 3.55 is 4.25.
        If HalfStar Then
            Dim xc As Single = 4.25 - StarsWidth / 2
            w = G.MeasureText("+", FontPlus)
            xPos = xc - w.Width / 2
        Else
            xPos = 4.25 - StarsWidth / 2
        End If
        ' The "+" starts where the stars end. It is drawn 0.02 higher than the stars because it
        ' uses a different font.
        xPosPlus = xPos + StarsWidth
        G.DrawText(StrDup(NumStars, Chr(171)), FontStars, Brushes.Black, xPos, 2.67)
        If HalfStar Then G.DrawText("+", FontPlus, Brushes.Black, xPosPlus, 2.65)

        'Rating score
        G.DrawText(mRatingInfo.RatingStarsDesc(_Proj.Hm.RateResults.RatingPoints), _
                     f, Brushes.Black, 4.25, 2.97, sf)
        G.DrawText("Overall Efficiency of Home" & vbNewLine & _
                     String.Format("{0:0.0} points", _Proj.Hm.RateResults.RatingPoints), _
                     f, Brushes.Black, 4.25, 3.3, sf)
        ' The same RatingPoints value drives both the text above and this drawing, so the two
        ' always agree.
        Dim ratinglinedrawing As New RatingLineDrawing(G, 6.5, 1, 3.8)
        ratinglinedrawing.Draw(_Proj.Hm.RateResults.RatingPoints, RatingLineDrawing.ColorChoice.Black_and_White)

        ' Projected annual energy costs
        G.DrawText("Projected Annual Energy Costs", f, Brushes.Black, 4.25, 4.75, sf)

        ' Shows the cost as whole dollars with thousands separators. For example, 1834.6 prints as
        ' "$1,835 per year".
        s = String.Format("{0:$#,##0} per year", _Proj.Hm.EnrgResults.EnergyCost)
        w = G.MeasureText(s, f)
        Dim boxwidth As Single = w.Width
        w = G.MeasureText(s, f)
        lineheight = w.Height
        ' Pads the shaded box by 0.02 on each side. The box's top is set 0.02 above the text's y,
        ' so the text sits inside the fill and border.
        Dim margins As Single = 0.02
        boxwidth += 2 * margins
        lineheight += 2 * margins
        Dim p As New Pen(Color.Black, 0.01)
        Dim b As New System.Drawing.SolidBrush(Color.FromArgb(220, 220, 220))
        ' Fill is drawn before the outline and the text, so neither is covered by the gray brush.
        G.FillRectangle(b, 4.25F - boxwidth / 2, 5 - margins, boxwidth, lineheight)
        G.DrawRectangle(p, 4.25F - boxwidth / 2, 5 - margins, boxwidth, lineheight)
        G.DrawText(s, f, Brushes.Black, 4.25, 5, sf)

        'CO2 results:
        G.DrawText("Amount of CO2 Produced by the Home", f, Brushes.Black, 4.25, 5.4, sf)
        ' Same boxed layout as the cost value, placed 0.65 lower. The pen, brush and margins are
        ' reused.
        s = String.Format("{0:#,##0} pounds per year", _Proj.Hm.EnrgResults.CO2)
        w = G.MeasureText(s, f)
        boxwidth = w.Width
        w = G.MeasureText(s, f)
        lineheight = w.Height
        boxwidth += 2 * margins
        lineheight += 2 * margins
        G.FillRectangle(b, 4.25F - boxwidth / 2, 5.65F - margins, boxwidth, lineheight)
        G.DrawRectangle(p, 4.25F - boxwidth / 2, 5.65F - margins, boxwidth, lineheight)
        G.DrawText(s, f, Brushes.Black, 4.25, 5.65, sf)

        ' Bar graph:
        f = New Font("Arial", 0.17, FontStyle.Bold, GraphicsUnit.Inch)
        G.DrawText("BREAKDOWN OF HEATING COSTS, $ PER YEAR", f, Brushes.Black, 4.25, 6.25, sf)
        ' Labels pair with the vals array below by position. Adding or reordering a category means
        ' changing both arrays the same way.
        Dim cats() As String = {"Floor", _
                                "Wall/Door", _
                                "Window", _
                                "Ceiling", _
                                "Air/Vent", _
                                "Htg System Loss", _
                                "Hot Water"}
        ' Builds a one-series bar graph of heating cost per building component. Each value label
        ' uses the same whole-dollar format as the cost box.
        With _Proj.Hm.EnrgResults.CostByComponent
            Dim vals() As Single = {.Floor, .WallDoor, .Window, .Ceiling, .Air, .HeatingSystem, .DHW}
            Dim bc As New BarGraph
            bc.Categories.AddRange(cats)
            bc.BarSpacing = 0.13
            bc.CategoryFont = New Font("Arial", 0.15, FontStyle.Regular, GraphicsUnit.Inch)
            Dim s1 As New BarGraphSeries
            s1.Values.AddRange(vals)
            s1.BarHeight = 0.23
            s1.ValueLabelFont = bc.CategoryFont
            s1.ValueLabelFormat = "{0:$#,##0}"
            s1.BarBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, _
                                                   Color.Black, Color.White)
            bc.Series.Add(s1)
            ' Placed at 6.65, just below the graph heading at 6.25.
            bc.Draw(G, 6.5, 1, 6.65F)
        End With

        '----- The remainder of data should be kept out of the "dirty" state.

        ' Various property description stuff:
        Dim margin As Single = 0.75
        ' The lower block is written through a StringDrawer cursor, CurX and CurY. Each Draw call
        ' may switch the font style, and the horizontal gaps come from nudging CurX between items.
        Dim st As New StringDrawer(G, New Font("Times New Roman", 0.15, FontStyle.Bold, GraphicsUnit.Inch))
        With _Proj.Hm.HmInputs
            st.CurY = 9.25
            st.CurX = margin
            st.Draw("Client: ")
            st.Draw(.ClientString, FontStyle.Regular)
            st.CurX += 0.1
            st.Draw("Rater: ", FontStyle.Bold)
            ' The company is appended with a comma only when it is non-empty, so a rater without a
            ' company shows just the name.
            s = .Rater.FirstLastName & _
                        IIf(.Rater.Company.Length <> 0, ", " & .Rater.Company, "")
            st.Draw(s, FontStyle.Regular)
            st.CurX += 0.1
            st.Draw("Date: ", FontStyle.Bold)
            st.Draw(FormatDateTime(.RatingDateTime, DateFormat.ShortDate), FontStyle.Regular)

            st.IncrementLine(1.3)
            st.CurX = margin
            st.Draw("Rater's City: ", FontStyle.Bold)
            st.Draw(.Rater.CityStateZip, FontStyle.Regular)
            st.CurX += 0.2
            st.Draw("Contact: ", FontStyle.Bold)
            ' Email and fax are each added only when non-empty. For example, a phone with no email
            ' but a fax gives "phone, FAX number".
            Dim s2 As String = .Rater.Phone & _
                    IIf(.Rater.Email.Length <> 0, ", " & .Rater.Email, "") & _
                    IIf(.Rater.Fax.Length <> 0, ", FAX " & .Rater.Fax, "")
            st.Draw(s2, FontStyle.Regular)
        End With
        st.IncrementLine(1)

        ' Only the file name is printed, not its folder path.
        Dim filename As String = System.IO.Path.GetFileName(_Proj.FileName)
        st.CurX = margin
        st.CurFont = New Font("Times New Roman", 0.13, FontStyle.Regular, GraphicsUnit.Inch)
        ' The library value is formatted with a date pattern, so it must be a date-like value for
        ' the format to apply.
        st.Draw(String.Format("ver. {0}, library: {1:M/d/yyyy}, file: {2}, Rating Type: {3}", _
                              _Proj.Hm.EnrgResults.CalcVersionInfo.AkWarmCalcVersion, _
                              _Proj.Hm.EnrgResults.CalcVersionInfo.LibraryVersion, _
                              filename, _
                          GetEnumDescription(_Proj.Hm.HmInputs.RatingType)))
        ' Fixed position for the certification statement, independent of how far the lines above
        ' ran.
        st.CurY = 9.95
        st.CurX = margin
        st.Draw("I certify that this Rating is true and correct, to the best of my knowledge and belief:")
        st.CurX += 0.05
        ' The signature rule starts just after the certification text and runs to x = 7.9. Its
        ' caption sits 0.05 below the line.
        Dim yline As Single = st.CurY + 0.15
        G.DrawLine(New Pen(Color.Black, 0.01), st.CurX, yline, 7.9F, yline)
        st.CurY = yline + 0.05
        st.Draw("Rater Signature")

    End Sub

    ''' <summary> Print the first page of the Energy Features Report. </summary>
    ''' <param name="G"> The graphics object to draw to. </param>
    ''' <returns> True if this page overflowed into the next one. </returns>
    Private Function PrintEnergyFeatures1(ByVal G As Graphics) As Boolean

        ' Lays out the first features page top to bottom. Later positions follow st.CurY, which
        ' grows with wrapped messages and graph height. It ends by checking whether the notes and
        ' footer still fit above 10.5.
        Dim s As String
        Dim sFmt As New StringFormat
        sFmt.Alignment = StringAlignment.Center
        G.DrawText("ENERGY COST AND FEATURES REPORT", _
                     New Font("Arial", 0.18, FontStyle.Bold, GraphicsUnit.Inch), _
                     Brushes.Black, 4.25, 0.5, sFmt)

        Dim st As New StringDrawer(G, New Font("Arial", 0.14, FontStyle.Bold, GraphicsUnit.Inch))
        ' Column x positions for the header block: a label and a value on the left, then a label
        ' and a value on the right. They are reassigned further down for the two-column data list.
        Dim m1 As Single = 1.75
        Dim m2 As Single = 4.62
        Dim m3 As Single = 5.25
        With _Proj.Hm.HmInputs
            st.CurY = 1.0
            st.Draw("Property:", 1.0F)
            s = .ClientString & vbCrLf & .HomeAddr & vbCrLf & .HomeCity & ", " & _
                IIf(.HomeState.ToUpper = "AK", "Alaska", .HomeState)
            st.Draw(s, FontStyle.Regular, m1)
            st.Draw("Rater: ", FontStyle.Bold, m2)
            s = .Rater.FirstLastName
            If .Rater.Company.Length <> 0 Then s &= vbCrLf & .Rater.Company
            If .Rater.Address.Length <> 0 Then s &= vbCrLf & .Rater.Address
            If .Rater.CityStateZip.Length <> 0 Then s &= vbCrLf & .Rater.CityStateZip
            st.Draw(s, FontStyle.Regular, m3)

            st.CurY = 1.6
            st.Draw("House:", FontStyle.Bold, 1.0)
            ' Choose is 1-based, so adding 1 maps a HouseType of 0 to "Single Family". A value
            ' outside 0 to 3 makes Choose return Nothing.
            s = Choose(.HouseType + 1, "Single Family", "Multi-Family, One Unit", _
                       "Mobile Home", "Multi-Family, Whole Building")
            s &= vbCrLf & String.Format("Living Floor Area: {0:#,##0} square feet", .FloorArea.Value)
            ' Presence of a garage is judged from the calculated results, while the area shown
            ' comes from the inputs.
            If _Proj.Hm.EnrgResults.GarageSize <> 0 Then
                s &= vbCrLf & String.Format("Attached Garage, {0:#,##0} square feet", .GarageArea.Value)
            Else
                s &= vbCrLf & "No Attached Garage"
            End If
            st.Draw(s, FontStyle.Regular, m1)

            st.CurY = 1.75
            st.Draw("Rating:", FontStyle.Bold, m2)
            s = GetEnumDescription(.RatingType)
            If .ID.Length <> 0 Then s &= vbCrLf & "ID: " & .ID
            st.Draw(s, FontStyle.Regular, m3)
        End With

        ' Rule separating the property header from the data below.
        G.DrawLine(New Pen(Color.Black, 0.015), 1.0F, 2.14F, 7.5F, 2.14F)


        ' Print the rating warning and energy messages, if any:
        Dim sbf As New Font("Times New Roman", 0.12, FontStyle.Regular, GraphicsUnit.Inch)
        ' y tracks the bottom of the printed messages. Each non-empty message is wrapped into a
        ' 6.5 by 4.0 box, and y moves down by its measured wrapped height.
        Dim y As Single = 2.25
        Dim xPrint As Boolean = False   ' Printed any message yet?
        ' The loop reuses s for each message. Empty messages are skipped entirely, leaving y
        ' unchanged.
        For Each s In {_Proj.Hm.RateResults.RatingMessages, _
                       _Proj.Hm.EnrgResults.EnergyMessages}
            If s.Length <> 0 Then
                Dim d As SizeF = G.MeasureText(s, sbf, New SizeF(6.5, 4.0))
                G.DrawText(s, sbf, Brushes.Black, New RectangleF(1.0, y, 6.5, 4.0))
                y += d.Height
                xPrint = True
            End If
        Next
        ' New label and value columns for the data list: labels at 1.25 and values at 3.5.
        st.CurFont = New Font("Arial", 0.12, FontStyle.Bold, GraphicsUnit.Inch)
        m1 = 1.25
        m2 = 3.5
        With _Proj.Hm.EnrgResults
            st.CurY = y
            ' An extra half-line gap is added only when at least one message was printed above.
            If xPrint Then st.IncrementLine(0.5)
            st.Draw("Envelope Efficiency", 1.0F)
            st.IncrementLine(1)
            st.Draw("Floor Insulation", FontStyle.Regular, m1)
            ' An asterisk marks an R-value that includes ground contact. The footnote below prints
            ' only when either the floor or the wall flag is set.
            st.Draw(String.Format("R-{0:0.0} {1}", _
                                  .AvgR.FloorR, IIf(.AvgR.FloorHasGroundR, "*", "")), m2)
            st.IncrementLine(1)
            st.Draw("Wall/Door Insulation", m1)
            st.Draw(String.Format("R-{0:0.0} {1}", _
                                  .AvgR.WallDoorR, IIf(.AvgR.WallHasGroundR, "*", "")), m2)
            st.IncrementLine(1)
            st.Draw("Ceiling Insulation", m1)
            st.Draw(String.Format("R-{0:0.0}", .AvgR.CeilingR), m2)
            st.IncrementLine(1)
            st.Draw("Window R-Value", m1)
            st.Draw(String.Format("R-{0:0.00}", .AvgR.WindowR), m2)
            st.IncrementLine(1)
            st.Draw("Window to Wall Ratio, Living Space", m1)
            ' The 0.0% format multiplies by 100. For example, 0.153 prints as 15.3%.
            st.Draw(String.Format("{0:0.0%}", .WinWallRatio), m2)
            st.IncrementLine(1)
            st.Draw("South Facing Window Area", m1)
            st.Draw(String.Format("{0:0} square feet", .SouthWinArea), m2)
            st.IncrementLine(1)
            st.Draw("Air Leakage", m1)
            st.Draw(String.Format("{0:0.0} Air Changes per Hour at 50 Pascals", _
                                  _Proj.Hm.HmInputs.EnACH), m2)
            st.IncrementLine(1)
            st.Draw(String.Format("{0:0.00} Air Changes per Hour Natural", .NaturalACH), m2)
            If .AvgR.FloorHasGroundR Or .AvgR.WallHasGroundR Then
                st.IncrementLine(1)
                st.Draw("* Includes the insulating value of the ground in contact with " & _
                        "these envelope components.", m1)
            End If

            st.IncrementLine(1.5)
            st.Draw("Space Heating System", FontStyle.Bold, 1)
            st.IncrementLine(1)
            st.Draw("System Efficiency", FontStyle.Regular, m1)
            st.Draw(FormatPercent(.HtgSysEffic, 0), m2)
            st.IncrementLine(1)
            st.Draw("Fuel Type", m1)
            ' Index 0 is reported as the primary heating fuel and index 1 as the supplemental
            ' fuel, so both entries must exist.
            st.Draw(EnergyUtil.FuelData(_Proj.Hm.HmInputs.SpaceHeaters(0).Fuel).Name, m2)
            st.IncrementLine(1)
            st.Draw("Supplemental Fuel", m1)
            st.Draw(EnergyUtil.FuelData(_Proj.Hm.HmInputs.SpaceHeaters(1).Fuel).Name, m2)
            st.IncrementLine(1)
            st.Draw("Thermostat Setting", m1)
            st.Draw(String.Format("{0:0.0} degrees F", _Proj.Hm.HmInputs.HtgSetpoint.SetpointTemp), m2)
            st.IncrementLine(1)
            st.Draw("Setback Thermostat", m1)
            ' Setback values 0 to 2 map to the three choices through 1-based Choose.
            st.Draw(Choose(_Proj.Hm.HmInputs.HtgSetpoint.Setback + 1, _
                "None", "Yes, Controls Half the Home", "Yes, Controls Entire Home"), m2)

            st.IncrementLine(1.5)
            st.Draw("Water Heater", FontStyle.Bold, 1)
            st.IncrementLine(1)
            ' A first water heater with no fuel is treated as no water heater, and its details are
            ' skipped.
            If _Proj.Hm.HmInputs.DHWheaters(0).Fuel = HomeInputs.FuelType.None Then
                st.Draw("None Present", FontStyle.Regular, m1)
            Else
                st.Draw("Efficiency", FontStyle.Regular, m1)
                st.Draw(String.Format("{0:0%} {1}", .DHWenergyFactor, _
                                      IIf(_Proj.Hm.HmInputs.DHWheaters(0).Blanket, _
                                          "+ Insulating Blanket", "")), m2)
                st.IncrementLine(1)
                st.Draw("Location", m1)
                st.Draw(Choose(_Proj.Hm.HmInputs.DHWheaters(0).Location + 1, _
                               "Conditioned Space", "Semi-Conditioned Space", _
                               "Unconditioned Space"), m2)
                st.IncrementLine(1)
                st.Draw("Fuel Type", m1)
                st.Draw(EnergyUtil.FuelData(_Proj.Hm.HmInputs.DHWheaters(0).Fuel).Name, m2)
            End If

            st.IncrementLine(1.5)
            st.Draw("Space Cooling System", FontStyle.Bold, 1)
            If _Proj.Hm.HmInputs.CoolingSys.IsPresent Then
                st.IncrementLine(1)
                st.Draw("Air Conditioner SEER", FontStyle.Regular, m1)
                st.Draw(String.Format("{0:0.0}", _Proj.Hm.HmInputs.CoolingSys.PlantSEER), m2)
                st.IncrementLine(1)
                st.Draw("Distribution Efficiency", m1)
                st.Draw(String.Format("{0:0%}", _Proj.Hm.HmInputs.CoolingSys.Distribution.Efficiency), m2)
                st.IncrementLine(1)
                st.Draw("Thermostat Setting", m1)
                st.Draw(String.Format("{0:0.0} degrees F", _Proj.Hm.HmInputs.CoolingSetpoint.SetpointTemp), m2)
            Else
                ' With no cooling system, "None Present" goes on the heading's own line because no
                ' line increment precedes it.
                st.Draw("None Present", FontStyle.Regular, m2)
            End If


            st.IncrementLine(1.5)
            st.Draw("Ventilation", FontStyle.Bold, 1)
            ' The ventilation type shares the heading's line in the value column.
            st.Draw(Choose(_Proj.Hm.HmInputs.VentilationSys.VentType + 1, _
                "None", "Continuous Ventilation without Heat Recovery", _
                "Heat Recovery Ventilator"), FontStyle.Regular, m2)

            st.IncrementLine(1.5)
            st.Draw("Other", FontStyle.Bold, 1)
            st.IncrementLine(1)
            st.Draw("Number of Occupants", FontStyle.Regular, m1)
            st.Draw(FormatNumber(_Proj.Hm.HmInputs.Occupants, 0), m2)
            st.IncrementLine(1)
            st.Draw("Clothes Dryer Fuel", m1)
            st.Draw(EnergyUtil.FuelData(_Proj.Hm.HmInputs.DryerFuel).Name, m2)
            st.IncrementLine(1)
            st.Draw("Cooking Range Fuel", m1)
            st.Draw(EnergyUtil.FuelData(_Proj.Hm.HmInputs.RangeFuel).Name, m2)
            st.IncrementLine(1)
            st.Draw("Miscellaneous Lights/Appliance Use", m1)
            st.Draw(Choose(_Proj.Hm.HmInputs.OtherUse + 1, _
                           "Low", "Average", "High"), m2)

            st.IncrementLine(1.5)
            st.Draw("ESTIMATED ANNUAL ENERGY COST", FontStyle.Bold, 1)
            st.IncrementLine(1.3)

            ' Paired by position with the end-use values below, as in the certificate's graph.
            Dim cats() As String = {"Space Heating", _
                                    "Water Heating", _
                                    "Space Cooling", _
                                    "Lights and Appliances"}
            With .CostByEndUse
                Dim vals() As Single = {.Space, .DHW, .Cooling, .Appliances}
                Dim bc As New BarGraph
                bc.CategoryFont = New Font("Arial", 0.13, FontStyle.Regular, GraphicsUnit.Inch)
                bc.Categories.AddRange(cats)
                bc.BarSpacing = 0.1
                Dim bs1 As New BarGraphSeries
                bs1.Values.AddRange(vals)
                bs1.BarBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, _
                                                   Color.Black, Color.White)
                bs1.ValueLabelFont = bc.CategoryFont
                bs1.ValueLabelFormat = "{0:$#,##0}"
                bc.Series.Add(bs1)
                ' The graph's top sits at the current cursor. The cursor is then moved down a
                ' fixed 1.1 to clear the four bars, so more categories would need a larger step.
                bc.Draw(G, 6.5, 1, st.CurY)
            End With

            st.CurY += 1.1
            st.Draw("Space Heating", FontStyle.Bold, m1)
            st.Draw(.SpaceFuel.FuelUseDescription(), FontStyle.Regular, m2)
            st.IncrementLine(1)
            st.Draw("Water Heating", FontStyle.Bold, m1)
            st.Draw(.DHWFuel.FuelUseDescription(), FontStyle.Regular, m2)
            st.IncrementLine(1)
            st.Draw("Space Cooling", FontStyle.Bold, m1)
            st.Draw(.CoolingFuel.FuelUseDescription(), FontStyle.Regular, m2)
            st.IncrementLine(1)
            st.Draw("Lights and Appliances", FontStyle.Bold, m1)
            st.Draw(.AppFuel.FuelUseDescription(), FontStyle.Regular, m2)
            st.IncrementLine(1)
            ' Wraps the resource text inside a 6.25 by 1.0 box. It is measured with the same size
            ' limit, so the cursor moves by the wrapped height.
            G.DrawText(My.Resources.actual_use, _
                         st.CurFont, Brushes.Black, New RectangleF(m1, st.CurY, 6.25, 1.0))
            Dim d As SizeF = G.MeasureText(My.Resources.actual_use, _
                                     st.CurFont, New SizeF(6.25, 1.0))
            st.CurY += d.Height

            ' First asks PrintRaterNotes only for the height of notes plus footer. For example, a
            ' cursor at 9.9 with 0.58 of notes and 0.27 of footer reaches 10.75, which is past
            ' 10.5. Nothing more is drawn here, and True makes PrintPage put them on page 2.
            If st.CurY + PrintRaterNotes(G, st.CurY, True) > 10.5 Then
                ' We are nearing the bottom of the page. Notes won't fit. Move them, and
                ' everything else below, to the next page.
                Return True
            Else
                ' Everything fits, so the notes and footer are drawn below the last line and no
                ' second page is requested.
                PrintRaterNotes(G, st.CurY)
                Return False
            End If
        End With
    End Function


    ''' <summary> Print the second page of the Energy Features Report. This page is only for
    ''' rater notes and other overflow information. It will only print on another page if called
    ''' from the first report page. </summary>
    ''' <param name="G"> The graphics object to draw to. </param>
    Private Sub PrintEnergyFeatures2(ByVal G As Graphics)
        ' Small running header with the report name on the left and "Page 2" right-aligned at 7.5
        ' by the Far alignment.
        Dim f As New Font("Arial", 0.14, FontStyle.Italic, GraphicsUnit.Inch)
        G.DrawText("Energy Features Report", f, Brushes.Black, 1.0, 0.5)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far
        G.DrawText("Page 2", f, Brushes.Black, 7.5, 0.5, sf)
        G.DrawLine(New Pen(Color.Black, 0.015), 1.0F, 0.7F, 7.5F, 0.7F)
        ' Notes start at 0.8, just under the header rule at 0.7.
        PrintRaterNotes(G, 0.8)
    End Sub

    ''' <summary> Print rater notes and other overflow information.  This current version is
    ''' specifically for handling rater notes.  It can be generalized when the need arises.  Prints 
    ''' a standard report footer as well. </summary>
    ''' <param name="y_val"> The current vertical printing location on the page. </param>
    ''' <param name="MeasureOnly"> True if you do not wish to print, but only measure the current text
    ''' and return its height </param>
    ''' <returns> The height of the text (if any) printed. </returns>
    Private Function PrintRaterNotes(ByVal G As Graphics, ByVal y_val As Single, _
                                     Optional ByVal MeasureOnly As Boolean = False) As Single
        ' Total adds up the same gaps and heights that drawing would use. This lets the
        ' measure-only call predict how much room a real call will take.
        Dim Total As Single = 0
        Dim f As New Font("Arial", 0.12, FontStyle.Regular, GraphicsUnit.Inch)
        ' Trimmed first, so notes that are only whitespace count as empty. Then only the footer is
        ' measured or drawn.
        Dim RaterNotes As String = _Proj.Hm.HmInputs.HomeownerNotes.Trim
        If RaterNotes.Length <> 0 Then
            ' Notes wrap to a width of 5.7 and are drawn starting at x 1.8, beside the "Rater
            ' Notes:" label at 1.0.
            Dim s As SizeF = G.MeasureText(RaterNotes, f, New SizeF(5.7, 10))
            Total += 0.08 + s.Height
            If Not (MeasureOnly) Then
                y_val += 0.08
                G.DrawText("Rater Notes:", _
                             New Font(f, FontStyle.Bold), Brushes.Black, 1.0, y_val)
                G.DrawText(RaterNotes, f, Brushes.Black, _
                             New RectangleF(1.8, y_val, 5.7, 11.0))
                ' Moves below the notes so the footer follows them.
                y_val += s.Height
            End If
        End If

        ' Print a standard report footer.
        Dim filename As String = System.IO.Path.GetFileName(_Proj.FileName)
        Dim etxt As String = String.Format("ver. {0}, library: {1:M/d/yyyy}, file: {2}", _
                                           _Proj.Hm.EnrgResults.CalcVersionInfo.AkWarmCalcVersion, _
                                           _Proj.Hm.EnrgResults.CalcVersionInfo.LibraryVersion, _
                                           filename)
        Dim fil As New Font("Times New Roman", 0.13, FontStyle.Regular, GraphicsUnit.Inch)
        ' The footer's measured height is added to Total whether or not the notes were present.
        Dim s1 As SizeF = G.MeasureText(etxt, f, New SizeF(6.5, 11.0))
        Total += 0.07 + s1.Height
        If Not (MeasureOnly) Then
            y_val += 0.07
            G.DrawText(etxt, fil, Brushes.Black, 1.0, y_val)
        End If

        ' Returns the combined height in both modes. Callers use it only when MeasureOnly is True.
        Return Total
    End Function

End Class
