Imports System.Drawing.Printing
Imports BoilerplateLib

''' <summary>
''' Shows a PrintableReport's document in a PrintPreviewControl with paging, zoom, printing and
''' rich-text export. Setting Report binds the document and starts a render. The report's
''' PrintFinished event and every StartPage change both call SetPageButtons, which enables Prior and
''' Next from StartPage and the report's PageCount. Printer settings live in mPrintSettings, seeded
''' in the constructor and replaced by whatever the print dialog accepts.
''' </summary>
Public Class PrintPreview

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mPrintSettings.Collate = True
        mPrintSettings.Copies = CType(1, Short)
        'This one forces a call to the function
        ' (Mono's printing throws for a printer name it doesn't know; the default printer then stays.)
        Try
            mPrintSettings.PrinterName = "Junk"
        Catch ex As NullReferenceException
        End Try

    End Sub

    'At the destination when preview or print are clicked
    Const ZOOM_CHG As Double = 1.2

    ''' <summary>
    ''' WithEvents lets PrintFinished from the current report refresh the page buttons.
    ''' </summary>
    Private WithEvents mReport As PrintableReport
    Private mPrintSettings As New PrinterSettings()

    Property Report() As PrintableReport
        Get
            Return mReport
        End Get
        Set(ByVal Value As PrintableReport)


            ' Nothing only hides Export; the previous report stays in mReport and in the preview.
            If Value Is Nothing Then
                btnExport.Visible = False
                Return
            End If


            If TypeOf Value Is RtfReport Then
                btnExport.Visible = True
            Else
                btnExport.Visible = False
            End If

            ' Assigning the document makes the preview control render it, which can throw when no
            ' printer is usable, so a message box reports that instead.
            Try
                mReport = Value

                prnPvwCtl.Document = mReport.PrinterDoc
                prnPvwCtl.InvalidatePreview()
            Catch ex As Exception
                MsgBox("The preview of the report failed, probably because no printer" & vbCrLf & _
                "has been selected, or the printer is not available." & vbCrLf & _
                "Use the 'Printer...' button to select an available printer.", , "Printing Error")
            End Try

        End Set
    End Property

    Private Sub mReport_PrintFinished() Handles mReport.PrintFinished
        SetPageButtons()
        ' Mono's print status window takes the keyboard focus with it when it closes, after this
        ' event, so the preview takes it back then and PageUp and PageDown reach ProcessCmdKey.
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf prnPvwCtl.Focus))
    End Sub

    'UI Access to the zoom factor
    Property Zoom() As Double
        Get
            Return prnPvwCtl.Zoom
        End Get
        Set(ByVal Value As Double)

            prnPvwCtl.Zoom = Value

        End Set
    End Property
    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click

        ' SetPageButtons, run through StartPageChanged, disables this button on the last page.
        prnPvwCtl.StartPage += 1

    End Sub

    Private Sub btnPriorPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriorPage.Click


        If prnPvwCtl.StartPage > 0 Then prnPvwCtl.StartPage -= 1


    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click

        ' Each click multiplies by 1.2, so 1 becomes 1.2 then 1.44; zoom out divides and retraces
        ' the same steps.
        prnPvwCtl.Zoom *= ZOOM_CHG

    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click

        prnPvwCtl.Zoom /= ZOOM_CHG

    End Sub
    'If they want to print

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'Set up the printer stuff
        prnDialog.PrinterSettings = mPrintSettings

        If prnDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                'We want demand that the target know something
                mPrintSettings = prnDialog.PrinterSettings
                ' The accepted settings are kept in mPrintSettings so the next dialog opens with
                ' them, and are applied to the report's document before printing.
                Report.PrinterDoc.PrinterSettings = mPrintSettings
                ' Mono's preview control leaves its preview controller on the document, so the
                ' document gets one that prints (and that the preview replaces again when it renders).
                Report.PrinterDoc.PrintController = New StandardPrintController

                Report.PrinterDoc.Print()

            Catch ex As Exception
                MsgBox("The printing of the report failed, probably because no printer" & vbCrLf & _
                "has been selected, or the printer is not available.", , "Printing Error")
            End Try
        End If
    End Sub
    'These routines disable the appropriate page to display buttons

    Private Sub prnPvwCtl_StartPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles prnPvwCtl.StartPageChanged
        SetPageButtons()
    End Sub

    Private Sub SetPageButtons()
        If prnPvwCtl.StartPage = 0 Then
            btnPriorPage.Enabled = False
        Else
            btnPriorPage.Enabled = True
        End If
        ' PageCount comes from the last completed run; with 3 pages, StartPage 2 is the last, so
        ' Next is disabled.
        If Report Is Nothing OrElse prnPvwCtl.StartPage >= Report.PageCount - 1 Then
            btnNextPage.Enabled = False
        Else
            btnNextPage.Enabled = True
        End If
    End Sub
    'This routine surpresses the dialog when pageup/pagedown is clicked
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Page keys move the preview directly and are not passed on to the base key handling.
        If keyData = Keys.PageDown Then
            prnPvwCtl.StartPage += 1
        ElseIf keyData = Keys.PageUp Then
            If prnPvwCtl.StartPage > 0 Then prnPvwCtl.StartPage -= 1
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        Return True
    End Function

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim exDialog As New Windows.Forms.SaveFileDialog
        With exDialog
            .Title = "Save report as (" & Me.Text & ") as:"
            .DefaultExt = ".rtf"
            .Filter = "Rich Text Files (*.rtf)|*.rtf"
        End With

        If exDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Export is visible only for an RtfReport, so this narrowing matches the Report
            ' setter; the rich-text control's content becomes the file.
            Dim doc As RtfReport = Report
            doc.RichTextControl.SaveFile(exDialog.FileName)
        End If

    End Sub
End Class
