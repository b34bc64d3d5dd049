Imports System.Drawing
Imports System.Runtime.CompilerServices

''' <summary>
''' The one place report text is drawn and measured. On .NET these are Graphics.DrawString and
''' MeasureString. Under Mono, libgdiplus lays text out in the surface's own dots from the surface's
''' corner, whatever the PageUnit, sizes fonts at the screen's dots an inch and measures in those,
''' while lines, shapes and transforms follow the PageUnit. So in inch units the text is drawn at
''' the origin of a transform moved to its point and scaled from screen dots to the surface's, and
''' measures come back in inches. A preview page is a bitmap of DpiX dots an inch; a printed page
''' is a PostScript surface of 72 points an inch, the one surface without clip bounds.
''' </summary>
Friend Module ReportText

    Private ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private ReadOnly ScreenDpi As Single = Graphics.FromImage(New Bitmap(1, 1)).DpiX

    Private Function MendsText(ByVal g As Graphics) As Boolean
        Return OnMono AndAlso g.PageUnit = GraphicsUnit.Inch
    End Function

    <Extension()>
    Public Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal font As Font, ByVal brush As Brush, ByVal layout As RectangleF, Optional ByVal format As StringFormat = Nothing)
        If Not MendsText(g) Then
            g.DrawString(s, font, brush, layout, format)
            Return
        End If
        Dim state As Drawing2D.GraphicsState = g.Save()
        Dim dots As Single = If(g.VisibleClipBounds.Width = 0, 72, g.DpiX) / ScreenDpi
        g.TranslateTransform(layout.X, layout.Y)
        g.ScaleTransform(dots, dots)
        g.DrawString(s, font, brush, New RectangleF(0, 0, layout.Width * ScreenDpi, layout.Height * ScreenDpi), format)
        g.Restore(state)
    End Sub

    <Extension()>
    Public Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal font As Font, ByVal brush As Brush, ByVal x As Single, ByVal y As Single, Optional ByVal format As StringFormat = Nothing)
        ' A layout box of no size is the point form: the text neither wraps nor clips.
        DrawText(g, s, font, brush, New RectangleF(x, y, 0, 0), format)
    End Sub

    ''' <summary>The size of the text, wrapped within the layout size where one is given.</summary>
    <Extension()>
    Public Function MeasureText(ByVal g As Graphics, ByVal s As String, ByVal font As Font, Optional ByVal layout As SizeF = Nothing) As SizeF
        If Not MendsText(g) Then Return g.MeasureString(s, font, layout)
        Dim size As SizeF = g.MeasureString(s, font, New SizeF(layout.Width * ScreenDpi, layout.Height * ScreenDpi))
        Return New SizeF(size.Width / ScreenDpi, size.Height / ScreenDpi)
    End Function
End Module
