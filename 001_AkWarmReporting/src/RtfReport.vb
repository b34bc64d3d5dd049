Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

''' <summary>
''' Uses the RichTextPrintCtrl to allow you to print formatted PrintableReport objects
''' NOTES:
''' This derives from PrintableReport, but doesn't have a ProjectHandler
''' </summary>
''' <remarks>It is VERY important to call the EndPrint abd PrintPage routines (so End and base are called in EndPrint, and base is called in PrintPage)
''' if you do not, IT WILL NOT WORK!</remarks>
Public Class RtfReport
  Inherits PrintableReport

#Region "Constructor, events, control"
  ''' <summary>
  ''' Indent per level in SelectionIndent units, so level 2 indents by 30.
  ''' </summary>
  Protected IndentAmount As Integer = 15

  ''' <summary>
  ''' The other fonts copy this family, so changing it restyles the whole report.
  ''' </summary>
  Protected NormalFont As New Font("Arial", 10, FontStyle.Regular)
  Protected TitleFont As New Font(NormalFont.FontFamily, 14, FontStyle.Bold)
  Protected HeadingFont As New Font(NormalFont, FontStyle.Bold)
  Protected CaptionFont As New Font(NormalFont, FontStyle.Italic)
  Protected ValueFont As New Font(NormalFont, FontStyle.Regular)

  ''' <summary>
  ''' The index of the next character to print. Each page starts where the previous page stopped.
  ''' </summary>
  Private mLastChar As Long

  ''' <summary>
  ''' Holds the report's rich text. Each append method inserts at its current selection.
  ''' </summary>
  Private mRichTextPrintCtrl As New RichTextPrintCtrl.RichTextPrintCtrl

  Private mDescription As String
  Private mTitle As String
  Private mShowPageNumbers As Object = False
  Private mPrintHeader As Boolean = False
  Private mPrintFirstPageHeader As Boolean = False
  Private mHeaderText As String = ""

  Public Property RichTextControl() As RichTextPrintCtrl.RichTextPrintCtrl
    Get
      Return mRichTextPrintCtrl
    End Get
    Set(ByVal value As RichTextPrintCtrl.RichTextPrintCtrl)
      mRichTextPrintCtrl = value
    End Set
  End Property

  ''' <summary>Short, human-readable string that describes the report</summary>
  Public Overrides ReadOnly Property Description() As String
    Get
      Return mDescription
    End Get
  End Property

  ''' <summary>Short, human-readable string that names the report</summary>
  Public Overrides ReadOnly Property Title() As String
    Get
      Return mTitle
    End Get
  End Property

#End Region

#Region "Print Routines"
#Region "Begin/PrintPage/End"
  Protected Overrides Sub BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
    MyBase.BeginPrint(sender, e)
    ' Starting at character 0 makes every print job or preview begin with the first page.
    mLastChar = 0
  End Sub

  Protected Overrides Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    ' The base class runs first, as required by the class remarks.
    MyBase.PrintPage(sender, e)
    ' Print the page and check if there is more text to print.
    mLastChar = mRichTextPrintCtrl.Print(mLastChar, mRichTextPrintCtrl.TextLength, e)

    Dim theStringFormat As New StringFormat
    ' Page bounds and margins are in hundredths of an inch, so dividing by 100 gives inches. With
    ' 1 inch margins on an 850-wide page, the header box is 6.5 inches wide and 1 inch tall at x =
    ' 1.
    Dim headerRect As New RectangleF(e.PageSettings.Margins.Left / 100, 0, (e.PageBounds.Width - e.PageSettings.Margins.Left - e.PageSettings.Margins.Right) / 100, e.PageSettings.Margins.Top / 100)
    ' The footer box fills the bottom margin between the side margins.
    Dim footerRect As New RectangleF(e.PageSettings.Margins.Left / 100, (e.PageBounds.Height - e.PageSettings.Margins.Bottom) / 100, _
    (e.PageBounds.Width - e.PageSettings.Margins.Left - e.PageSettings.Margins.Right) / 100, e.PageSettings.Margins.Bottom / 100)

    ' The header and footer use the family of the control's current selection font at 10 points.
    Dim headerFont As New Font(mRichTextPrintCtrl.SelectionFont.FontFamily, 10, FontStyle.Regular, GraphicsUnit.Point)
    Dim footerFont As Font
    footerFont = headerFont

    ' And binds tighter than Or, so page 1 gets a header only when PrintFirstPageHeader is set,
    ' and later pages only when PrintHeader is set.
    If Me.PageCount = 1 And Me.PrintFirstPageHeader Or Me.PageCount > 1 And Me.PrintHeader Then
      ' The header is right-aligned and vertically centered in the top margin.
      theStringFormat.Alignment = StringAlignment.Far
      theStringFormat.LineAlignment = StringAlignment.Center
      e.Graphics.DrawText(Me.HeaderText, headerFont, Brushes.Black, headerRect, theStringFormat)
    End If

    If Me.PrintPageNumbers Then
      theStringFormat.Alignment = StringAlignment.Center
      theStringFormat.LineAlignment = StringAlignment.Center
      ' Prints Me.PageCount, centered in the bottom margin.
      e.Graphics.DrawText(Me.PageCount, footerFont, Brushes.Black, footerRect, theStringFormat)

    End If

    ' Check for more pages.
    If mLastChar < mRichTextPrintCtrl.TextLength Then
      ' Printing continues until mLastChar reaches the end of the text.
      e.HasMorePages = True
    Else
      e.HasMorePages = False
    End If
  End Sub
#End Region


  Protected Overrides Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
    MyBase.EndPrint(sender, e)
    ' Resetting here as well keeps a later print from resuming mid-text.
    mLastChar = 0
  End Sub

  Public Sub New(Optional ByVal ReportTitle As String = "", _
                 Optional ByVal ReportDescription As String = "", _
                 Optional ByVal RtfText As String = "")
    mTitle = ReportTitle
    mDescription = ReportDescription
    ' The starting rich text. Append methods add to it later.
    mRichTextPrintCtrl.Rtf = RtfText
  End Sub

#Region "headers and such"
  ''' <summary>Determines if we will print page numbers on the center of the report bottom</summary>
  Public Property PrintPageNumbers() As Boolean
    Get
      Return mShowPageNumbers
    End Get
    Set(ByVal value As Boolean)
      mShowPageNumbers = value
    End Set
  End Property
  ''' <summary>Determines if we will print a header at all</summary>
  Public Property PrintHeader() As Boolean
    Get
      Return mPrintHeader
    End Get
    Set(ByVal value As Boolean)
      mPrintHeader = value
    End Set
  End Property
  ''' <summary>Determines if we will print a header on the first page</summary>
  Public Property PrintFirstPageHeader() As Boolean
    Get
      Return mPrintFirstPageHeader
    End Get
    Set(ByVal value As Boolean)
      ' Turning this on also turns on PrintHeader. Turning it off leaves PrintHeader as it was.
      mPrintFirstPageHeader = value
      If value = True Then
        mPrintHeader = True
      End If
    End Set
  End Property

  ''' <summary>The text of the header</summary>
  Public Property HeaderText() As String
    Get
      Return mHeaderText
    End Get
    Set(ByVal value As String)
      mHeaderText = value
      ' Setting the text turns headers on, or off when the text is empty. Setting it after
      ' PrintHeader overrides that earlier choice.
      If value = "" Then mPrintHeader = False Else mPrintHeader = True
    End Set
  End Property
#End Region

#End Region

#Region "Append Formatted Strings"

  ''' <summary>Appends a string to the RichTextControl as a heading</summary>
  ''' <remarks>does NOT do string conversion if caller passes anything other than a string</remarks>
  Protected Sub AppendHeading(ByVal HeadingText As String, Optional ByVal IndentLevel As Int16 = 0)
    ' Inserts a blank line, then the bold heading and a line break, and then resets the font and
    ' indent so the following text is not styled as a heading.
    With RichTextControl
      .SelectedText = vbCrLf
      .SelectionAlignment = HorizontalAlignment.Left
      .SelectionIndent = IndentLevel * IndentAmount
      .SelectionFont = HeadingFont
      .SelectedText = HeadingText + vbCrLf
      .SelectionFont = NormalFont
      .SelectionIndent = 0
    End With
  End Sub
  ''' <summary>Appends a string to the RichTextControl with a caption followed by a string with a value</summary>
  ''' <param name="Value">The value for the property.  May be any type of object that can be converted to a string</param>
  ''' <param name="FormatString">A formatting string if the value is a floating-point number, e.g. "0.00"</param>
  Protected Sub AppendPropertyText(ByVal Caption As String, ByVal Value As Object, Optional ByVal FormatString As String = "", Optional ByVal IndentLevel As Int16 = 0, Optional ByVal NewlineAfter As Boolean = True)
    With RichTextControl
      ' A Nothing or empty value writes nothing at all, not even the caption.
      If Not Value Is Nothing AndAlso Value.ToString <> "" Then
        .SelectionAlignment = HorizontalAlignment.Left
        .SelectionIndent = IndentLevel * IndentAmount
        If Caption <> "" Then
          .SelectionFont = CaptionFont
          .SelectedText = Caption & ": "
        End If
        .SelectionFont = ValueFont
        If FormatString <> "" Then
          ' For example, 3.14159 with "0.00" inserts "3.14".
          .SelectedText = Format(Value, FormatString)
        Else
          If Value.ToString = "" Then
            .SelectedText = "[Not Set]"
          Else
            .SelectedText = Value.ToString
          End If
        End If

        ' With NewlineAfter False, the next append continues on the same line and keeps this
        ' indent.
        If NewlineAfter Then
          .SelectedText = vbCrLf
          .SelectionIndent = 0
        End If
      End If
    End With
    ' The font is reset even when nothing was written.
    RichTextControl.SelectionFont = NormalFont
  End Sub

  ''' <summary>appends the string to theText followed by a CRLF; uses 'normal' or caller-set line spacing.</summary>
  Protected Sub AppendIndentedText(ByVal theText As String, Optional ByVal IndentLevel As Int16 = 0)
    With RichTextControl
      ' The indent is left in place afterwards and applies to the text inserted next.
      .SelectionIndent = IndentLevel * IndentAmount
      .SelectedText = theText
    End With
  End Sub

#End Region

End Class
