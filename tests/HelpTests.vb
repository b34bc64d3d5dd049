Imports System.IO
Imports AkWarmUI
Imports Xunit

''' <summary>
''' Help > Contents and the Area Calculator's Help... reach the help viewer with the help file beside
''' the program (under Mono: the program in MONO_HELP_VIEWER, which Help.ShowHelp reads at each call).
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub Help_Contents_and_the_Area_Calculators_Help_open_AkWarm_chm_in_the_viewer()
        ' Without the file both show a message box first (which would wait for a click).
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AkWarm.chm")))
        Dim record As String = Path.GetTempFileName(), viewer As String = record & ".sh"
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & record & """" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Dim viewed = Function(n As Integer) As String()
                         For i As Integer = 1 To 100
                             If File.ReadAllLines(record).Length >= n Then Exit For
                             Threading.Thread.Sleep(50)
                         Next
                         Return File.ReadAllLines(record)
                     End Function
        Dim main As New MDImain, calc As New AreaCalculator2
        Try
            main.ContentsToolStripMenuItem.PerformClick()
            Dim chm As String = viewed(1).Single()
            Assert.Equal("AkWarm.chm", Path.GetFileName(chm))
            Assert.True(File.Exists(chm), chm)
            calc.Show()
            calc.ButtonHelp.PerformClick()
            Assert.Equal(chm & "::/html/area_calculator_3.htm", viewed(2).Last())
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
            calc.Dispose()
            main.Dispose()
            File.Delete(record) : File.Delete(viewer)
        End Try
    End Sub
End Class
