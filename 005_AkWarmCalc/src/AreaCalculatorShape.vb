Imports System.Drawing
Imports System.Runtime.Serialization

''' <summary>
''' Ordered list of segments that together describe one room outline. Every list change recomputes
''' segment lengths, and every change except an addition also rebuilds the path, the perimeter band
''' and the three areas.
''' </summary>
<Serializable()> _
Public Class AreaCalculatorShape
    Inherits Global.System.ComponentModel.BindingList(Of AreaCalculatorShapeSegment)
    Implements IDeserializationCallback

    ''' <summary>
    ''' Raised at the end of every Update, after Path, PerimeterRegion and the three areas hold
    ''' their new values.
    ''' </summary>
    Public Event ValuesChanged()
    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Lengths are recomputed on every list change because any segment's expression may refer to
    ''' the one that changed. Additions only name the new item and skip Update, so code that adds
    ''' many segments calls Update once at the end, as the preset methods do.
    ''' </summary>
    Private Sub AreaCalculatorCustomShape_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles Me.ListChanged

        Me.UpdateSegmentLengths()

        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then
            With Me.Item(e.NewIndex)
                If .IsAutoClosure = False And .SegmentName = "[New]" Then .SegmentName = Me.NewSegmentName
            End With
        Else
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemChanged Then
                If e.PropertyDescriptor IsNot Nothing Then
                    ' A segment that stops being the auto closure would otherwise keep the
                    ' "[Auto]" name, so it is given a real letter here.
                    If e.PropertyDescriptor.Name = "IsAutoClosure" Then
                        With Me.Item(e.NewIndex)
                            If .IsAutoClosure = False And .SegmentName = "[Auto]" Then .SegmentName = Me.NewSegmentName
                        End With
                    End If
                End If
            End If
            ' Update may remove the auto-closure segment with list events on. That re-enters this
            ' handler, but the nested Update finds no closure segment left and stops there.
            Me.Update()
        End If

    End Sub
    ''' <summary>
    ''' Returns the letter after the highest first character among named segments, starting at A.
    ''' Gaps are not reused, so names A, B and D give E.
    ''' </summary>
    Private Function NewSegmentName() As String
        Dim SegmentLetterToUse As Short = Asc("A")
        For Each Segment In Me
            If Segment.SegmentName <> "[New]" And Segment.SegmentName <> "[Auto]" Then
                If Asc(Segment.SegmentName) >= SegmentLetterToUse Then
                    SegmentLetterToUse = Asc(Segment.SegmentName) + 1
                End If
            End If

        Next

        Return Chr(SegmentLetterToUse)

    End Function
    ''' <summary>
    ''' Walks the segments as moves from the origin and adds a closing segment when the walk does
    ''' not end there. It then builds the outline path, the exterior band and the areas. The heading
    ''' is in radians, and a move of length L is (L·sin h, L·cos h).
    ''' </summary>
    Public Sub Update()
        Dim NewOrigin As PointF
        NewOrigin.X = 0
        NewOrigin.Y = 0
        Dim CurrentPoint As PointF = NewOrigin
        ' A start heading of pi points along negative Y, and each turn is applied before its side
        ' is drawn. For a rectangle, the first Right 90 gives heading pi/2, so A runs along +X, B
        ' along +Y, C along −X, and D returns to the origin.
        Dim CurrentHeading As Single = Math.PI

        Dim NewPath As New Drawing2D.GraphicsPath
        Dim PerimeterPath As New Drawing2D.GraphicsPath

        For Each Segment In Me.Items

            ' The existing closure segment is skipped so the closing side is always recomputed
            ' from the other segments.
            If Not Segment.IsAutoClosure Then
                If (Segment.SegmentName = "[New]") Or (Segment.SegmentName = "[Auto]") Then
                    ' Fix Undefined Values
                    Segment.SegmentName = Me.NewSegmentName
                End If
                'Make New Segment
                If Segment.TurnDirection = "Right" Then
                    CurrentHeading -= (Math.PI / 180.0) * Segment.CornerAngle
                Else
                    CurrentHeading += (Math.PI / 180.0) * Segment.CornerAngle
                End If
                Dim SegmentMove As New SizeF(CSng(Segment.SegmentLength * Math.Sin(CType(CurrentHeading, Double))), CSng(Segment.SegmentLength * Math.Cos(CType(CurrentHeading, Double))))
                Dim NextPoint As PointF = PointF.Add(CurrentPoint, SegmentMove)

                NewPath.AddLine(CurrentPoint, NextPoint)
                ' Internal segments shape the area but add no wall to the perimeter band.
                If Segment.IsInternal = False Then
                    Try
                        ' A new figure starts when this side does not continue from the last
                        ' exterior point, so internal segments in between leave a gap instead of a
                        ' joining line. On an empty path, reading the last point throws, and the
                        ' catch lets the first side simply begin the path.
                        If CurrentPoint <> PerimeterPath.PathPoints.Last Then PerimeterPath.StartFigure()
                    Catch ex As System.Exception
                    End Try
                    PerimeterPath.AddLine(CurrentPoint, NextPoint)
                End If
                CurrentPoint = NextPoint
            End If

        Next

        'Add AutoClosure
        If Math.Abs(NewOrigin.X - CurrentPoint.X) > 0.1 Or Math.Abs(NewOrigin.Y - CurrentPoint.Y) > 0.1 Then
            ' New Position
            'Get Rid of AutoClosureSegment
            Dim AutoClosureSegment As AreaCalculatorShapeSegment = Me.ToList.Find(Function(x) x.IsAutoClosure = True)
            If AutoClosureSegment IsNot Nothing Then
                ' List events are suspended while the old closure is swapped for the new one, so
                ' the handler does not run mid-walk. They are turned back on once the closing side
                ' is drawn.
                Me.RaiseListChangedEvents = False
                Me.Remove(AutoClosureSegment)
            End If

            ' This is the turn needed to face the origin, in degrees, rounded to 3 places.
            ' Example: after A and B of a 10 by 10 square, the point is (10, 10) with heading 0.
            ' Atan2 gives 45, so the turn is 0 + 45 + 90 = 135 (Right), and the length is
            ' sqrt(200) ≈ 14.142.
            Dim NewHeadingAdjustment As Double = Math.Round(((Math.Atan2(CurrentPoint.Y - NewOrigin.Y, CurrentPoint.X - NewOrigin.X) + CurrentHeading) / (Math.PI / 180.0)) + 90, 3)
            Dim NewClosureSegmentLength As Double = Math.Round(Math.Sqrt(Math.Pow(System.Convert.ToDouble(CurrentPoint.Y - NewOrigin.Y), 2) + Math.Pow(System.Convert.ToDouble(CurrentPoint.X - NewOrigin.X), 2)), 3)

            ' Keeps the turn between −360 and 360 so the stored corner angle stays readable.
            Do While (NewHeadingAdjustment > 360.0)
                NewHeadingAdjustment -= 360.0
            Loop
            Do While (NewHeadingAdjustment < -360.0)
                NewHeadingAdjustment += 360.0
            Loop

            'No Auto Closure, add a new one
            If NewHeadingAdjustment > 0 Then
                ' Positive turns are stored as Right, and negative ones as Left with the angle
                ' made positive, which moves the heading the same way. The constructor's
                ' IsAutoClosure True names the segment "[Auto]".
                Me.Add(New AreaCalculatorShapeSegment("Right", NewHeadingAdjustment, CStr(NewClosureSegmentLength), False, True))
            Else
                Me.Add(New AreaCalculatorShapeSegment("Left", -1 * NewHeadingAdjustment, CStr(NewClosureSegmentLength), False, True))
            End If
            ' Continuing the example, heading 0 minus 135 degrees gives sin and cos both about
            ' −0.707. The 14.142 move is therefore (−10, −10) and lands on the origin.
            CurrentHeading -= (Math.PI / 180.0) * NewHeadingAdjustment

            Dim SegmentMove As New SizeF(CSng(NewClosureSegmentLength * Math.Sin(CType(CurrentHeading, Double))), CSng(NewClosureSegmentLength * Math.Cos(CType(CurrentHeading, Double))))
            Dim NextPoint As PointF = PointF.Add(CurrentPoint, SegmentMove)

            NewPath.AddLine(CurrentPoint, NextPoint)
            Try
                If CurrentPoint <> PerimeterPath.PathPoints.Last Then PerimeterPath.StartFigure()
            Catch ex As System.Exception
            End Try
            PerimeterPath.AddLine(CurrentPoint, NextPoint)
            Me.RaiseListChangedEvents = True
        Else
            'If at Starting Location, cleanup
            Dim AutoClosureSegment As AreaCalculatorShapeSegment = Me.ToList.Find(Function(x) x.IsAutoClosure = True)
            ' The walk ended within 0.1 of the origin in both X and Y, so an old closure segment
            ' is no longer needed.
            If AutoClosureSegment IsNot Nothing Then Me.Remove(AutoClosureSegment)
        End If
        'CustomShapeArea 
        NewPath.CloseFigure()
        ' Path holds every side, internal ones included, so FullArea is the whole enclosed shape.
        Me.mPath = NewPath

        ' Widening the exterior walls with an 8-unit pen gives a strip 4 units to each side.
        ' Intersecting it with the shape keeps only the 4 units inside the walls. For a 10 by 10
        ' square, that leaves a 2 by 2 centre: roughly 100 full, 96 perimeter and 4 centre.
        Dim P As New Pen(Color.Blue, 8)
        P.EndCap = Drawing2D.LineCap.Flat
        ' With no exterior sides, the path is empty and is left unwidened. The band then has zero
        ' area, so the whole shape counts as centre.
        If PerimeterPath.GetBounds.Width = 0 And PerimeterPath.GetBounds.Height = 0 Then
            'Do Nothing
        Else
            PerimeterPath.Widen(P)

        End If
        P.Dispose()
        Dim PerimeterRegion As New Region(PerimeterPath)

        Dim ShapeRegion As New Region(NewPath)
        PerimeterRegion.Intersect(ShapeRegion)
        Me.mPerimeterRegion = PerimeterRegion

        Me.mFullArea = Math.Round(Me.GetRegionArea(ShapeRegion), 1)
        ShapeRegion.Dispose()
        Me.mPerimeterArea = Math.Round(Me.GetRegionArea(Me.mPerimeterRegion), 1)
        ' The centre area is the difference of the two rounded values, not a separate measurement.
        Me.mCenterArea = Math.Round(Me.mFullArea - Me.mPerimeterArea, 1)

        RaiseEvent ValuesChanged()

    End Sub
    Private Function CalculateSegmentLength(ByVal theSegment As AreaCalculatorShapeSegment) As Double
        ' Evaluate the new length... see it it is an equation 
        Dim TempEval As New ArithExpression()

        TempEval.Expression = theSegment.SegmentLengthExpression
        ' Substitution is taken only when the evaluator's Subtotals include "Error" for the raw
        ' text.
        If TempEval.Subtotals.Contains("Error") = False Then
            'No problem with the length... not a expression, just a number
            Return TempEval.Value
        Else
            'New length has cell references, replace the cell references with a numeric length.
            Dim ReturnValue As Double
            Dim buf As String = ""
            If theSegment.SegmentLengthExpression Is Nothing = False Then buf = theSegment.SegmentLengthExpression

            ' Static, so one counter is shared by every call of this method. It tracks nesting
            ' depth and is decremented on the way out.
            Static recursivecount As Int64
            recursivecount += 1
            Try
                For Each CS In Me
                    Dim compstring As String = CS.SegmentName
                    ' The "@" form is substituted even for the segment itself, so a segment can
                    ' use its own corner angle, as the Prow preset does with @D.
                    If compstring <> "" And buf.Contains("@" & compstring) = True Then buf = buf.Replace("@" & compstring, CS.CornerAngle)

                    ' A segment's own name is never replaced, which stops direct self-reference.
                    ' Longer cycles are stopped by the depth limit.
                    If CS Is theSegment = True Then 'Nothing to do
                    ElseIf compstring <> "" And buf.Contains(compstring) = True Then
                        ' At depth 100 a cycle is assumed: the name becomes 1, the user is told,
                        ' and the loop stops, leaving later names unreplaced.
                        If recursivecount < 100 Then
                            buf = buf.Replace(compstring, CalculateSegmentLength(CS))
                        Else
                            buf = buf.Replace(compstring, "1")
                            MsgBox("There is a recursive reference in the segment length expression.")
                            Exit For
                        End If

                    End If

                Next
            Catch ex As System.Exception
                ' After any exception in the loop, the partly replaced text is still evaluated
                ' below.
                MsgBox("Error: There is an invalid recursive reference in the segment length expression." & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
                ReturnValue = 0.0
            End Try

            recursivecount -= 1

            TempEval.Expression = buf
            ' Lengths above 10000 from substituted expressions are reported and returned as 0.
            ReturnValue = TempEval.Value

            'Return the new length.
            If ReturnValue > 10000 Then
                MsgBox("Error: The entered segment length to too long.")
                ReturnValue = 0.0
            End If
            Return ReturnValue

        End If
    End Function
    ''' <summary>
    ''' Recomputes every segment's numeric length in list order. SetSegmentLength raises no
    ''' notification, so this does not re-enter the list handler. A value of exactly 10000 passes
    ''' the evaluator's check but is still stored as 0 here.
    ''' </summary>
    Private Sub UpdateSegmentLengths()
        Dim NewLength As Double = 0.0

        For Each Segment In Me
            NewLength = CalculateSegmentLength(Segment)
            If NewLength < 10000 Then
                Segment.SetSegmentLength(NewLength)
            Else
                Segment.SetSegmentLength(0.0)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Built by Update and not serialized.
    ''' </summary>
    <NonSerialized()> _
    Private mPath As New Drawing2D.GraphicsPath
    Public ReadOnly Property Path() As Drawing2D.GraphicsPath
        Get
            Return mPath
        End Get
    End Property
    ''' <summary>
    ''' Exterior band clipped to the shape; it is also rebuilt by Update rather than serialized.
    ''' </summary>
    <NonSerialized()> _
    Private mPerimeterRegion As New Region
    Public ReadOnly Property PerimeterRegion() As Region
        Get
            Return mPerimeterRegion
        End Get
    End Property
    ''' <summary>
    ''' The three areas are rounded to one decimal place by Update.
    ''' </summary>
    Private mFullArea As Double
    Public ReadOnly Property FullArea() As Double
        Get
            Return mFullArea
        End Get
    End Property

    Private mCenterArea As Double
    Public ReadOnly Property CenterArea() As Double
        Get
            Return mCenterArea
        End Get
    End Property
    Private mPerimeterArea As Double
    Public ReadOnly Property PerimeterArea() As Double
        Get
            Return mPerimeterArea
        End Get
    End Property


    ''' <summary>
    ''' Measures a region by summing its scan rectangles. Scaling by 10 first takes the scans at a
    ''' finer step, and each rectangle is scaled back before multiplying, so a 10 by 10 square sums
    ''' to 100. Nothing gives 0. (libgdiplus under Mono returns no scans for a region over about
    ''' 1400 by 1400 steps, so a finer step would give 0 for a house.)
    ''' </summary>
    Private Function GetRegionArea(ByVal theRegion As Region) As Double
        Dim precision As Single = 10
        Dim retValue As Double = 0
        If theRegion Is Nothing = False Then
            Dim m As New Drawing2D.Matrix
            m.Scale(precision, precision)
            Dim theRectangles As RectangleF() = theRegion.GetRegionScans(m)
            For Each r In theRectangles
                retValue += (r.Width / precision) * (r.Height / precision)
            Next
        End If
        Return retValue
    End Function

    ''' <summary>
    ''' Each Add raises ItemAdded, which names the segments A to D in order, so the third and fourth
    ''' lengths can refer to A and B. Update runs once at the end because additions do not trigger
    ''' it.
    ''' </summary>
    Public Sub SetToRectangle()
        With Me
            .Clear()
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "Same as: A", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "Same as: B", False, False))

            .Update()
        End With
    End Sub
    ''' <summary>
    ''' The points run (10,0), (10,10), (20,10), (20,20), (0,20) and back to the origin. The last
    ''' two lengths sum the opposite steps, so no auto closure is needed.
    ''' </summary>
    Public Sub SetToEll()
        With Me
            .Clear()
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Left", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "Same as: A + C", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "Same as: B + D", False, False))
            .Update()
        End With
    End Sub
    Public Sub SetToProw()
        With Me
            .Clear()
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "10", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 90, "Same as: A", False, False))
            .Add(New AreaCalculatorShapeSegment("Right", 65, "Calculate: B / (2 * Sin(@D))", False, False))

            Me.UpdateSegmentLengths()
            .Update()

        End With

    End Sub
    Public Sub SetToClear()
        With Me
            .Clear()
            ' AddNew creates a default Right 90 segment with an empty expression, which the
            ' handler then names A.
            .AddNew()
            .Update()
        End With

    End Sub
    Public Overrides Function ToString() As String

        ' XmlSerializer writes the shape as a collection of its segments; Rehydrate reads this
        ' text back.
        Dim xs As New Xml.Serialization.XmlSerializer(Me.GetType)
        Dim sw As New IO.StringWriter

        xs.Serialize(sw, Me)

        Return sw.ToString


    End Function
    ''' <summary>
    ''' Each copy gets its name before it is added, so the ItemAdded handler keeps that name rather
    ''' than assigning the next letter. Update then rebuilds the copy's path and areas.
    ''' </summary>
    Public Function Clone() As Global.AkWarmCalc.AreaCalculatorShape
        Dim b As New AreaCalculatorShape
        With b
            .Clear()

            For Each oldSegment In Me
                Dim newSegment As New AreaCalculatorShapeSegment(oldSegment.TurnDirection, oldSegment.CornerAngle, oldSegment.SegmentLengthExpression, oldSegment.IsInternal, oldSegment.IsAutoClosure)
                newSegment.SegmentName = oldSegment.SegmentName
                .Add(newSegment)

            Next
            .Update()

        End With
        Return b
    End Function
    ''' <summary>
    ''' Walks public properties or fields named by underscore-separated parts, starting from this
    ''' shape. A single-digit last part sets the decimal places: "FullArea_1" reads FullArea and
    ''' formats 1234.56 as "1,234.6". A one-character non-digit part fails the conversion and stays
    ''' a name.
    ''' </summary>
    Public Function GetDataByName(ByVal dataName As String) As String
        Dim decimalPlaces As Integer = -1
        Dim ptr As Object

        Dim names() As String = dataName.Split("_"c)
        Dim lastName As String = names.Last
        If lastName.Length = 1 Then
            Try
                decimalPlaces = CInt(lastName)
                ReDim Preserve names(0 To names.Count - 2)
            Catch ex As Exception
            End Try
        End If

        ptr = Me
        For Each buf In names
            Dim objType As Type = ptr.GetType
            Dim objProperty As Reflection.PropertyInfo = objType.GetProperty(buf)
            If objProperty IsNot Nothing Then
                ptr = objProperty.GetValue(ptr)
            Else
                Dim objField As Reflection.FieldInfo = objType.GetField(buf)
                If objField IsNot Nothing Then
                    ptr = objField.GetValue(ptr)
                Else
                    Return "Invalid Name"
                End If
            End If
        Next

        If decimalPlaces < 0 Then Return ptr.ToString

        ' Two decimal places give the pattern "#,0.00".
        Return Format(ptr, "#,0." & If(decimalPlaces > 0, New String("0", decimalPlaces), ""))

    End Function

    'Handles the Deserialization of the String to an object
    Public Shared Function Rehydrate(ByVal xml As String, ByVal ReturnObjectType As System.Type) As Object
        ' ReturnObjectType must match the type that ToString serialized.
        Dim xs As New Xml.Serialization.XmlSerializer(ReturnObjectType)
        Dim sr As New IO.StringReader(xml)
        Return xs.Deserialize(sr)
    End Function


    ''' <summary>
    ''' Path and region are not serialized, so Update rebuilds them once a formatter finishes
    ''' restoring the list.
    ''' </summary>
    Private Sub OnDeserialization(ByVal sender As Object) Implements Runtime.Serialization.IDeserializationCallback.OnDeserialization
        Me.Update()
    End Sub
End Class

''' <summary>
''' One side of the outline: a turn, a length expression and its evaluated length, plus flags for
''' internal sides and the generated closing side.
''' </summary>
<Serializable()> _
Public Class AreaCalculatorShapeSegment
    Inherits SmartObject
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Event PropertyChanged(ByVal obj As Object, ByVal info As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub


    ''' <summary>
    ''' Defaults describe a Right 90 turn with an empty length and the "[New]" placeholder name,
    ''' which the shape replaces with a letter.
    ''' </summary>
    Public Sub New()
        'Default Constructor, creates a new Area Calculator without Values, 
        mIsInternal = False
        mIsAutoClosure = False
        mCornerAngle = 90
        mTurnDirection = "Right"
        mSegmentName = "[New]"
        mSegmentLengthExpression = ""
    End Sub
    ''' <summary>
    ''' IsAutoClosure is set last through its property, so a closing segment gets the "[Auto]" name.
    ''' </summary>
    Public Sub New(ByVal newTurnDirection As String, ByVal newCornerAngle As Double, ByVal newSegmentLengthExpression As String, ByVal newIsInternal As Boolean, ByVal newIsAutoClosure As Boolean)
        Me.New()
        Me.mSegmentLengthExpression = newSegmentLengthExpression
        mTurnDirection = newTurnDirection
        mCornerAngle = newCornerAngle
        mIsInternal = newIsInternal
        Me.IsAutoClosure = newIsAutoClosure
    End Sub

    Friend Const AutoClosureSegmentName As String = "[Auto]"
    Friend Const DefaultSegmentName As String = "[New]"

    Private mSegmentName As String

    ''' <summary>
    ''' Setting the name raises no PropertyChanged, so renames made by the shape cause no further
    ''' list update.
    ''' </summary>
    Public Property SegmentName() As String
        Get
            Return mSegmentName
        End Get
        Set(ByVal value As String)
            mSegmentName = value
        End Set
    End Property
    Private mTurnDirection As String
    ''' <summary>
    ''' Editing the turn, angle or internal flag clears the field directly, so an edited closing
    ''' segment becomes an ordinary side without being renamed. Update later replaces its "[Auto]"
    ''' name with a letter.
    ''' </summary>
    Public Property TurnDirection() As String
        Get
            Return mTurnDirection
        End Get
        Set(ByVal value As String)
            mTurnDirection = value
            mIsAutoClosure = False
            NotifyPropertyChanged("TurnDirection")
        End Set
    End Property
    Private mCornerAngle As Double
    Public Property CornerAngle() As Double
        Get
            Return mCornerAngle
        End Get
        Set(ByVal value As Double)
            mCornerAngle = value
            mIsAutoClosure = False
            NotifyPropertyChanged("CornerAngle")
        End Set
    End Property

    Private mSegmentLength As Double
    ''' <summary>
    ''' Only the shape sets this, through SetSegmentLength, from the evaluated expression.
    ''' </summary>
    Public ReadOnly Property SegmentLength() As Double
        Get
            Return mSegmentLength
        End Get
    End Property

    Friend Sub SetSegmentLength(ByVal newLength As Double)
        Me.mSegmentLength = newLength
    End Sub

    Private mSegmentLengthExpression As String
    ''' <summary>
    ''' Nothing becomes an empty string, and changing the expression also makes the segment an
    ''' ordinary side.
    ''' </summary>
    Public Property SegmentLengthExpression() As String
        Get
            Return mSegmentLengthExpression
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            mSegmentLengthExpression = value
            Me.IsAutoClosure = False
            NotifyPropertyChanged("SegmentLengthExpression")
        End Set
    End Property

    Private mIsInternal As Boolean

    Public Property IsInternal() As Boolean
        Get
            Return mIsInternal
        End Get
        Set(ByVal value As Boolean)
            mIsInternal = value
            mIsAutoClosure = False
            NotifyPropertyChanged("IsInternal")
        End Set
    End Property

    Private mIsAutoClosure As Boolean
    ''' <summary>
    ''' True forces the "[Auto]" name. False raises an IsAutoClosure change only while the name is
    ''' still "[New]".
    ''' </summary>
    Public Property IsAutoClosure() As Boolean
        Get
            Return mIsAutoClosure
        End Get
        Set(ByVal value As Boolean)
            mIsAutoClosure = value
            If mIsAutoClosure = True Then
                mSegmentName = AutoClosureSegmentName
            Else
                If SegmentName = DefaultSegmentName Then
                    NotifyPropertyChanged("IsAutoClosure")
                End If
            End If
        End Set
    End Property

End Class
