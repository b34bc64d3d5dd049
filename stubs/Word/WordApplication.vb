Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Stand-in for Microsoft Word as an automation server (CreateObject("Word.Application")), which is
''' not to be had here. Without COM, CreateObject makes the class whose ProgId fits from the
''' assemblies beside the program. It holds one document in a RichTextBox: text typed at the end
''' in the current font, snippet files inserted, saved as an .rtf file and shown in a window.
''' </summary>
<ProgId("Word.Application")> Public Class Application
    Private mDocuments As New Documents
    Private mWindow As Form

    Public ReadOnly Property Documents As Documents
        Get
            Return mDocuments
        End Get
    End Property

    ''' <summary>The selection (the insertion point at the end) of the last document added.</summary>
    Public ReadOnly Property Selection As Selection
        Get
            Return mDocuments.Last.Selection
        End Get
    End Property

    ''' <summary>Showing Word shows the last document, read-only, in a window of its own.</summary>
    Public Property Visible As Boolean
        Get
            Return mWindow IsNot Nothing AndAlso mWindow.Visible
        End Get
        Set(ByVal value As Boolean)
            If value AndAlso mWindow Is Nothing Then
                Dim doc As Document = mDocuments.Last
                mWindow = New Form With {.Text = doc.Name & " - Word", .Width = 800, .Height = 600}
                Dim view As New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .Rtf = doc.Box.Rtf}
                mWindow.Controls.Add(view)
            End If
            If mWindow IsNot Nothing Then mWindow.Visible = value
        End Set
    End Property
End Class

Public Class Documents
    Inherits List(Of Document)

    Public Overloads Function Add() As Document
        Dim doc As New Document With {.Name = "Document" & (Count + 1)}
        MyBase.Add(doc)
        Return doc
    End Function
End Class

Public Class Document
    Friend ReadOnly Box As New RichTextBox
    Public Property Name As String
    Public ReadOnly Selection As Selection

    Public Sub New()
        Selection = New Selection(Box)
    End Sub

    ''' <summary>Writes the document as rich text (Word's wdFormatRTF, 6), whatever format is asked.</summary>
    Public Sub SaveAs(ByVal FileName As String, Optional ByVal FileFormat As Object = Nothing)
        Box.SaveFile(FileName, RichTextBoxStreamType.RichText)
        Name = Path.GetFileName(FileName)
    End Sub
End Class

Public Class Selection
    Private ReadOnly mBox As RichTextBox
    Public ReadOnly Font As New Font

    Friend Sub New(ByVal box As RichTextBox)
        mBox = box
    End Sub

    Public Sub TypeText(ByVal Text As String)
        Dim start As Integer = mBox.TextLength
        mBox.Select(start, 0)
        mBox.SelectedText = Text
        mBox.Select(start, mBox.TextLength - start)
        mBox.SelectionFont = New System.Drawing.Font("Times New Roman", Font.Size, If(Font.Bold, FontStyle.Bold, FontStyle.Regular))
        mBox.Select(mBox.TextLength, 0)
    End Sub

    Public Sub TypeParagraph()
        TypeText(vbLf)
    End Sub

    ''' <summary>
    ''' Inserts a file's text: rich text as such, any other file as plain text (a snippet saved by
    ''' Word as .doc is read only when it was saved as rich text or text).
    ''' </summary>
    Public Sub InsertFile(ByVal FileName As String)
        Dim content As String = File.ReadAllText(FileName)
        mBox.Select(mBox.TextLength, 0)
        If content.StartsWith("{\rtf") Then
            mBox.SelectedRtf = content
        Else
            mBox.SelectedText = content
        End If
    End Sub
End Class

''' <summary>The font of the text typed next; Word takes True as -1.</summary>
Public Class Font
    Public Property Bold As Boolean
    Public Property Size As Single = 12
End Class
