Imports System.Drawing
Imports System.Drawing.Printing
Imports AkWarmCalc
Imports AkWarmCalc.EnergyUtil
Imports AkWarmEnergyLibrary
Imports Boilerplate.EnergyModel
Imports DynamicQuery.ConnectionPool.Pool
Imports DynamicQuery.ConnectionPool
Imports AkWarmEnergyLibraryEntities
Imports Boilerplate

''' <summary>
''' Draws the rating scale into a caller's Graphics. It draws a 0–100 point line, point labels
''' for the standard and the levels, dashed level dividers, star labels and a triangle marking
''' the home, placing everything by converting points to inches through nl.
''' </summary>
Public Class RatingLineDrawing
    Private mG As Graphics
    Private mWidth As Single
    Private mXoffset As Single 'Offset for the left edge of the drawing
    Private mYoffset As Single

    ''' <summary>
    ''' Supplies the standard's points and, through MinPointsForLevel, the threshold for each
    ''' whole and half level.
    ''' </summary>
    Private mRatingInfo As RatingInfo

    ''' <summary>
    ''' This is the Y of the scale line in drawing inches. Star labels and dividers sit above
    ''' it, between 0 and 0.4, and point labels sit below it.
    ''' </summary>
    Private Const mLineY As Single = 0.4

    Public Sub New(ByVal g As Graphics, ByVal Width As Single, Optional ByVal Xoffset As Single = 0, Optional ByVal Yoffset As Single = 0)
        'REM draws the line with BEES rating from x=Xoffset to x=Xoffset+Width
        'mXoffset = Leftmost edge in inches
        'Width = horizontal span of the drawing.  This is scaled to the normal width of 6.75 inches,
        '   but it can be smaller or greater.

        mG = g
        mWidth = Width
        mXoffset = Xoffset
        mYoffset = Yoffset
        ' The record with key 1 is loaded once here, so an instance keeps the thresholds that
        ' were loaded when it was built.
        mRatingInfo = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of RatingInfo)(1)
    End Sub

    Public Enum ColorChoice
        'REM for setting the type of rating displayed
        Color = 0
        Black_and_White = 1
    End Enum


    Public Sub Draw(ByVal RatingPoints As Single, Optional ByVal ColorType As ColorChoice = ColorChoice.Color)
        Dim y As Single

        'Change units of the graphic to "inches".
        'Otherwise, the drawing needs to be scaled and translated to the EnergyRatingCell-scale definitions on the worksheet.
        Dim unt As System.Drawing.GraphicsUnit = mG.PageUnit
        ' The page unit and transform are saved here and restored at the end, so the caller's
        ' Graphics returns to its own coordinates after the translate and scale below.
        Dim gtr As System.Drawing.Drawing2D.Matrix = mG.Transform
        mG.PageUnit = System.Drawing.GraphicsUnit.Inch
        'Note -- there may be a downstream rescaling based upon the other layout conditions.
        'Set the translations for the graphics so the width of the drawing is between 0 and 6.75 inches
        mG.TranslateTransform(mXoffset, mYoffset)
        ' Scales the 6.75-inch drawing to mWidth; for example, a Width of 4.5 gives a factor
        ' of 0.667, so nl(100) at 6.438 lands about 4.29 inches right of mXoffset.
        mG.ScaleTransform(mWidth / 6.75, mWidth / 6.75)


        'Color scheme
        Dim C As Color = IIf(ColorType = ColorChoice.Color, Color.Green, Color.Black)
        Dim pn As New Pen(C, 0.02)
        Dim sb As New SolidBrush(C)

        'Draw the line, lettering, and ticks
        mG.DrawLine(pn, nl(0), mLineY, nl(100), mLineY)

        DrawTick(0, "", pn)
        DrawTick(100, "", pn)

        Dim xBees As Single = mRatingInfo.BEESpts
        DrawTick(xBees, "BEES" & vbCrLf & "Standard", pn)

        ' Step 0.5 labels every threshold from 1.5 to 5.5. A threshold equal to the standard's
        ' points is skipped so its number is not printed twice.
        For dLevel As Single = 1.5 To 5.5 Step 0.5
            y = mRatingInfo.MinPointsForLevel(dLevel)
            If y <> xBees Then DrawTick(y, "", pn)
        Next dLevel

        'Draw the home's triangle and label
        Dim p As Single = nl(RatingPoints)
        ' The triangle points down: its tip is on the line and its 0.14-inch base is at y
        ' 0.29, just below the "Your Home" label drawn at 0.16.
        Dim pts(2) As PointF
        pts(0) = New PointF(p, mLineY)
        pts(1) = New PointF(p - 0.07, 0.29)
        pts(2) = New PointF(p + 0.07, 0.29)
        sb = New SolidBrush(C)
        mG.FillPolygon(sb, pts)

        Dim f As New Font("Arial", 0.12, FontStyle.Bold, GraphicsUnit.Inch)

        C = IIf(ColorType = ColorChoice.Color, Color.Red, Color.Black)
        sb = New SolidBrush(C)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        mG.DrawText("Your Home", f, sb, p, 0.16, sf)

        'Draw the lines for the levels
        Dim x As Single

        Dim pnLev As New Pen(Color.Black, 0.01)
        pnLev.DashStyle = Drawing2D.DashStyle.Custom
        pnLev.DashPattern = New Single() {0.04, 0.02}
        'Full levels
        For dLevel As Single = 1 To 6
            x = nl(mRatingInfo.MinPointsForLevel(dLevel))
            mG.DrawLine(pnLev, x, mLineY, x, 0)
        Next
        'Partial levels
        For dLevel As Single = 1.5 To 5.5
            x = nl(mRatingInfo.MinPointsForLevel(dLevel))
            mG.DrawLine(pnLev, x, mLineY, x, 0.28F)

            'Print the "+" between levels
            Dim x2 As Single = nl(mRatingInfo.MinPointsForLevel(dLevel + 0.5))
            mG.DrawText("+", f, Brushes.Black, (x + x2) / 2, 0.26, sf)
        Next


        'Star level lettering
        f = New Font("Arial", 0.12, FontStyle.Regular, GraphicsUnit.Inch)
        For s As Single = 1 To 5
            ' Each star label is centered between the thresholds of level s and level s + 1.
            x = (nl(mRatingInfo.MinPointsForLevel(s)) + nl(mRatingInfo.MinPointsForLevel(s + 1))) / 2
            Dim str As String = String.Format("{0} star", s)
            mG.DrawText(str, f, Brushes.Black, x, 0, sf)
        Next


        'Set the units of the graphic to the entry values
        mG.PageUnit = unt
        mG.Transform = gtr
    End Sub

    ''' <summary>
    ''' Maps 0–100 points onto a line that starts 0.313 inch in and is 6.125 inches long; for
    ''' example, 50 points gives 0.313 + 3.0625 = 3.376.
    ''' </summary>
    Private Function nl(ByVal pts As Single) As Single
        'Normalize a point to the line start and the 6.125-inch length
        Return 0.313F + pts / 100 * 6.125F
    End Function

    Private Sub DrawTick(ByVal pts As Single, ByVal text As String, ByVal pn As Pen)
        Dim x As Single = nl(pts)

        'Draw the number of points and text below the line
        Dim str As String = FormatNumber(pts, 0)
        ' A nonempty text becomes a second line under the point number.
        If Len(text) Then str &= vbCrLf & text

        Dim Center As New StringFormat
        Center.Alignment = StringAlignment.Center

        Dim f As New Font("Arial", 0.12, FontStyle.Regular, GraphicsUnit.Inch)
        mG.DrawText(str, f, Brushes.Black, x, mLineY + 0.02, Center)
    End Sub
End Class
