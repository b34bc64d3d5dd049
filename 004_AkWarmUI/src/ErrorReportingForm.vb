Imports System.IO
Imports System.Net
Imports AkWarmCalc


Public Class ErrorReportingForm
    ''' <summary>
    ''' The text boxes exist only after InitializeComponent, so it must run before ErrorText and
    ''' UserNotes are assigned, since those properties write straight into the boxes.
    ''' </summary>
    Public Sub New(ByVal ErrorText As String, Optional ByVal UserNotes As String = "")
        InitializeComponent()

        Me.ErrorText = ErrorText
        Me.UserNotes = UserNotes
    End Sub

    ''' <summary>
    ''' Starts as Nothing; the caller must set AkWarmProject before either button is clicked, since
    ''' both handlers write into it.
    ''' </summary>
    Dim mAkWarmProject As Project
    Public Property AkWarmProject() As Project
        Get
            Return mAkWarmProject
        End Get
        Set(ByVal value As Project)
            mAkWarmProject = value
        End Set
    End Property

    Public Property ErrorText() As String
        Get
            Return RichTextBoxErrorText.Text
        End Get
        Set(ByVal value As String)
            RichTextBoxErrorText.Text = value
        End Set
    End Property

    Public Property UserNotes() As String
        Get
            Return RichTextBoxUserNotes.Text
        End Get
        Set(ByVal value As String)
            RichTextBoxUserNotes.Text = value
        End Set
    End Property

    Private Sub btnSendFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendFile.Click
        Cursor.Current = Cursors.WaitCursor
        ' Runs before ToByteArray so the uploaded bytes include the notes and error text.
        SaveErrorDataToProject()

        Try
            ' Save file to temp file.
            Dim bytes() As Byte
            bytes = AkWarmProject.ToByteArray()
            ' GetTempFileName creates an empty file with a unique name, which FileMode.Create then
            ' overwrites.
            Dim AkFilename = System.IO.Path.GetTempFileName()
            Dim fs = New System.IO.FileStream(AkFilename, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()

            ' Send file over the internet.
            Dim wc As New WebClient
            ' Any failure from here back to the save, such as no Internet connection, jumps to the
            ' Catch below.
            Try
                wc.UploadFile("http://www.evveza.com/AkWarm/log/savefile.cgi", AkFilename)
            Finally
                IO.File.Delete(AkFilename)
            End Try
            Cursor.Current = Cursors.Default
            MsgBox("The file was successfully sent.  Thank you.", MsgBoxStyle.Information, "File Sent")
            Me.Close()
        Catch MyException As System.Exception
            ' The wait cursor is reset here too, because the reset before the success message was
            ' skipped.
            Cursor.Current = Cursors.Default
            Dim Dia As New EmailFile()
            Dia.Message = "We are unable to send the file to the developer, possibly because your computer is not connected to the Internet.  You can create an e-mail to the AkWarm Developers by clicking the link below.  Save your AkWarm file, attach it to the E-mail, and send the E-mail when you are connected to the Internet.  Thank you."
            Dia.ShowDialog()
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel still stores the notes in the open project, so they travel with the file the user
        ' saves and e-mails.
        SaveErrorDataToProject()

        Dim Dia As New EmailFile()
        Dia.Message = "You also can E-mail your saved file to the AkWarm Developers.  Clicking the link below will create an e-mail for you.  Save your AkWarm file, attach it to the E-mail, and send the E-mail when you are connected to the Internet.  Thank you."
        Dia.ShowDialog()
        Me.Close()
    End Sub

    Private Sub SaveErrorDataToProject()
        ' Overwrites Debug with the notes, a blank line, then the error text; notes "Clicked Save"
        ' and error "Overflow" give "Clicked Save", CRLF, CRLF, "Overflow".
        AkWarmProject.Debug = Me.UserNotes & vbCrLf & vbCrLf & Me.ErrorText
    End Sub
End Class
