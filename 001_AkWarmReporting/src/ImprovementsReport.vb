Imports BoilerplateLib
Imports System.Drawing.Printing
Imports System.Drawing


''' <summary>
''' Writes text onto a printing Graphics surface at a movable cursor (CurX, CurY), keeping the
''' current font, brush, alignment, line spacing and number format between calls, so a report is
''' laid out through a sequence of Draw calls. Every Draw overload ends in Draw(s). With Near
''' alignment, Draw moves the cursor right by the measured text width, and with AutoIncrementLine
''' set it also moves down one line. The line height is measured whenever the font is set, so
''' IncrementLine always uses the current font. The file also declares a one-method interface for
''' building the improvement report.
''' </summary>
Public Class StringDrawer

    Private mG As Graphics
    Private mCurFont As Font
    Private mOwnsFont As Boolean = False
    Private mFontHeight As Single
    Private mCurBrush As SolidBrush = Brushes.Black
    Private mSF As New StringFormat
    Private mCurX As Single = 0.0
    Private mCurY As Single = 0.0
    Private mAutoIncrementLine As Boolean = False
    Private mLineSpacing As Single = 1.0
    Private mNumFormat As String = ""

    Public Sub New(ByVal g As Graphics, ByVal initialFont As Font)
        mG = g
        ' Assigned after mG because the CurFont setter measures text with the Graphics.
        CurFont = initialFont
        mSF.Alignment = StringAlignment.Near
    End Sub

    Public ReadOnly Property FontHeight() As Single
        Get
            Return mFontHeight
        End Get
    End Property

    Public Property CurFont() As Font
        Get
            Return mCurFont
        End Get
        Set(ByVal value As Font)
            mCurFont = value
            mOwnsFont = False
            ' The line height comes from measuring the single character "X" with the new font, and
            ' IncrementLine uses it.
            mFontHeight = mG.MeasureText("X", CurFont).Height
        End Set
    End Property

    Public Property CurBrush() As SolidBrush
        Get
            Return mCurBrush
        End Get
        Set(ByVal value As SolidBrush)
            mCurBrush = value
        End Set
    End Property

    Public Property Alignment() As StringAlignment
        Get
            Return mSF.Alignment
        End Get
        Set(ByVal value As StringAlignment)
            mSF.Alignment = value
        End Set
    End Property

    ''' <summary>
    ''' Sets font style.
    ''' </summary>
    Public Sub ChangeFontStyle(ByVal style As FontStyle)
        ' The new Font keeps the current family and size, and going through the setter re-measures
        ' the line height.
        CurFont = New Font(CurFont, style)
    End Sub

    Public Property CurX() As Single
        Get
            Return mCurX
        End Get
        Set(ByVal value As Single)
            mCurX = value
        End Set
    End Property

    Public Property CurY() As Single
        Get
            Return mCurY
        End Get
        Set(ByVal value As Single)
            mCurY = value
        End Set
    End Property

    Public Sub IncrementLine(Optional ByVal LineCount As Single = 1.0)
        ' The cursor moves down by height × spacing × count, so with height 14, spacing 1.5 and a
        ' count of 2, CurY grows by 42.
        CurY = CurY + (mFontHeight * LineSpacing * LineCount)
    End Sub

    Public Property AutoIncrementLine() As Boolean
        Get
            Return mAutoIncrementLine
        End Get
        Set(ByVal value As Boolean)
            mAutoIncrementLine = value
        End Set
    End Property

    Public Property LineSpacing() As Single
        Get
            Return mLineSpacing
        End Get
        Set(ByVal value As Single)
            mLineSpacing = value
        End Set
    End Property

    Public Sub Draw(ByVal s As String, ByVal NewStyle As FontStyle)
        ' The style change stays in effect for all later draws.
        Dim oldFont As Font = CurFont
        Dim oldOwned As Boolean = mOwnsFont
        CurFont = New Font(oldFont, NewStyle)
        mOwnsFont = True
        If oldOwned Then oldFont.Dispose()
        Draw(s)
    End Sub

    Public Sub Draw(ByVal s As String)
        mG.DrawText(s, CurFont, CurBrush, CurX, CurY, mSF)
        ' Only Near alignment moves X along, so with Center or Far alignment repeated draws stay
        ' anchored at the same CurX.
        If Alignment = StringAlignment.Near Then
            CurX = CurX + mG.MeasureText(s, CurFont).Width
        End If
        ' Moving down a line leaves CurX unchanged, so callers must reset X themselves for a new
        ' row.
        If AutoIncrementLine Then
            IncrementLine(1)
        End If
    End Sub

    Public Sub Draw(ByVal s As String, ByVal MoveToX As Single)
        CurX = MoveToX
        Draw(s)
    End Sub

    Public Sub Draw(ByVal s As String, ByVal NewStyle As FontStyle, ByVal MoveToX As Single)
        CurX = MoveToX
        Draw(s, NewStyle)
    End Sub

    Public Property NumFormat() As String
        Get
            Return mNumFormat
        End Get
        Set(ByVal value As String)
            mNumFormat = value
        End Set
    End Property

    Public Sub DrawNum(ByVal value As Double, ByVal MoveToX As Single)
        Dim s As String
        ' Format applies the NumFormat pattern, so "0.00" turns 3.14159 into "3.14".
        s = Format(value, NumFormat)
        Draw(s, MoveToX)
    End Sub

    Public Shared Sub AddToString(ByVal NewLine As String, ByRef s As String)
        ' Lines that are blank or only whitespace are skipped, and an empty s gains a leading line
        ' break on the first append.
        If NewLine.Trim.Length <> 0 Then
            s = s & vbCrLf & NewLine
        End If
    End Sub

End Class


''' <summary>
''' CreateImprovementReport takes no arguments and returns nothing, so each implementer builds its
''' report from its own state.
''' </summary>
Public Interface IImprovementsReport
    Sub CreateImprovementReport()
End Interface
