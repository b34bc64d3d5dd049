Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports AkWarmUI
Imports Xunit

''' <summary>
''' The error report's e-mail form, opened as the error form's Cancel opens it.
''' </summary>
Public Class ErrorReportTests

    Private Shared Function Member(ByVal form As Object, ByVal name As String) As Control
        Return CType(form.GetType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Control)
    End Function

    <Fact>
    Public Sub EmailFile_shows_the_whole_message_and_the_OK_caption()
        Dim errorForm As New ErrorReportingForm("Test error") With {.AkWarmProject = New AkWarmCalc.Project}
        Dim messageFits, captionDrawn As Boolean
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dia As EmailFile = Application.OpenForms.OfType(Of EmailFile).FirstOrDefault
                If dia Is Nothing Then Return
                timer.Stop()
                Dim label As Control = Member(dia, "lblMessage"), ok As Control = Member(dia, "OK_Button")
                messageFits = TextRenderer.MeasureText(label.Text, label.Font, New Size(label.Width, 0), TextFormatFlags.WordBreak).Height <= label.Height
                ' Mono draws no caption on a button too short for its font.
                Using bmp As New Bitmap(ok.Width, ok.Height)
                    ok.DrawToBitmap(bmp, New Rectangle(Point.Empty, ok.Size))
                    captionDrawn = Enumerable.Range(5, ok.Width - 10).Any(Function(x) bmp.GetPixel(x, ok.Height \ 2).GetBrightness < 0.3)
                End Using
                dia.Close()
            End Sub
        timer.Start()
        errorForm.GetType.GetMethod("btnCancel_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(errorForm, {Nothing, EventArgs.Empty})
        timer.Dispose()
        Assert.True(messageFits, "message cut off")
        Assert.True(captionDrawn, "OK has no caption")
    End Sub

End Class
