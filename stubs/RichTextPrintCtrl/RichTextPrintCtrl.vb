Imports System.Drawing.Printing

''' <summary>
''' Stand-in for the outside RichTextPrintCtrl control, which printed a RichTextBox's rich text to a
''' page through a Windows DLL. This one is a RichTextBox that draws its own text with GDI+, run by
''' run in the fonts the text carries, wrapping words at the right margin.
''' </summary>
Public Class RichTextPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the text from charFrom onto e.Graphics within e.MarginBounds and returns the index of the
    ''' first character that did not fit on the page (charTo or more when all of it did).
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        Dim g As Graphics = e.Graphics, box As Rectangle = e.MarginBounds
        Dim txt As String = Text, pos As Integer = charFrom, y As Single = box.Top
        Dim selStart As Integer = SelectionStart, selLength As Integer = SelectionLength
        Dim fmt As New StringFormat(StringFormat.GenericTypographic)
        fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        ' Like the DLL, which drew on the device, ignore the caller's transform and lay out in
        ' MarginBounds units (hundredths of an inch), each word drawn at the origin of a transform
        ' moved to its place. Under Mono, libgdiplus measures text in the screen's dots and sizes
        ' fonts in them whatever the page unit, and a printed page (the one surface without clip
        ' bounds) has 72 points an inch: dots is the surface's dots for one screen dot.
        Dim state As Drawing2D.GraphicsState = g.Save()
        g.ResetTransform() : g.PageUnit = GraphicsUnit.Inch : g.PageScale = 1
        Dim toHundredths As Single = 100, dots As Single = 1
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            toHundredths = 100 / ScreenDpi
            dots = If(g.VisibleClipBounds.Width = 0, 72, g.DpiX) / ScreenDpi
        End If
        charTo = Math.Min(charTo, txt.Length)
        Do While pos < charTo
            ' Gather one printed line as (word, font, x) pieces up to a line feed or the right margin.
            Me.Select(pos, 0)
            Dim x As Single = box.Left + SelectionIndent, lineHeight As Single = 0, i As Integer = pos
            Dim pieces As New List(Of Tuple(Of String, Font, Single))
            Do While i < charTo AndAlso txt(i) <> vbLf
                Dim f As Font = CharFont(i), j As Integer = i + 1
                If txt(i) = vbTab Then
                    x = box.Left + (Math.Floor((x - box.Left) / 50) + 1) * 50
                Else
                    ' A word runs to its trailing space, a line feed or a change of font.
                    Do While j < charTo AndAlso txt(j - 1) <> " " AndAlso txt(j) <> vbLf AndAlso txt(j) <> vbTab AndAlso CharFont(j).Equals(f)
                        j += 1
                    Loop
                    Dim word As String = txt.Substring(i, j - i).Replace(vbCr, "")
                    Dim w As Single = g.MeasureString(word, f, PointF.Empty, fmt).Width * toHundredths
                    If x + w > box.Right AndAlso pieces.Count > 0 Then Exit Do
                    pieces.Add(Tuple.Create(word, f, x))
                    x += w
                End If
                lineHeight = Math.Max(lineHeight, f.GetHeight(100))
                i = j
            Loop
            If lineHeight = 0 Then lineHeight = CharFont(Math.Min(i, txt.Length - 1)).GetHeight(100)
            ' A line that doesn't fit starts the next page, unless it is the page's first.
            If y + lineHeight > box.Bottom AndAlso y > box.Top Then Exit Do
            For Each p In pieces
                Dim wordState As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(p.Item3 / 100, y / 100)
                g.ScaleTransform(dots, dots)
                g.DrawString(p.Item1, p.Item2, Brushes.Black, 0, 0, fmt)
                g.Restore(wordState)
            Next
            y += lineHeight
            pos = If(i < charTo AndAlso txt(i) = vbLf, i + 1, i)
        Loop
        g.Restore(state)
        Me.Select(selStart, selLength)
        Return pos
    End Function

    Private Shared ReadOnly ScreenDpi As Single = Graphics.FromImage(New Bitmap(1, 1)).DpiX

    Private Function CharFont(ByVal index As Integer) As Font
        Me.Select(index, 1)
        Return If(SelectionFont, Font)
    End Function
End Class
