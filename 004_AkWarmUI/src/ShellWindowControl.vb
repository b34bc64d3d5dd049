Imports AkWarmEnergyLibraryEntities

''' <summary>
''' Binds the window panel's controls to its record and keeps the frame and pane detail panels in
''' step with user input. On each data source change it binds every control to its field, fills the
''' glass and frame lists with active library entries sorted by Order, and then sets panel
''' visibility. Later edits to the U-value or the glass selection rerun the same visibility check.
''' </summary>
Public Class ShellWindowControl
    Private Sub ShellWindowControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AreaCalculatorDialogEnabled = True
        Me.AreaCalcualtorDialogAllowInternalSegments = False
        Me.AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub

    Private Sub ShellWindowControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        SetControlProperties(RadioGroupBoxOrientation, "Orientation of the window or skylight.", "Orientation", "", "", "html\orientation.htm")
        SetControlProperties(RadioGroupBoxExternalShading, "Amount of external shading (trees, buildings, etc.)", "Shading", "", "", "html\external_shading.htm")
        SetControlProperties(ComboBoxGlassType, "Select the type of glass.", "GlassID", "Database", "", "html\glass_type.htm")
        UI_Helpers.ListControl_SetListDatasource(ComboBoxGlassType, UI_Helpers.GetEnergyLibraryEntitiesList("WindowGlass", "Active = True", "Order"), Nothing, "ValueShort", "")
        SetControlProperties(NumericTextBoxUValue, "Certified U-Value of the Window.", "CertUValue", "", "", "html\glass_type.htm")
        SetControlProperties(ComboBoxFrameType, "Selet the frame type.", "FrameID", "Database", "", "html\frame_type.htm")
        UI_Helpers.ListControl_SetListDatasource(ComboBoxFrameType, UI_Helpers.GetEnergyLibraryEntitiesList("WindowFrame", "Active = True", "Order"), Nothing, "ValueShort", "")
        SetControlProperties(RadioGroupBoxLayerSpacing, "Thickness of the gap between the glass panes.", "Gap", "", "", "html\frame_type.htm")
        SetControlProperties(ComboBoxGasFillType, "Select the type of gas between the panes.", "Gas", "Enum", "Sh_Window+GasType", "")

        ' Runs after binding so that visibility reflects the loaded record's U-value and glass
        ' rather than the designer defaults.
        ShowHideInfoPanels()
    End Sub

    Private Sub NumericTextBoxUValue_TextChanged(sender As Object, e As System.EventArgs) Handles NumericTextBoxUValue.TextChanged
        ShowHideInfoPanels()
    End Sub

    Private Sub ComboBoxGlassType_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles ComboBoxGlassType.SelectedValueChanged
        ShowHideInfoPanels()
    End Sub

    Private Sub ShowHideInfoPanels()
        ' Any U-value that Val reads as nonzero, such as 0.3, hides the whole frame panel, which
        ' also hides the nested layer panel, and skips the glass lookup. A value of 0 shows the
        ' frame panel.
        If Val(NumericTextBoxUValue.Value) <> 0 Then
            PanelFrameInfo.Visible = False
            Exit Sub
        Else
            PanelFrameInfo.Visible = True
        End If

        ' A missing glass record or any failed lookup, such as no selection yet, hides the layer
        ' panel. Gap and gas fill therefore show only for glass whose layer count is not 1.
        Try
            'show layer info
            Dim glass As WindowGlass = AkWarmCalc.EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of WindowGlass)(ComboBoxGlassType.SelectedValue)

            If glass IsNot Nothing Then
                If glass.Layers = 1 Then
                    PanelLayerInfo.Visible = False
                Else
                    PanelLayerInfo.Visible = True
                End If
            Else
                PanelLayerInfo.Visible = False
            End If
        Catch ex As Exception
            PanelLayerInfo.Visible = False
        End Try
    End Sub


End Class
