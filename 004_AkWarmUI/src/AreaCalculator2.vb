Option Strict Off

Imports System.Drawing.Drawing2D
Imports AkWarmCalc

''' <summary>
''' Ties an editable segment list to a scaled drawing. Grid edits, preset buttons, right-click menus
''' and the on-drawing dimension boxes all change CurrentShape, and the drawing is rebuilt from its
''' path and perimeter region.
''' </summary>
Public Class AreaCalculator2


    Public Enum AreaType
        Total
        Perimeter
        Center
    End Enum


    ''' <summary>
    ''' Field initializers have already run when this body starts, so mCurrentShape exists and
    ''' mAllowInternalSegments is True here.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        'Initialize code here.
        With DataGridViewSegments
            ' Columns are generated from the shape's segment properties and then adjusted by name,
            ' so each name used below must match a property of the segment type.
            .AutoGenerateColumns = True
            .DataSource = CurrentShape
            ' The generated TurnDirection column is replaced by a combo column bound to the same
            ' property. Bound values must be among its items, "Right" and "Left", for the cell to
            ' show them.
            .Columns.Remove("TurnDirection")
            With .Columns("SegmentName")
                .DisplayIndex = 0
                .HeaderText = ""
                .ReadOnly = True
            End With
            'Create a direction display column
            Dim DirectionColumn As New DataGridViewComboBoxColumn
            With DirectionColumn
                .Name = "TurnDirection"
                .DataPropertyName = "TurnDirection"
                .HeaderText = "Direction"
                .Items.Add("Right")
                .Items.Add("Left")
                .DisplayIndex = 1
            End With
            ' The new column is added last, but DisplayIndex 1 shows it second, after the segment
            ' name.
            .Columns.Add(DirectionColumn)
            With .Columns("CornerAngle")
                .DisplayIndex = 2
                .HeaderText = "Angle"
            End With
            With .Columns("SegmentLengthExpression")
                .DisplayIndex = 3
                .HeaderText = "Segment Length"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns("IsInternal")
                .DisplayIndex = 4
                .HeaderText = "Internal?"
                ' Only the initial value is applied here. Later changes reach the column through
                ' AllowInternalSegments.
                .Visible = mAllowInternalSegments
            End With
            ' These columns stay in the grid while hidden, so UserDeletingRow can still read
            ' IsAutoClosure by name. The user edits SegmentLengthExpression rather than
            ' SegmentLength.
            .Columns("IsAutoClosure").Visible = False
            .Columns("SegmentLength").Visible = False
        End With
        'Default to rectangle
        CurrentShape.SetToRectangle()
    End Sub

    'Initialize path and region for boundary calculation
    Private ShapeOutline As New GraphicsPath
    Private PerimRegion As New Region

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new shape through CurrentShape moves the
    ''' ValuesChanged handler to the new object.
    ''' </summary>
    Private WithEvents mCurrentShape As New AreaCalculatorShape

    ''' <summary>
    ''' The setter calls Update on the new shape before binding the grid to it, so the grid first
    ''' sees its computed values.
    ''' </summary>
    Public Property CurrentShape() As AreaCalculatorShape
        Get
            Return mCurrentShape
        End Get
        Set(ByVal value As AreaCalculatorShape)
            mCurrentShape = value
            mCurrentShape.Update()
            DataGridViewSegments.DataSource = mCurrentShape
        End Set
    End Property

    Private mAllowInternalSegments As Boolean = True
    Public Property AllowInternalSegments() As Boolean
        Get
            Return mAllowInternalSegments
        End Get
        Set(ByVal value As Boolean)
            mAllowInternalSegments = value
            DataGridViewSegments.Columns("IsInternal").Visible = mAllowInternalSegments
        End Set
    End Property

    Private mDisplayOnlyTotalArea As Boolean = False
    Public Property DisplayOnlyTotalArea() As Boolean
        Get
            Return mDisplayOnlyTotalArea
        End Get
        Set(ByVal value As Boolean)
            mDisplayOnlyTotalArea = value
            ' Only the area labels and boxes are hidden here. DrawAreaShape reads the same flag to
            ' skip filling the perimeter band.
            If mDisplayOnlyTotalArea Then
                TextBoxCenterArea.Visible = False
                TextBoxPerimeterArea.Visible = False
                LabelCenterArea.Visible = False
                LabelPerimeterArea.Visible = False
            Else
                TextBoxCenterArea.Visible = True
                TextBoxPerimeterArea.Visible = True
                LabelCenterArea.Visible = True
                LabelPerimeterArea.Visible = True
            End If
        End Set
    End Property

    Private Sub ButtonRectangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRectangle.Click
        CurrentShape.SetToRectangle()
    End Sub

    Private Sub ButtonEll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEll.Click
        CurrentShape.SetToEll()
    End Sub

    Private Sub ButtonProw_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonProw.Click
        CurrentShape.SetToProw()
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        CurrentShape.SetToClear()
    End Sub

    ''' <summary>
    ''' Whichever cell was edited, only the last row is repainted, so its displayed values are
    ''' refreshed after edits made in other rows.
    ''' </summary>
    Private Sub DataGridViewSegments_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSegments.CellEndEdit
        DataGridViewSegments.InvalidateRow(DataGridViewSegments.RowCount - 1)
    End Sub

    ''' <summary>
    ''' An angle of 180 becomes 90 as soon as the user enters that cell, before anything is typed.
    ''' For example, tabbing into an angle cell showing 180 turns it into 90.
    ''' </summary>
    Private Sub DataGridViewSegments_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSegments.CellEnter
        With DataGridViewSegments.CurrentCell
            If .ColumnIndex = DataGridViewSegments.Columns("CornerAngle").Index AndAlso .Value = 180 Then
                .Value = 90
            End If
        End With
    End Sub

    ''' <summary>
    ''' Check box and combo changes are committed at once instead of on leaving the cell, so
    ''' IsInternal and TurnDirection take effect immediately.
    ''' </summary>
    Private Sub DataGridViewSegments_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewSegments.CurrentCellDirtyStateChanged
        If TypeOf DataGridViewSegments.CurrentCell Is DataGridViewCheckBoxCell Or _
           TypeOf DataGridViewSegments.CurrentCell Is DataGridViewComboBoxCell Then
            DataGridViewSegments.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Handling this event replaces the grid's default error dialog with a beep.
    ''' </summary>
    Private Sub DataGridViewSegments_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewSegments.DataError
        Beep()
    End Sub

    ''' <summary>
    ''' The clicked row index travels in each menu item's Tag, and SplitSegment_Click and
    ''' DeleteSegment_Click use it to index CurrentShape. A click outside a cell shows the menu with
    ''' no items.
    ''' </summary>
    Private Sub DataGridViewSegments_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewSegments.MouseDown
        If e.Button = MouseButtons.Right Then
            With New ContextMenu
                Dim myHitTest As DataGridView.HitTestInfo = DataGridViewSegments.HitTest(e.X, e.Y)
                If myHitTest.Type = DataGridViewHitTestType.Cell Then
                    Dim mySplitSegment As New MenuItem("Split Segment", AddressOf SplitSegment_Click)
                    mySplitSegment.Tag = myHitTest.RowIndex
                    .MenuItems.Add(mySplitSegment)
                    Dim myMenuItem As New MenuItem("Delete Segment", AddressOf DeleteSegment_Click)
                    myMenuItem.Tag = myHitTest.RowIndex
                    .MenuItems.Add(myMenuItem)
                End If
                .Show(CType(sender, Control), e.Location)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The line at the same index as the row is highlighted, which relies on the container's shape
    ''' order matching row order. Any failure, such as no canvas yet or an index past the last
    ''' shape, is ignored.
    ''' </summary>
    Private Sub DataGridViewSegments_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSegments.RowEnter
        Try
            Dim MyShapeContainer As PowerPacks.ShapeContainer = PanelShape.Controls.Find("ShapeContainerCanvas", False)(0)
            Dim MyLine As PowerPacks.LineShape = MyShapeContainer.Shapes()(e.RowIndex)
            MyLine.BorderColor = Color.FromKnownColor(KnownColor.Highlight)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridViewSegments_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSegments.RowLeave
        Try
            Dim MyShapeContainer As PowerPacks.ShapeContainer = PanelShape.Controls.Find("ShapeContainerCanvas", False)(0)
            Dim MyLine As PowerPacks.LineShape = MyShapeContainer.Shapes()(e.RowIndex)
            MyLine.BorderColor = Color.FromKnownColor(KnownColor.ControlText)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A row is never deleted when it is an auto-closure row, or when only one non-auto-closure
    ''' segment remains. In the second case that segment's length is reset to 10 instead.
    ''' </summary>
    Private Sub DataGridViewSegments_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridViewSegments.UserDeletingRow
        If e.Row.Cells("IsAutoClosure").Value = True Then
            MsgBox("You can't delete this row because it is auto-generated to make the shape closed")
            e.Cancel = True
        ElseIf mCurrentShape.Where(Function(x) Not x.IsAutoClosure).Count = 1 Then
            Beep()
            e.Row.Cells("SegmentLengthExpression").Value = 10
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' False means nothing is recomputed and no child controls are rebuilt. Only the cached region
    ''' and corner dots are drawn again.
    ''' </summary>
    Private Sub PanelShape_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelShape.Paint
        DrawAreaShape(False) 'Paint existing shape on screen
    End Sub

    ''' <summary>
    ''' A resize changes the scale, so the outline, region and clickable lines are recomputed.
    ''' </summary>
    Private Sub PanelShape_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelShape.SizeChanged
        DrawAreaShape() 'Recalculate shape and paint
    End Sub

    Private Sub CurrentShape_ValuesChanged() Handles mCurrentShape.ValuesChanged
        DrawAreaShape()
    End Sub

    ''' <summary>
    ''' When ShapeHasChanged is set, this copies the shape's path and region, scales them to 80% of
    ''' the best fit, centres them, rebuilds the clickable lines and refreshes the area boxes. It
    ''' then always draws the region and corner dots.
    ''' </summary>
    Private Sub DrawAreaShape(Optional ByVal ShapeHasChanged As Boolean = True)
        If ShapeHasChanged Then
            'calculate scaling to fit in the panel
            Dim myMatrix As New Matrix()
            ' The clones let the transforms below leave the shape's own path and region unchanged.
            ShapeOutline.Dispose()
            PerimRegion.Dispose()
            ShapeOutline = CurrentShape.Path.Clone()
            PerimRegion = CurrentShape.PerimeterRegion.Clone()
            Dim myBounds As RectangleF = ShapeOutline.GetBounds()
            ' The smaller ratio fits both directions. Example: a panel of 551x366 and bounds of
            ' 40x30 give 13.775 and 12.2, so the scale is 12.2*0.8=9.76. A zero-width or
            ' zero-height outline gives an infinite ratio that Min discards. If both are zero the
            ' scale is infinite, and the points can come out NaN.
            Dim mScale As Double = Math.Min(PanelShape.Width / myBounds.Width, PanelShape.Height / myBounds.Height)
            ' A ratio of 0 comes from a panel with zero width or height. Using 1 then keeps the
            ' matrix from collapsing every point to the origin.
            If mScale = 0 Then mScale = 1 Else mScale *= 0.8
            myMatrix.Reset()
            myMatrix.Scale(CSng(mScale), CSng(mScale))
            ShapeOutline.Transform(myMatrix)
            PerimRegion.Transform(myMatrix)
            'center the shape on the graphics object
            'Put the shape bounds back 
            myBounds = ShapeOutline.GetBounds()
            'now move the shape
            Dim xTranslate As Double = PanelShape.Width / 2 - (Math.Max(myBounds.Right, myBounds.Left) - myBounds.Width / 2)
            ' In the same way, Bottom minus half the height is the centre y of the bounds.
            Dim yTranslate As Double = PanelShape.Height / 2 - (Math.Max(myBounds.Top, myBounds.Bottom) - myBounds.Height / 2)
            myMatrix.Reset()
            myMatrix.Translate(CSng(xTranslate), CSng(yTranslate))
            ShapeOutline.Transform(myMatrix)
            PerimRegion.Transform(myMatrix)
            myMatrix.Dispose()
            If ShapeOutline.PointCount > 0 Then
                AddClickableLines(ShapeOutline.PathPoints)
            End If
            ' The area boxes show the shape's own values, not the scaled panel geometry.
            TextBoxTotalArea.Text = CurrentShape.FullArea
            TextBoxPerimeterArea.Text = CurrentShape.PerimeterArea
            TextBoxCenterArea.Text = CurrentShape.CenterArea
        End If
        ' Only the perimeter fill and the corner dots are drawn here. The outline itself comes
        ' from the LineShape controls built by AddClickableLines.
        Dim g As Graphics = PanelShape.CreateGraphics
        'When finished, fill the shape and diplay
        If Not DisplayOnlyTotalArea Then
            g.FillRegion(Brushes.LightGray, PerimRegion)
        End If
        'draw dots at the corners
        If ShapeOutline.PointCount > 0 Then
            For Each MyPoint As PointF In ShapeOutline.PathPoints
                Dim myRectangle As New RectangleF(MyPoint.X - 3, MyPoint.Y - 3, 6, 6)
                g.FillEllipse(Brushes.Black, myRectangle)
            Next
        End If
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds every child of the panel. A container named "ShapeContainerCanvas", which RowEnter
    ''' and RowLeave look up by name, holds one line from point i to point i+1 for each segment,
    ''' with the last wrapping to point 0. Dimension boxes and name labels are added for
    ''' non-auto-closure segments when enabled.
    ''' </summary>
    Private Sub AddClickableLines(ByVal Coords() As PointF)
        Dim mSize As Size = New Size(42, 20)
        PanelShape.SuspendLayout()
        ' Hiding the panel while its children are cleared and recreated keeps half-built controls
        ' from being drawn.
        PanelShape.Visible = False
        PanelShape.Controls.Clear()
        Dim aShapeContainer As New PowerPacks.ShapeContainer
        aShapeContainer.Parent = PanelShape
        aShapeContainer.Name = "ShapeContainerCanvas"

        If CurrentShape.Count > 1 Then
            For mIndex As Short = 0 To CurrentShape.Count - 1
                Dim c2 As PointF = Coords(mIndex)
                ' NaN points come from a degenerate scale. Those segments get no line or dimension
                ' box.
                If Single.IsNaN(c2.X) Or Single.IsNaN(c2.Y) Then
                    Continue For
                End If
                Dim c1 As PointF
                If mIndex = Coords.Count - 1 Then
                    c1 = Coords(0)
                Else
                    c1 = Coords(mIndex + 1)
                End If
                Dim c3 As New PointF
                ' The midpoint of the segment. For example, (100,50) to (100,316) gives (100,183).
                c3.X = c2.X + (c1.X - c2.X) / 2
                c3.Y = c2.Y + (c1.Y - c2.Y) / 2
                Dim p3 As Point = PointFtoPoint(c3)
                ' This centres the 42x20 box on the midpoint by moving it 21 left and 10 up.
                p3.Offset(mSize.Width / -2, mSize.Height / -2)
                ' In VB, CInt(True) is -1. A non-horizontal line therefore moves the box
                ' horizontally away from the panel centre by 24, and a non-horizontal-x line moves
                ' it vertically away by 13. Example: a left edge at x=100 in a 551-wide panel
                ' gives -1*24*Sign(175.5), so the box moves 24 left, off the outline.
                p3.Offset(CInt(CInt(c2.Y <> c1.Y) * ((mSize.Width / 2) + 3) * Math.Sign(PanelShape.Width / 2 - c3.X)), _
                          CInt(CInt(c2.X <> c1.X) * ((mSize.Height / 2) + 3) * Math.Sign(PanelShape.Height / 2 - c3.Y)))
                Dim aLineShape As New PowerPacks.LineShape
                With aLineShape
                    .Name = "Line" & mIndex
                    .Parent = aShapeContainer
                    .StartPoint = PointFtoPoint(c2)
                    .EndPoint = PointFtoPoint(c1)
                    .SelectionColor = Color.FromKnownColor(KnownColor.Highlight)
                    ' Highlighting takes priority over the grey auto-closure styling.
                    If mIndex = DataGridViewSegments.CurrentCellAddress.Y Then
                        .BorderColor = Color.FromKnownColor(KnownColor.Highlight)
                        .BorderWidth = 2
                    ElseIf CurrentShape(mIndex).IsAutoClosure Then
                        .BorderColor = Color.Gray
                        .BorderWidth = 1
                    Else
                        .BorderColor = Color.FromKnownColor(KnownColor.ControlText)
                        .BorderWidth = 2
                    End If
                    ' The dash style also serves as the internal flag that LineShape_DoubleClick
                    ' reads to decide which way to toggle.
                    If CurrentShape(mIndex).IsInternal Then
                        .BorderStyle = DashStyle.Dash
                    Else
                        .BorderStyle = DashStyle.Solid
                    End If
                    .Cursor = Cursors.Hand
                    ' Tag carries the segment index used by the click, focus and menu handlers.
                    .Tag = mIndex
                End With
                AddHandler aLineShape.DoubleClick, AddressOf LineShape_DoubleClick
                AddHandler aLineShape.GotFocus, AddressOf LineShape_GotFocus
                AddHandler aLineShape.LostFocus, AddressOf LineShape_LostFocus
                AddHandler aLineShape.MouseDown, AddressOf LineShape_MouseDown
                If CheckBoxShowDimensions.Checked And Not CurrentShape(mIndex).IsAutoClosure Then
                    Dim aLineDimension As New NumericTextBox
                    With aLineDimension
                        .Name = "LineText" & mIndex
                        .Parent = PanelShape
                        .Size = mSize
                        .Location = p3
                        .Tag = mIndex
                        .AllowDecimal = True
                        .AllowNegative = False
                        .Value = CurrentShape(mIndex).SegmentLength
                        ' The box is editable only when the numeric value's text equals the stored
                        ' expression. If Value holds 10, an expression of "10" enables it, while
                        ' "10.0" leaves it read-only, so such lengths can only be changed in the
                        ' grid.
                        If .Value.ToString <> CurrentShape(mIndex).SegmentLengthExpression Then
                            .Enabled = False
                        Else
                            .Enabled = True
                        End If
                        .FormatString = "###.###"
                        .BringToFront()
                    End With
                    ' When validated, the box's value is written back as the segment's length
                    ' expression.
                    AddHandler aLineDimension.Validating, AddressOf LineText_Validating
                    AddHandler aLineDimension.PreviewKeyDown, AddressOf LineText_PreviewKeyDown
                    Dim aLabel As New Label
                    With aLabel
                        .Parent = PanelShape
                        .Text = CurrentShape(mIndex).SegmentName & ":"
                        .TextAlign = ContentAlignment.BottomRight
                        ' AutoSize is set before Width is read below, so the label sits with its
                        ' right edge against the box, 3 pixels lower.
                        .AutoSize = True
                        Dim mLocation As Point = p3
                        mLocation.Offset(-1 * .Width, 3)
                        .Location = mLocation
                        .BringToFront()
                    End With
                End If
            Next
        End If
        PanelShape.ResumeLayout(True)
        PanelShape.Visible = True
    End Sub

    ''' <summary>
    ''' CInt rounds half to even, so 2.5 becomes 2. A NaN coordinate maps to (0,0).
    ''' </summary>
    Private Function PointFtoPoint(ByVal thePointF As PointF) As Point
        'return a blank point if given a NaN point
        If Single.IsNaN(thePointF.X) Or Single.IsNaN(thePointF.Y) Then
            Return New Point
        Else
            Return New Point(CInt(thePointF.X), CInt(thePointF.Y))
        End If
    End Function

    ''' <summary>
    ''' The sender is late-bound. This updates both the line's style and the segment's IsInternal,
    ''' and does nothing when internal segments are not allowed.
    ''' </summary>
    Private Sub LineShape_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If AllowInternalSegments Then
            With sender
                If .BorderStyle = DashStyle.Solid Then
                    .BorderStyle = DashStyle.Dash
                    CurrentShape(sender.Tag).IsInternal = True
                Else
                    .BorderStyle = DashStyle.Solid
                    CurrentShape(sender.Tag).IsInternal = False
                End If
            End With
        End If
    End Sub

    Private Sub LineShape_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            With New ContextMenu
                Dim mySplitSegment As New MenuItem("Split Segment", AddressOf SplitSegment_Click)
                mySplitSegment.Tag = sender.Tag
                .MenuItems.Add(mySplitSegment)
                Dim myMenuItem As New MenuItem("Delete Segment", AddressOf DeleteSegment_Click)
                myMenuItem.Tag = sender.Tag
                .MenuItems.Add(myMenuItem)
                ' The menu is placed relative to the shape container, because the line's mouse
                ' coordinates are in that container's space.
                .Show(sender.Parent, e.Location)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The segment keeps half its length, and a new segment with the same direction and internal
    ''' flag, angle 0 and the other half is inserted right after it. Both halves use "#.###", so a
    ''' length of 15 gives "7.5" twice and a length of 1 gives ".5". A zero length is refused with a
    ''' beep.
    ''' </summary>
    Private Sub SplitSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Get segment that was right-clicked on
        With CurrentShape(sender.Tag)
            If .SegmentLength > 0 Then
                Dim myNewLine As New AreaCalculatorShapeSegment(.TurnDirection, 0, (.SegmentLength / 2).ToString("#.###"), .IsInternal, False)
                .SegmentLengthExpression = (.SegmentLength / 2).ToString("#.###")
                CurrentShape.Insert(sender.Tag + 1, myNewLine)
                CurrentShape.Update()
            Else
                Beep()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Auto-closure segments are refused with a beep. Otherwise the segment is removed and Update
    ''' recomputes the shape.
    ''' </summary>
    Private Sub DeleteSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CurrentShape(sender.Tag).IsAutoClosure = False Then
            CurrentShape.RemoveAt(sender.Tag)
            CurrentShape.Update()
        Else
            Beep()
        End If
    End Sub

    Private Sub LineShape_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            sender.BorderColor = Color.FromKnownColor(KnownColor.Highlight)
            ' Setting CurrentCell moves the grid to the line's row, which fires the grid's
            ' RowEnter and RowLeave handlers. Errors such as a stale index are ignored.
            DataGridViewSegments.CurrentCell = DataGridViewSegments.Rows(sender.Tag).Cells("SegmentLengthExpression")
            DataGridViewSegments.Rows(sender.Tag).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LineShape_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            sender.BorderColor = Color.FromKnownColor(KnownColor.ControlText)
            DataGridViewSegments.Rows(sender.Tag).Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The numeric value replaces any earlier expression text for that segment.
    ''' </summary>
    Private Sub LineText_Validating(ByVal sender As Object, ByVal e As System.EventArgs)
        CurrentShape(sender.Tag).SegmentLengthExpression = sender.value
    End Sub

    Private Sub LineText_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        ' F8 toggles the internal flag of the box's segment through the double-click handler, so
        ' AllowInternalSegments is still enforced.
        If e.KeyCode = Keys.F8 Then
            Dim aShapeContainer As PowerPacks.ShapeContainer = PanelShape.Controls.Find("ShapeContainerCanvas", False)(0)
            Dim aLineShape As PowerPacks.LineShape = aShapeContainer.Shapes()(sender.tag)
            LineShape_DoubleClick(aLineShape, Nothing)
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel_Button already carries DialogResult.Cancel, so this sets the same result before
        ' closing.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AreaCalculator2_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        ShowHelp()
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        ShowHelp()
    End Sub

    ''' <summary>
    ''' If the file is missing, a message is shown but Help.ShowHelp is still attempted. Its
    ''' failures are reported rather than thrown.
    ''' </summary>
    Private Shadows Sub ShowHelp()
        Dim helpFilename As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "AkWarm.chm")
        If Not System.IO.File.Exists(helpFilename) Then
            MsgBox("Unable to find help file: " + helpFilename)
        End If
        Try
            ' The keyword overload: .NET opens the same topic, and Mono, whose Topic overload does
            ' nothing, passes it to the viewer named in MONO_HELP_VIEWER.
            Help.ShowHelp(Me, helpFilename, "html/area_calculator_3.htm")
        Catch ex As Exception
            MsgBox("Error opening help file." & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dimension boxes exist only as children built by AddClickableLines, so toggling them needs a
    ''' full redraw.
    ''' </summary>
    Private Sub CheckBoxShowDimensions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxShowDimensions.CheckedChanged
        DrawAreaShape()
    End Sub
End Class
