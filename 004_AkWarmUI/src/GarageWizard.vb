Option Strict On
Option Explicit On
Imports AkWarmCalc

''' <summary>
''' Dialog whose OK handler reads four radio groups, turns them into a car count, an exposed-wall
''' count, a framing code and a ceiling fraction, and appends four or five new components to
''' ShellComponents; the lookup helpers below turn those counts into size expressions.
''' </summary>
Friend Class GarageWizard
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Every component built here gets this same IDname, so they differ only by component type.
	''' </summary>
	Const defaultName As String = "Garage"
	''' <summary>
	''' All created components share this temperature setting.
	''' </summary>
	Const defaultTemp As ShellComponent.IndoorTemp = ShellComponent.IndoorTemp.Living_Space

	''' <summary>
	''' Created with the form, so the OK handler can append even when no caller has set the
	''' property; a caller that assigns its own list before showing the dialog receives the new
	''' components in that list.
	''' </summary>
	Private mShellComponents As New List(Of ShellComponent)

	''' <summary>
	''' A collection of components created by the Wizard.
	''' </summary>
	''' <remarks></remarks>
	Public Property ShellComponents() As List(Of ShellComponent)
		Get
			Return mShellComponents
		End Get
		Set(ByVal Value As List(Of ShellComponent))
			mShellComponents = Value
		End Set
	End Property

	''' <summary>
	'''   Calculate the area of a garage based on size, number of attached walls
	'''   Appendix L, Table 22. And % exposed to outdoors (ceiling)
	''' </summary>
	''' <param name="theSize">
	'''  Number 1-4, 1 = 1 car, ..., 4 = 4 car
	''' </param>
	''' <param name="ExpCeilingFrac">
	'''   Fraction exposed to outdoors when calculating area of
	''' ceiling.  If the caller is calculating the area for a ceiling/attic
	'''   component, then set the fraction to 1.  If the caller is calculating
	'''   floors over a heated space, set the fraction based on the answer 
	'''   to the question "Floor above garage exposed...?"
	'''</param>
	Private Function CeilingArea(ByRef theSize As Short, _
								 ByRef ExpCeilingFrac As Single) As String
		'Garage sizes - 1, 2, 3, or 4 car (1-4)
		'Wizard sheet 3 - Click "1 Car" etc.
		Dim totalArea As Single ' Total area (max length x width)
		Dim tmp As String

		' Sizes outside 1 to 4 match no case and leave totalArea at 0, so the result is "0".
		Select Case theSize
			Case 1
				totalArea = 252
			Case 2
				totalArea = 462
			Case 3
				totalArea = 714
			Case 4
				totalArea = 924
		End Select

		' The fraction scales the full area and the "0" format rounds to a whole number; a 2-car
		' garage at 0.5 gives 462 × 0.5 = 231, returned as "231".
		tmp = Format(totalArea * ExpCeilingFrac, "0")

		Return tmp

	End Function

	''' <summary>
	''' Looks up the slab center area from the car count and the exposed-wall count, returned as a
	''' string so it can go straight into Size.Expression.
	''' </summary>
	Private Function CenterArea(ByRef theSize As Short, _
								ByRef ExpWalls As Short) As String
		' AkWarm Version 1.1, Appendix L Table 23
		' Given: #cars in garage, #exposed walls
		' Find:  Area of the slab, within 8 inches of the 
		'        inside of the foundation walls.

		Dim Area() As Short
		Dim tmp As String

		Select Case theSize
			Case 1 ' 1 car garage
				Area = New Short(3) {204, 136, 104, 52}
			Case 2 ' 2 car garage
				Area = New Short(3) {374, 306, 234, 182}
			Case 3 ' 3 car garage
				Area = New Short(3) {578, 510, 390, 338}
			Case 4 ' 4 car garage
				Area = New Short(3) {748, 680, 520, 468}
			Case Else
				Area = New Short(3) {0, 0, 0, 0}
		End Select
		' ExpWalls must be 1 to 4, because index ExpWalls - 1 must fall inside the four-element
		' array; for a 1-car garage, 1 exposed wall gives index 0 and "204", and 4 exposed walls
		' gives index 3 and "52".
		tmp = Area(ExpWalls - 1).ToString ' Subtract 1 for correct index
		Return tmp
	End Function

	'------------------------------------------------------------
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Nothing has been added to ShellComponents on this path.
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	'------------------------------------------------------------
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		' The wait cursor stays on while components are built and is cleared just before the
		' summary message.
		Me.UseWaitCursor = True

		Dim ccsNum As Short
		Dim wallNum As Short
		Dim wallConst As Short
		Dim ceilFrac As Single
		Dim tmp As String
		Dim s As String

		Dim GarageWall As Sh_AboveWall
		Dim GarageCeiling As Sh_CeilingAttic
		Dim GarageFloorCenter As Sh_BelowFloorCenter
		Dim GarageFloorPerim As Sh_BelowFloorPerim
		Dim GarageDoor As Sh_GarageDoor

		' get the size of garage
		If optSize1.Checked Then
			ccsNum = 1
		ElseIf optSize2.Checked Then
			ccsNum = 2
		ElseIf optSize3.Checked Then
			ccsNum = 3
		ElseIf optSize4.Checked Then
			ccsNum = 4
		Else
			' If no option in a group is selected, the handler shows a message and returns before
			' any component is created, leaving the dialog open.
			Dim err As String = "No size checked"
			Me.UseWaitCursor = False
			MsgBox(err)
			Exit Sub
		End If

		' get number of exposed walls from the number of attached walls
		If optAttached0.Checked Then
			' Exposed walls are 4 minus attached walls; this exposed count, not the attached
			' count, indexes the area tables.
			wallNum = 4
		ElseIf optAttached1.Checked Then
			wallNum = 3
		ElseIf optAttached2.Checked Then
			wallNum = 2
		ElseIf optAttached3.Checked Then
			wallNum = 1
		Else
			Dim err As String = "No wall attachement option checked"
			Me.UseWaitCursor = False
			MsgBox(err)
			Exit Sub
		End If

		' get wall construction
		If optWall2x4.Checked Then
			wallConst = 0 ' 0 for 2x4
		ElseIf optWall2x6.Checked Then
			wallConst = 1 ' 1 for 2x6
		Else
			Dim err As String = "No wall construction choice checked"
			Me.UseWaitCursor = False
			MsgBox(err)
			Exit Sub
		End If

		' get percent exposed for ceiling
		If optExposedAll.Checked Then
			' ceilFrac both scales the ceiling area and decides further down whether a ceiling is
			' created at all.
			ceilFrac = 1
		ElseIf optExposedHalf.Checked Then
			ceilFrac = 0.5
		ElseIf optExposedNone.Checked Then
			ceilFrac = 0
		Else
			Dim err As String = "No ceiling exposure option checked"
			Me.UseWaitCursor = False
			MsgBox(err)
			Exit Sub
		End If


		'======================================================================
		' Begin making garage components
		'======================================================================

		'----------------------------------
		' Default slab, perimeter
		'----------------------------------
		GarageFloorPerim = New Sh_BelowFloorPerim
		' Components are added in the order perimeter, center, wall, door, ceiling, matching the
		' numbering in the summary message.
		With GarageFloorPerim

			' Basic properties 
			.IDname = defaultName
			.Temp = defaultTemp
			' PerimArea and the other helpers return strings, which are assigned directly as size
			' expressions.
			tmp = PerimArea(ccsNum, wallNum)
			.Size.Expression = tmp
			.DistanceBelow = 0

			' Edge Insulation
			.EdgeInsul = False
			With .Insul_0to2
				' The same -9 ID with zero thickness is used for every insulation layer the wizard
				' leaves at zero, here both edge-insulation bands.
				.InsulID = -9
				.Thickness = 0
			End With
			With .Insul_2to4
				.InsulID = -9
				.Thickness = 0
			End With

			' Insulation quality
			.InsulQuality = EnergyUtil.InsulationQuality.OK
		End With
		ShellComponents.Add(GarageFloorPerim)

		'----------------------------------
		' Default slab, center
		'----------------------------------
		GarageFloorCenter = New Sh_BelowFloorCenter
		With GarageFloorCenter

			' Basic properties
			.IDname = defaultName
			.Temp = defaultTemp
			tmp = CenterArea(ccsNum, wallNum)
			.Size.Expression = tmp
			.DistanceBelow = 0

			' Insulation
			With .Insul
				.InsulID = -9
				.Thickness = 0
			End With

			'Insulation quality
			.InsulQuality = EnergyUtil.InsulationQuality.OK
		End With
		ShellComponents.Add(GarageFloorCenter)

		'----------------------------------------------
		'       Create the garage walls
		'----------------------------------------------
		GarageWall = New Sh_AboveWall
		With GarageWall

			' Basic properties 
			.IDname = defaultName
			.Temp = defaultTemp
			tmp = WallArea(ccsNum, wallNum)
			.Size.Expression = tmp

			' Construction options
			.WallType = Sh_AboveWall.AboveWallType.Single_Stud '0
			.HasHeaderInsul = False
			.SidingConfig = Sh_AboveWall.SidingConfiguration.Just_Siding '0

			' Sheathing
			With .InsulSheathing
				.InsulID = -9
				.Thickness = 0
			End With

			' Setup for two kinds: If 0, use 2x4 with R-11 insul.
			' If 1, use 2x6 with R-19 insul.
			With .MainWall
				.Spacing = 16
				' wallConst 0 selects frame type 3 with insulation ID 2 at 3.5; any other value
				' takes the 2x6 branch with ID 5 at 5.5; the summary text at the end repeats this
				' same test.
				If wallConst = 0 Then ' 2x4 wall
					.FrameType = 3
					With .Insulation ' R-11 insulation
						.InsulID = 2
						.Thickness = 3.5
					End With
				Else ' wallConst = 1, 2x6 wall
					.FrameType = 4
					With .Insulation ' R-19 insulation
						.InsulID = 5
						.Thickness = 5.5
					End With
				End If
			End With

			' Insulation quality
			.InsulQuality = EnergyUtil.InsulationQuality.OK

		End With
		ShellComponents.Add(GarageWall)

		'----------------------------------
		' Default garage door
		'----------------------------------
		GarageDoor = New Sh_GarageDoor
		With GarageDoor

			' Basic properties 
			.IDname = defaultName
			.Temp = defaultTemp
			' Door area depends only on the car count, not on the attached walls.
			tmp = DoorArea(ccsNum)
			.Size.Expression = tmp

			' Garage door
			.InsulBlanket = False
			.InsulQuality = EnergyUtil.InsulationQuality.OK
			.Leakage = ShellComponent.LeakageAmount.Average
			.DoorID = 32

		End With
		ShellComponents.Add(GarageDoor)

		'----------------------------------------------
		'       Create the ceiling/attic
		'----------------------------------------------
		' If ceilFrac is 0, don't add a ceiling above the
		' garage
		If ceilFrac <> 0.0 Then

			' Create a new ceiling
			GarageCeiling = New Sh_CeilingAttic
			' Reached only when some ceiling is exposed; with "All Common to Living Space" the
			' garage gets no ceiling component.
			With GarageCeiling

				' Basic properties 
				.IDname = defaultName
				.Temp = defaultTemp
				' The area is the full table value times ceilFrac, so half exposure yields half
				' the area, for example 357 for a 3-car garage.
				tmp = CeilingArea(ccsNum, ceilFrac)
				.Size.Expression = tmp

				.FrameType = ShellComponent.FramingType.Standard
				.FrameSpacing = 24
				With .InsulSheathing
					.InsulID = -9
					.Thickness = 0
				End With
				' R-19 insulation
				With .InsideInsul
					.InsulID = 5
					.Thickness = 6
				End With
				With .OutsideInsul
					.InsulID = -9
					.Thickness = 0
				End With
			End With
			ShellComponents.Add(GarageCeiling)

		End If

		Me.UseWaitCursor = False
		s = "The Garage Wizard created the following components:" & vbCrLf & vbCrLf
		s &= "1) Uninsulated Slab Floor, Perimeter Section" & vbCrLf
		s &= "2) Uninsulated Slab Floor, Center Section" & vbCrLf
		If wallConst = 0 Then
			s &= "3) 2x4 Above-Grade Wall with R-11 insulation" & vbCrLf
		Else
			s &= "3) 2x6 Above-Grade Wall with R-19 insulation" & vbCrLf
		End If
		s &= "4) Uninsulated Wood Panel Garage Door" & vbCrLf
		' Item 5 is listed under the same test that created the ceiling, keeping the message in
		' step with what was added to ShellComponents.
		If ceilFrac <> 0.0 Then
			s &= "5) R-19 Ceiling with Attic, 24"" OC framing" & vbCrLf
		End If
		s &= vbCrLf & "Please review each component to ensure that the choices "
		s &= "made by the Garage Wizard are correct."
		MsgBox(s, MsgBoxStyle.Information, "Garage Wizard Finished")
		' The OK result is set only after every component has been appended, so when the dialog
		' returns OK the list is complete.
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub cmdOK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Enter
	End Sub

	''' <summary>
	''' Returns the door area as a string; sizes outside 1 to 4 give "0".
	''' </summary>
	Private Function DoorArea(ByRef theSize As Short) As String
		Select Case theSize
			Case 1 ' 1-car garage
				DoorArea = "63"
			Case 2 ' 2-car garage
				DoorArea = "112"
			Case 3 ' 3-car garage
				DoorArea = "175"
			Case 4 ' 4-car garage
				DoorArea = "224"
			Case Else
				DoorArea = "0"
		End Select
	End Function

	Private Function PerimArea(ByRef theSize As Short, ByRef ExpWalls As Short) As String
		' AkWarm Version 1.1, Appendix L Table 24 page 0-87
		' Given: #cars in garage, #exposed walls
		' Find:  Perimeter for the floor

		Dim tmp As String
		Dim theArea() As Short

		' Elements run from 3 attached walls to 0 attached, which is the order of rising exposed
		' walls, so index ExpWalls - 1 maps 1 exposed wall to element 0.
		Select Case theSize
			Case 1 ' 1 car garage
				' Area = {attach "3" walls, attach "2", attach "1", attach "0"}
				theArea = New Short() {48, 116, 148, 200}
			Case 2 ' 2 car garage
				theArea = New Short() {88, 156, 228, 280}
			Case 3 ' 3 car garage
				theArea = New Short() {136, 204, 324, 376}
			Case 4 ' 4 car garage
				theArea = New Short() {176, 244, 404, 456}
			Case Else
				theArea = New Short() {0, 0, 0, 0}
		End Select

		' For a 2-car garage with no attached walls, ExpWalls is 4, the index is 3 and the result
		' is "280"; an ExpWalls outside 1 to 4 raises an index-out-of-range exception.
		tmp = theArea(ExpWalls - 1).ToString ' Subtract 1 for correct index
		Return tmp

	End Function

	''' <summary>
	''' Uses the same lookup scheme as PerimArea: the car count picks a row and exposed walls minus
	''' one picks the element; an unknown car count gives "0".
	''' </summary>
	Private Function WallArea(ByRef theSize As Short, ByRef ExpWalls As Short) As String

		Dim tmp As String
		Dim Perim() As Short

		Select Case theSize
			Case 1 ' 1 car garage
				' Perim = {attach "3" walls, attach "2", attach "1", attach "0"}
				Perim = New Short() {102, 281, 383, 561}
			Case 2 ' 2 car garage
				Perim = New Short() {187, 366, 553, 731}
			Case 3 ' 3 car garage
				Perim = New Short() {289, 468, 757, 935}
			Case 4 ' 4 car garage
				Perim = New Short() {374, 553, 927, 1105}
			Case Else
				Perim = New Short() {0, 0, 0, 0}
		End Select

		' For a 3-car garage with 2 attached walls, ExpWalls is 2, the index is 1 and the result
		' is "468".
		tmp = Perim(ExpWalls - 1).ToString ' Subtract 1 for correct index
		Return tmp

	End Function

End Class
