Imports AkWarmCalc
Imports AkWarmUI.UI_Helpers
Public Class ShellGarageDoorControl
    ''' <summary>
    ''' Enables the area calculator, limited to one total area without internal segments.
    ''' </summary>
    Private Sub ShellGarageDoorControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AreaCalculatorDialogEnabled = True
        Me.AreaCalcualtorDialogAllowInternalSegments = False
        Me.AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub
    ''' <summary>
    ''' Runs whenever the bound component changes, rebuilding the door list for the new record.
    ''' </summary>
    Private Sub ShellGarageDoorControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        Me.SetControlProperties(Me.ComboBoxDoorType, "Select the type of garage door.", "DoorID", , , "html\garage_by_component.htm")
        ' Offers only active garage-door entries from the Door library (ShellTypeID is the
        ' component type); DirectCast throws unless DataSource is a Sh_GarageDoor.
        ListControl_SetLibraryDatasource(Me.ComboBoxDoorType, "Door", "Active = True And ShellTypeID = " & CInt(ShellComponent.ShellCompType.Garage_Door), , "ValueShort", , (DirectCast(Me.DataSource, Sh_GarageDoor)).DoorID)
        ' Shares the help page used by the door type list.
        Me.SetControlProperties(Me.CheckBoxInsulatingBlanket, "Is an insulating blanket installed?", "InsulBlanket", , , "html\garage_by_component.htm")
    End Sub
End Class
