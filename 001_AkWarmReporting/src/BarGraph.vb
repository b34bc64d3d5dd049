''' <summary>
''' Class that represents a simple group bar graph.
''' </summary>
Public Class BarGraph
    ''' <summary>
    ''' Bar categories.
    ''' </summary>
    Public Property Categories() As New List(Of String)

    ''' <summary>
    ''' Bar series data.
    ''' </summary>
    Public Property Series() As New List(Of BarGraphSeries)

    ''' <summary>
    ''' Specifies the numerber of inches between each bar.
    ''' </summary>
    Public Property BarSpacing As Single = 0.1

    ''' <summary>
    ''' Font used to display the category names.
    ''' </summary>
    Public Property CategoryFont As Font = New Font("Arial", 0.13, FontStyle.Regular, GraphicsUnit.Inch)

    ''' <summary>
    ''' Specifies whether an Axis line should be drawn at the base of the bars.
    ''' </summary>
    Public Property DrawAxis As Boolean = False

    ''' <summary>
    ''' Specifies whether a legend should be drawn below the bar graph.
    ''' </summary>
    Public Property DrawLegend As Boolean = False

    ''' <summary>
    ''' Draws the bar graph on the specified graph context.
    ''' </summary>
    ''' <param name="Width">The width of the bar graph in inches.</param>
    Public Sub Draw(ByVal g As Graphics, ByVal Width As Single, ByVal Xoffset As Single, ByVal Yoffset As Single)
        ' Store original values
        Dim gPageUnit As GraphicsUnit = g.PageUnit
        ' The transform is saved before TranslateTransform so the caller's transform comes
        ' back intact at the end, since the translation is composed onto whatever transform
        ' the caller already set.
        Dim gTransform As System.Drawing.Drawing2D.Matrix = g.Transform()

        ' Set up graphics library
        g.PageUnit = GraphicsUnit.Inch
        ' PageUnit is switched to inches before this call, so Xoffset and Yoffset are read as
        ' inches.
        g.TranslateTransform(Xoffset, Yoffset)

        ' Calculate total height
        Dim totHeight As Single = Me.BarSpacing
        ' totHeight is the height of one category group: every series' bar height plus one
        ' BarSpacing. For example, two series of 0.17 with spacing 0.1 give 0.44 inches.
        For Each S As BarGraphSeries In Series
            totHeight += S.BarHeight
        Next

        ' Calculate max label width
        Dim maxCategoryWidth As Single = Nothing, maxValueLabelWidth As Single = Nothing
        ' Measurements come back in inches because PageUnit was set earlier; the widest
        ' category name sets the width of the label column.
        For Each Category As String In Categories
            Dim labelSz As SizeF = g.MeasureText(Category, CategoryFont)
            If labelSz.Width > maxCategoryWidth Then maxCategoryWidth = labelSz.Width
        Next

        ' Enumerable.Max throws on an empty sequence, so every series needs at least one
        ' value.
        Dim maxValue As Single = Single.MinValue
        For Each Serie As BarGraphSeries In Series
            Dim labelWidth As Single = Serie.MaxValueLabelWidth(g)
            If labelWidth > maxValueLabelWidth Then maxValueLabelWidth = labelWidth

            Dim sMaxValue As Single = Serie.Values.Max()
            If sMaxValue > maxValue Then maxValue = sMaxValue
        Next

        ' Calculate the length of the graph's bar graph section
        Dim barGraphWidth As Single = Width - maxCategoryWidth - maxValueLabelWidth - 0.05F ' MARGIN
        ' The scale is chosen so the largest value's bar spans the whole bar section. For
        ' example, Width 5, category column 1.2 and label column 0.6 leave 3.15 inches; with a
        ' largest value of 100, each unit is 0.0315 inches.
        Dim xScaleMult As Single = barGraphWidth / maxValue ' ideally at this point we expect values to be greater than zero

        ' Bars start just right of the category column. Category labels are right-aligned to
        ' end 0.05 inches before this point, which leaves a gap of that size.
        Dim barGraphXpos As Single = maxCategoryWidth + 0.05F ' MARGIN

        ' Draw each bar
        Dim yPos As Single = BarSpacing / 2
        ' Values(i) is read for every category, so each series must hold at least
        ' Categories.Count values.
        For i As Integer = 0 To Categories.Count - 1
            For Each Serie As BarGraphSeries In Series
                Serie.DrawBar(g, Serie.Values(i), xScaleMult, barGraphXpos, yPos)
                yPos += Serie.BarHeight
            Next
            ' Groups start at half a spacing and add a full spacing after each group, so each
            ' group sits centered in a slice of height totHeight. With 0.44 slices, group 0
            ' runs from 0.05 to 0.39 and group 1 starts at 0.49.
            yPos += BarSpacing
        Next

        If DrawAxis Then
            ' Draw axis line
            Dim bulletPen As New Pen(Color.Black, 0.014F)
            ' The axis runs the full height of all group slices, from 0 to totHeight times the
            ' category count.
            g.DrawLine(bulletPen, barGraphXpos, 0, barGraphXpos, totHeight * Categories.Count)
            bulletPen.Dispose()
        End If

        ' Draw category labels
        Dim labelFontHeight As Single = g.MeasureText("X", CategoryFont).Height
        Dim sFormat As New StringFormat()
        ' With Far alignment and a point origin, each label ends at the x given to DrawText
        ' rather than starting there.
        sFormat.Alignment = StringAlignment.Far
        ' Each label is centered vertically in its group slice. The first label sits at
        ' (totHeight minus text height) / 2, and each later label moves down one full slice.
        yPos = (totHeight - labelFontHeight) / 2
        For Each Category As String In Categories
            g.DrawText(Category, CategoryFont, Brushes.Black, barGraphXpos - 0.05F, yPos, sFormat)
            yPos += totHeight
        Next

        If DrawLegend Then
            ' Calculate the width of the full legend
            Dim legWidth As Single = 0.4F * (Series.Count - 1)
            For Each Serie As BarGraphSeries In Series
                ' The measure-only call returns an entry's width without drawing it, so the
                ' whole legend can be centered under Width.
                legWidth += Serie.DrawLegend(g, 0, 0, True)
            Next

            ' Draw each bar graph section legend
            Dim legXpos As Single = (Width - legWidth) / 2
            ' The legend sits one BarSpacing below the bottom of the last group slice.
            yPos = Categories.Count * totHeight + BarSpacing
            For Each Serie As BarGraphSeries In Series
                ' Each entry advances the cursor by its own width plus the 0.4-inch gap used
                ' in the width total.
                legXpos += Serie.DrawLegend(g, legXpos, yPos) + 0.4F
            Next
        End If

        ' Restore original values
        g.PageUnit = gPageUnit
        ' The page unit and transform are put back, so later drawing on g is not in inches or
        ' offset.
        g.Transform = gTransform
    End Sub
End Class

''' <summary>
''' Holds one data series: one value per category, drawn as one bar in each group, plus its
''' legend entry.
''' </summary>
Public Class BarGraphSeries
    ''' <summary>
    ''' This margin separates a bar's end from its value label. It is also added to the measured
    ''' label width so the reserved column matches the drawn position.
    ''' </summary>
    Const LBL_MARGIN As Single = 0.05

    ''' <summary>
    ''' Specifies the name of the series in the legend.
    ''' </summary>
    Public Property Name() As String = ""

    ''' <summary>
    ''' Specifies the series data values.
    ''' </summary>
    Public Property Values() As New List(Of Single)

    ''' <summary>
    ''' Identifies the bar height expressed in inches.
    ''' </summary>
    Public Property BarHeight() As Single = 0.17

    ''' <summary>
    ''' Represents the bar fill color.
    ''' </summary>
    Public Property BarBrush As Brush = New SolidBrush(Color.LightGray)

    ''' <summary>
    ''' Represents the bar border color.
    ''' </summary>
    Public Property BarBorderColor As Color = Color.Black

    ''' <summary>
    ''' Specifies whether value labels should appear next to each bar.
    ''' </summary>
    Public Property ShowValueLabels As Boolean = True

    ''' <summary>
    ''' The format string is passed to String.Format with the value as argument 0.
    ''' </summary>
    Public Property ValueLabelFormat As String = "{0}"

    ''' <summary>
    ''' Font used to display the value labels.
    ''' </summary>
    Public Property ValueLabelFont As Font = New Font("Arial", 0.13, FontStyle.Regular, GraphicsUnit.Inch)

    ' Returns the max width of the value labels in inches.
    Public Function MaxValueLabelWidth(ByVal G As Graphics) As Single
        ' With labels hidden, this returns 0, so BarGraph reserves no label column for the
        ' series.
        If ShowValueLabels Then
            Dim maxLabelWidth As Single = Nothing
            For Each val As Single In Values
                Dim labelStr As String = String.Format(ValueLabelFormat, val)
                Dim labelSz As SizeF = G.MeasureText(labelStr, ValueLabelFont)
                If labelSz.Width > maxLabelWidth Then maxLabelWidth = labelSz.Width
            Next
            Return maxLabelWidth + LBL_MARGIN
        Else
            Return 0
        End If
    End Function

    ' The width of the drawn bar will be scaled by scaleMult.
    Public Sub DrawBar(ByVal G As Graphics, ByVal v As Single, ByVal scaleMult As Single, ByVal xPos As Single, ByVal yPos As Single)
        ' Calculate value as a function of scaleMult then draw the rect
        Dim w As Single = scaleMult * v
        ' Negative values are drawn leftward from xPos by shifting the rectangle left and
        ' using a positive width. Negative bars are always filled light gray, not with
        ' BarBrush.
        If w >= 0 Then
            G.FillRectangle(BarBrush, xPos, yPos, w, BarHeight)
        Else
            Using negBrush As New SolidBrush(Color.LightGray)
                G.FillRectangle(negBrush, xPos + w, yPos, -w, BarHeight)
            End Using
        End If
        ' PEN_WIDTH is a class constant in inches, declared at the end of the class.
        Dim barPen As New Pen(BarBorderColor, PEN_WIDTH)
        If w >= 0 Then
            G.DrawRectangle(barPen, xPos, yPos, w, BarHeight)
        Else
            G.DrawRectangle(barPen, xPos + w, yPos, -w, BarHeight)
        End If
        barPen.Dispose()

        If ShowValueLabels Then
            ' Draw the text value as a string
            Dim labelFontHeight As Single
            labelFontHeight = G.MeasureText("X", ValueLabelFont).Height

            Dim labelStr As String = String.Format(ValueLabelFormat, v)
            ' For positive bars the label follows the bar end; for negative bars Math.Max
            ' places it just right of xPos. Either way it is centered vertically on the bar.
            G.DrawText(labelStr, ValueLabelFont, Brushes.Black, xPos + Math.Max(w, 0) + LBL_MARGIN, yPos + (BarHeight - labelFontHeight) / 2)
        End If
    End Sub

    ''' <summary>
    ''' Draws a legend graphic that includes the bar colors/fill symbol and series name.
    ''' </summary>
    Public Function DrawLegend(ByVal G As Graphics, ByVal xPos As Single, ByVal yPos As Single, Optional ByVal MeasureOnly As Boolean = False) As Single
        ' This is the width in inches of the legend's sample bar.
        Const BAR_WIDTH As Single = 0.37

        ' Legend text is 80% of the bar height, so a 0.17-inch bar gives 0.136-inch text.
        Dim legFont As New Font(ValueLabelFont.FontFamily, BarHeight * 0.8F, FontStyle.Regular, GraphicsUnit.Inch)
        Dim nameSz As SizeF = G.MeasureText(Name, legFont)
        ' The gap between the sample bar and the name is half the text height.
        Dim nameMargin As Single = nameSz.Height * 0.5F
        Dim addlWidth As Single = BAR_WIDTH + nameMargin + nameSz.Width

        ' In measure mode nothing is drawn, but the same width is returned.
        If Not MeasureOnly Then
            G.FillRectangle(BarBrush, xPos, yPos, BAR_WIDTH, BarHeight)
            Using legPen As New Pen(BarBorderColor, PEN_WIDTH)
                G.DrawRectangle(legPen, xPos, yPos, BAR_WIDTH, BarHeight)
            End Using

            G.DrawText(Name, legFont, Brushes.Black, xPos + BAR_WIDTH + nameMargin, yPos + (BarHeight - nameSz.Height) / 2)
        End If

        legFont.Dispose()
        ' Return how much horizontal space we used that can be divided amongst a series of these objects
        Return addlWidth
    End Function

    ''' <summary>
    ''' The width is in inches because drawing happens while PageUnit is Inch.
    ''' </summary>
    Const PEN_WIDTH As Single = 0.015
End Class
