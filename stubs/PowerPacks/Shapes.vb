' Stand-in for the shapes of the Visual Basic Power Packs (ShapeContainer, Shape, LineShape), which
' are not to be had here. Only what the program calls: a ShapeContainer draws its lines on the
' surface of the control it is placed in, moves anchored lines when that control is resized, and
' gives the lines the mouse: cursor, MouseDown, DoubleClick and the focus that a click moves.

''' <summary>
''' Holds shapes and draws them on its parent. The container's own window takes no room, so the
''' controls and drawings beneath stay visible; the size it is given is the size that the shapes'
''' coordinates and anchors refer to. Mouse coordinates passed to the shapes are the container's.
''' </summary>
Public Class ShapeContainer
    Inherits Control

    Private ReadOnly mShapes As ShapeCollection
    Private mHost As Control
    Private mRefSize As Size
    Private mFocused As Shape
    Private mHostCursor As Cursor

    Public Sub New()
        mShapes = New ShapeCollection(Me)
    End Sub

    Public ReadOnly Property Shapes() As ShapeCollection
        Get
            Return mShapes
        End Get
    End Property

    ''' <summary>The size that the shapes' coordinates and anchors refer to; the container's own
    ''' window keeps no size.</summary>
    Public Shadows Property Size() As Size
        Get
            Return mRefSize
        End Get
        Set(ByVal value As Size)
            mRefSize = value
            InvalidateShapes()
        End Set
    End Property

    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
        If mHost IsNot Nothing Then
            RemoveHandler mHost.Paint, AddressOf Host_Paint
            RemoveHandler mHost.MouseMove, AddressOf Host_MouseMove
            RemoveHandler mHost.MouseDown, AddressOf Host_MouseDown
            RemoveHandler mHost.MouseDoubleClick, AddressOf Host_MouseDoubleClick
            mHost.Cursor = mHostCursor
            mHost.Invalidate()
        End If
        mHost = Parent
        If mHost IsNot Nothing Then
            If mRefSize.IsEmpty Then mRefSize = mHost.ClientSize
            mHostCursor = mHost.Cursor
            AddHandler mHost.Paint, AddressOf Host_Paint
            AddHandler mHost.MouseMove, AddressOf Host_MouseMove
            AddHandler mHost.MouseDown, AddressOf Host_MouseDown
            AddHandler mHost.MouseDoubleClick, AddressOf Host_MouseDoubleClick
            mHost.Invalidate()
        End If
    End Sub

    Friend Sub InvalidateShapes()
        If mHost IsNot Nothing Then mHost.Invalidate()
    End Sub

    Friend ReadOnly Property FocusedShape() As Shape
        Get
            Return mFocused
        End Get
    End Property

    ''' <summary>Where a shape's coordinates start on the parent: the container's location plus the
    ''' growth of the parent since the coordinates were set, for the sides the shape is anchored to.</summary>
    Private Function ShapeOffset(ByVal aShape As Shape) As Point
        Dim grow As Size = mHost.ClientSize - mRefSize
        Dim dx As Integer = If((aShape.Anchor And AnchorStyles.Right) <> 0 AndAlso (aShape.Anchor And AnchorStyles.Left) = 0, grow.Width, 0)
        Dim dy As Integer = If((aShape.Anchor And AnchorStyles.Bottom) <> 0 AndAlso (aShape.Anchor And AnchorStyles.Top) = 0, grow.Height, 0)
        Return New Point(Left + dx, Top + dy)
    End Function

    Private Function ShapeAt(ByVal hostPoint As Point) As Shape
        For i As Integer = mShapes.Count - 1 To 0 Step -1
            Dim aShape As Shape = mShapes(i)
            Dim off As Point = ShapeOffset(aShape)
            If aShape.Enabled AndAlso aShape.HitTest(New Point(hostPoint.X - off.X, hostPoint.Y - off.Y)) Then Return aShape
        Next
        Return Nothing
    End Function

    Private Function ToContainer(ByVal e As MouseEventArgs) As MouseEventArgs
        Return New MouseEventArgs(e.Button, e.Clicks, e.X - Left, e.Y - Top, e.Delta)
    End Function

    Private Sub Host_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If Not Visible Then Exit Sub
        For Each aShape As Shape In mShapes
            Dim off As Point = ShapeOffset(aShape)
            Dim state As GraphicsState = e.Graphics.Save()
            e.Graphics.TranslateTransform(off.X, off.Y)
            aShape.Draw(e.Graphics)
            e.Graphics.Restore(state)
        Next
    End Sub

    Private Sub Host_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim aShape As Shape = If(Visible, ShapeAt(e.Location), Nothing)
        Dim want As Cursor = If(aShape IsNot Nothing AndAlso aShape.Cursor IsNot Nothing, aShape.Cursor, mHostCursor)
        If mHost.Cursor IsNot want Then mHost.Cursor = want
    End Sub

    Private Sub Host_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not Visible Then Exit Sub
        Dim aShape As Shape = ShapeAt(e.Location)
        If aShape IsNot mFocused Then
            Dim old As Shape = mFocused
            mFocused = aShape
            If old IsNot Nothing Then old.RaiseLostFocus()
            If aShape IsNot Nothing Then aShape.RaiseGotFocus()
            InvalidateShapes()
        End If
        If aShape IsNot Nothing Then aShape.RaiseMouseDown(ToContainer(e))
    End Sub

    Private Sub Host_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not Visible Then Exit Sub
        Dim aShape As Shape = ShapeAt(e.Location)
        If aShape IsNot Nothing Then aShape.RaiseDoubleClick(ToContainer(e))
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Parent = Nothing
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>The shapes of one container, in drawing order; adding a shape sets its Parent.</summary>
Public Class ShapeCollection
    Inherits System.Collections.ObjectModel.Collection(Of Shape)

    Private ReadOnly mOwner As ShapeContainer

    Friend Sub New(ByVal owner As ShapeContainer)
        mOwner = owner
    End Sub

    Public Sub AddRange(ByVal shapes() As Shape)
        For Each aShape As Shape In shapes
            Add(aShape)
        Next
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
        If item.Parent Is mOwner Then Exit Sub
        If item.Parent IsNot Nothing Then item.Parent.Shapes.Remove(item)
        MyBase.InsertItem(index, item)
        item.SetParent(mOwner)
        mOwner.InvalidateShapes()
    End Sub

    Protected Overrides Sub RemoveItem(ByVal index As Integer)
        Me(index).SetParent(Nothing)
        MyBase.RemoveItem(index)
        mOwner.InvalidateShapes()
    End Sub

    Protected Overrides Sub ClearItems()
        For Each aShape As Shape In Me
            aShape.SetParent(Nothing)
        Next
        MyBase.ClearItems()
        mOwner.InvalidateShapes()
    End Sub
End Class

''' <summary>A shape that its ShapeContainer draws and passes the mouse to.</summary>
Public MustInherit Class Shape
    Inherits Component

    Private mParent As ShapeContainer

    Public Property Name() As String = ""
    Public Property Tag() As Object
    Public Property Cursor() As Cursor
    Public Property Anchor() As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left
    ''' <summary>A disabled shape is drawn but takes no mouse input.</summary>
    Public Property Enabled() As Boolean = True

    Public Event DoubleClick As EventHandler
    Public Event GotFocus As EventHandler
    Public Event LostFocus As EventHandler
    Public Event MouseDown As MouseEventHandler

    Public Property Parent() As ShapeContainer
        Get
            Return mParent
        End Get
        Set(ByVal value As ShapeContainer)
            If value IsNot Nothing Then
                value.Shapes.Add(Me)
            ElseIf mParent IsNot Nothing Then
                mParent.Shapes.Remove(Me)
            End If
        End Set
    End Property

    Friend ReadOnly Property Focused() As Boolean
        Get
            Return mParent IsNot Nothing AndAlso mParent.FocusedShape Is Me
        End Get
    End Property

    Friend Sub Invalidate()
        If mParent IsNot Nothing Then mParent.InvalidateShapes()
    End Sub

    Friend Sub SetParent(ByVal value As ShapeContainer)
        mParent = value
    End Sub

    ''' <summary>Draws the shape in the container's coordinates.</summary>
    Friend MustOverride Sub Draw(ByVal g As Graphics)
    ''' <summary>True when a point in the container's coordinates is on the shape.</summary>
    Friend MustOverride Function HitTest(ByVal pt As Point) As Boolean

    Friend Sub RaiseDoubleClick(ByVal e As EventArgs)
        RaiseEvent DoubleClick(Me, e)
    End Sub

    Friend Sub RaiseGotFocus()
        RaiseEvent GotFocus(Me, EventArgs.Empty)
    End Sub

    Friend Sub RaiseLostFocus()
        RaiseEvent LostFocus(Me, EventArgs.Empty)
    End Sub

    Friend Sub RaiseMouseDown(ByVal e As MouseEventArgs)
        RaiseEvent MouseDown(Me, e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Parent = Nothing
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>A straight line from (X1, Y1) to (X2, Y2); a focused line shows SelectionColor handles at its ends.</summary>
Public Class LineShape
    Inherits Shape

    Private mStart As Point
    Private mEnd As Point
    Private mBorderColor As Color = SystemColors.WindowText
    Private mBorderWidth As Integer = 1
    Private mBorderStyle As DashStyle = DashStyle.Solid
    Private mSelectionColor As Color = SystemColors.Highlight

    Public Property StartPoint() As Point
        Get
            Return mStart
        End Get
        Set(ByVal value As Point)
            mStart = value
            Invalidate()
        End Set
    End Property

    Public Property EndPoint() As Point
        Get
            Return mEnd
        End Get
        Set(ByVal value As Point)
            mEnd = value
            Invalidate()
        End Set
    End Property

    Public Property X1() As Integer
        Get
            Return mStart.X
        End Get
        Set(ByVal value As Integer)
            StartPoint = New Point(value, mStart.Y)
        End Set
    End Property

    Public Property Y1() As Integer
        Get
            Return mStart.Y
        End Get
        Set(ByVal value As Integer)
            StartPoint = New Point(mStart.X, value)
        End Set
    End Property

    Public Property X2() As Integer
        Get
            Return mEnd.X
        End Get
        Set(ByVal value As Integer)
            EndPoint = New Point(value, mEnd.Y)
        End Set
    End Property

    Public Property Y2() As Integer
        Get
            Return mEnd.Y
        End Get
        Set(ByVal value As Integer)
            EndPoint = New Point(mEnd.X, value)
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal value As Color)
            mBorderColor = value
            Invalidate()
        End Set
    End Property

    Public Property BorderWidth() As Integer
        Get
            Return mBorderWidth
        End Get
        Set(ByVal value As Integer)
            mBorderWidth = value
            Invalidate()
        End Set
    End Property

    Public Property BorderStyle() As DashStyle
        Get
            Return mBorderStyle
        End Get
        Set(ByVal value As DashStyle)
            mBorderStyle = value
            Invalidate()
        End Set
    End Property

    Public Property SelectionColor() As Color
        Get
            Return mSelectionColor
        End Get
        Set(ByVal value As Color)
            mSelectionColor = value
            Invalidate()
        End Set
    End Property

    Friend Overrides Sub Draw(ByVal g As Graphics)
        Using aPen As New Pen(mBorderColor, mBorderWidth)
            aPen.DashStyle = mBorderStyle
            g.DrawLine(aPen, mStart, mEnd)
        End Using
        If Focused Then
            Using aBrush As New SolidBrush(mSelectionColor)
                g.FillRectangle(aBrush, mStart.X - 3, mStart.Y - 3, 6, 6)
                g.FillRectangle(aBrush, mEnd.X - 3, mEnd.Y - 3, 6, 6)
            End Using
        End If
    End Sub

    ''' <summary>On the line when the point is within half the line's width plus 3 pixels of it.</summary>
    Friend Overrides Function HitTest(ByVal pt As Point) As Boolean
        Dim dx As Double = mEnd.X - mStart.X, dy As Double = mEnd.Y - mStart.Y
        Dim lenSq As Double = dx * dx + dy * dy
        Dim t As Double = If(lenSq = 0, 0, Math.Max(0, Math.Min(1, ((pt.X - mStart.X) * dx + (pt.Y - mStart.Y) * dy) / lenSq)))
        Dim ex As Double = mStart.X + t * dx - pt.X, ey As Double = mStart.Y + t * dy - pt.Y
        Return Math.Sqrt(ex * ex + ey * ey) <= mBorderWidth / 2 + 3
    End Function
End Class
