Imports AkWarmCalc

''' <summary>
''' Shows one button per shell part over a drawn house outline and reports the clicked part through
''' ComponentType.
''' </summary>
Public Class AddShellComponentDialog2
    ''' <summary>
    ''' Pressing Esc also lands here, since this button is the form's CancelButton; _ComponentType
    ''' is left unchanged, so callers should read ComponentType only after an OK result.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every repaint and draws the outline behind the buttons, which the designer places
    ''' along its edges.
    ''' </summary>
    Private Sub NewComponentDialog_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim gx As Graphics

        gx = e.Graphics

        ' DrawLines joins consecutive points: the left wall, the floor, the right wall up to y
        ' 236, a slope to ceiling height 128, the roof peak at (252,20) and back down, then a last
        ' segment from (90,128) to (414,128) that draws the flat attic ceiling.
        Dim sx As PointF() = New PointF(7) {}
        sx(0) = New PointF(90, 128)
        sx(1) = New PointF(90, 425)
        sx(2) = New PointF(576, 425)
        sx(3) = New PointF(576, 236)
        sx(4) = New PointF(414, 128)
        sx(5) = New PointF(252, 20)
        sx(6) = New PointF(90, 128)
        sx(7) = New PointF(414, 128)
        Using pn As New Pen(Color.Green, 4)
            gx.DrawLines(pn, sx)
        End Using
    End Sub

    ''' <summary>
    ''' Stays 0 until a part button is clicked, so a cancelled dialog still reports 0.
    ''' </summary>
    Private _ComponentType As ShellComponent.ShellCompType = 0

    Public ReadOnly Property ComponentType() As ShellComponent.ShellCompType
        Get
            Return Me._ComponentType
        End Get
    End Property

    ''' <summary>
    ''' Every part button has DialogResult OK, so the dialog closes after this handler and the
    ''' caller sees the type just set.
    ''' </summary>
    Private Sub btnCeilingAttic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCeilingAttic.Click
        Me._ComponentType = ShellComponent.ShellCompType.Ceiling_with_Attic
    End Sub

    Private Sub btnCathedralCeiling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCathedralCeiling.Click
        Me._ComponentType = ShellComponent.ShellCompType.Cathedral_Ceiling
    End Sub

    Private Sub btnAboveWall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboveWall.Click
        Me._ComponentType = ShellComponent.ShellCompType.Above_grade_Wall
    End Sub

    Private Sub btnBelowWall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBelowWall.Click
        Me._ComponentType = ShellComponent.ShellCompType.Below_grade_Wall
    End Sub

    Private Sub btnWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindow.Click
        Me._ComponentType = ShellComponent.ShellCompType.Window
    End Sub

    Private Sub btnDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoor.Click
        Me._ComponentType = ShellComponent.ShellCompType.External_Door
    End Sub

    Private Sub btnGarageDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGarageDoor.Click
        Me._ComponentType = ShellComponent.ShellCompType.Garage_Door
    End Sub

    Private Sub btnAboveFloor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboveFloor.Click
        Me._ComponentType = ShellComponent.ShellCompType.Above_grade_Floor
    End Sub

    ''' <summary>
    ''' The two below-grade floor buttons map to different types, perimeter versus area.
    ''' </summary>
    Private Sub btnBlwFloorPerim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlwFloorPerim.Click
        Me._ComponentType = ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
    End Sub

    Private Sub btnBlwFloorCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlwFloorCenter.Click
        Me._ComponentType = ShellComponent.ShellCompType.Below_grade_Floor_Center
    End Sub
End Class
