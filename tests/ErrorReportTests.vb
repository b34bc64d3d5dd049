' Drives the error report's e-mail dialog through real forms and checks what a user would see and
' trigger. One test opens the dialog the way the error form's Cancel does. It inspects the dialog
' from a timer because the modal dialog blocks the calling code. The other test clicks the
' dialog's mail link with BROWSER pointing at a script that records the address it is handed.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports AkWarmUI
Imports Xunit

''' <summary>
''' The error report's e-mail form, opened as the error form's Cancel opens it.
''' </summary>
Public Class ErrorReportTests

    ''' <summary>
    ''' Reads a non-public instance property holding a designer control. A wrong name makes
    ''' GetProperty return Nothing, so the call fails with an exception.
    ''' </summary>
    Private Shared Function Member(ByVal form As Object, ByVal name As String) As Control
        Return CType(form.GetType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Control)
    End Function

    <Fact>
    Public Sub EmailFile_shows_the_whole_message_and_the_OK_caption()
        Dim errorForm As New ErrorReportingForm("Test error") With {.AkWarmProject = New AkWarmCalc.Project}
        Dim messageFits, captionDrawn As Boolean
        ' The timer ticks while the modal dialog's message loop runs, so the checks happen before
        ' btnCancel_Click returns.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dia As EmailFile = Application.OpenForms.OfType(Of EmailFile).FirstOrDefault
                If dia Is Nothing Then Return
                timer.Stop()
                Dim label As Control = Member(dia, "lblMessage"), ok As Control = Member(dia, "OK_Button")
                ' Measuring with the label's width and a zero height lets the text wrap freely. A
                ' result taller than the label means lines are cut off.
                messageFits = TextRenderer.MeasureText(label.Text, label.Font, New Size(label.Width, 0), TextFormatFlags.WordBreak).Height <= label.Height
                ' Mono draws no caption on a button too short for its font.
                Using bmp As New Bitmap(ok.Width, ok.Height)
                    ok.DrawToBitmap(bmp, New Rectangle(Point.Empty, ok.Size))
                    ' Scans the middle pixel row from x = 5 to Width - 6, skipping the border, for
                    ' any pixel darker than brightness 0.3, which is taken as caption text.
                    captionDrawn = Enumerable.Range(5, ok.Width - 10).Any(Function(x) bmp.GetPixel(x, ok.Height \ 2).GetBrightness < 0.3)
                End Using
                dia.Close()
            End Sub
        timer.Start()
        ' The private Cancel handler is invoked by reflection. The asserts after it rely on the
        ' tick having run while the dialog was open.
        errorForm.GetType.GetMethod("btnCancel_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(errorForm, {Nothing, EventArgs.Empty})
        timer.Dispose()
        Assert.True(messageFits, "message cut off")
        Assert.True(captionDrawn, "OK has no caption")
    End Sub

    <Fact>
    Public Sub EmailFile_link_hands_its_mailto_address_to_the_desktop()
        ' xdg-open hands an address to the command in BROWSER when no desktop is set up.
        Dim log As String = IO.Path.GetTempFileName(), browser As String = log & ".sh"
        ' The script writes its first argument, the address xdg-open passes on, into the log file.
        IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & log & "'" & vbLf)
        Process.Start("chmod", "+x """ & browser & """").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Using dia As New EmailFile
            Dim link = CType(Member(dia, "LinkLabelEmail"), LinkLabel)
            link.GetType.GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        End Using
        Dim until As Date = Now.AddSeconds(20)
        ' The launch happens in another process, so the log is polled every 100 ms for up to 20
        ' seconds until something is written.
        Do While New IO.FileInfo(log).Length = 0 AndAlso Now < until
            Threading.Thread.Sleep(100)
        Loop
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
        Assert.StartsWith("mailto:errors@developers.example?subject=AkWarm Error&body=", IO.File.ReadAllText(log))
    End Sub

End Class
