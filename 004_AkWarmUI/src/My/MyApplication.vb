Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Logs at Critical level with the stack trace appended to the message, before any
            ' dialog opens.
            My.Application.Log.WriteException(e.Exception, TraceEventType.Critical, "; Unhandled Exception;  Exception: " & e.Exception.StackTrace)
            Dim eRF As New ErrorReportingForm(e.Exception.ToString, "")
            If My.Application.MainForm IsNot Nothing Then
                ' TryCast gives Nothing when no child is active or the active child is not a Home,
                ' so no project is attached.
                Dim activeHome As Home = TryCast(My.Application.MainForm.ActiveMdiChild, Home)
                If activeHome IsNot Nothing Then
                    eRF.AkWarmProject = activeHome.ThisAkWarmProject
                End If
            End If
            eRF.ShowDialog()
            ' Runs after the modal dialog closes, so the program keeps running.
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
