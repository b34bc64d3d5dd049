Imports AkWarmCalc
Imports AkWarmUI.UI_Helpers
Public Class ShellDoorControl
    ''' <summary>
    ''' Same area calculator setup as the garage door panel.
    ''' </summary>
    Private Sub ShellDoorControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AreaCalculatorDialogEnabled = True
        Me.AreaCalcualtorDialogAllowInternalSegments = False
        Me.AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub
    ''' <summary>
    ''' Rebuilds the door list each time the bound component changes.
    ''' </summary>
    Private Sub ShellDoorControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        Me.SetControlProperties(Me.ComboBoxDoorType, "Select the type of door.", "DoorID", , , "html\door_type.htm")
        ' Offers only active outside-door entries from the Door library (ShellTypeID is the
        ' component type); DirectCast throws unless DataSource is a Sh_ExternalDoor.
        ListControl_SetLibraryDatasource(Me.ComboBoxDoorType, "Door", "Active = True And ShellTypeID = " & CInt(ShellComponent.ShellCompType.External_Door), , "ValueShort", , (DirectCast(Me.DataSource, Sh_ExternalDoor)).DoorID)
    End Sub
End Class
