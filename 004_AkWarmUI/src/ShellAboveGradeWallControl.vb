Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities


''' <summary>
''' Edits one above-grade wall record through data-bound sections that are shown or hidden by wall
''' type. When the shell component's data source changes, each input is tied to a property path on
''' the record, and the framing and construction lists are filled from the energy library. The
''' wall-type combo then decides which sections are visible. A frame-type change pushes that
''' framing's width into the matching insulation input as its cavity thickness. The standard-wall
''' button copies a wizard-chosen wall onto the record and resets the bindings so every control
''' rereads it.
''' </summary>
Public Class ShellAboveGradeWallControl
    Inherits ShellComponentControl


    ''' <summary>
    ''' Runs on every client-size change and sizes each section in the flow panel to the full client
    ''' width less its own margins. For example, a 500-pixel client and margins of 4 and 4 give a
    ''' section 492 pixels wide.
    ''' </summary>
    Private Sub ShellAboveGradeWallControl_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ClientSizeChanged

        For Each c As Windows.Forms.Control In FlowLayoutPanel1.Controls
            ' The anchor is reset to Left so the width set on the next line is the only thing
            ' sizing the section.
            c.Anchor = AnchorStyles.Left
            c.Width = ClientSize.Width - c.Margin.Left - c.Margin.Right
        Next

        ' Forces the panel to lay out again now, so the resized sections restack at once.
        FlowLayoutPanel1.PerformLayout()
    End Sub

    Private Sub ShellAboveGradeWallControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The area calculator is enabled for this wall's size, without internal segments, and
        ' shows only the total area.
        AreaCalculatorDialogEnabled = True
        AreaCalcualtorDialogAllowInternalSegments = False
        AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub

    ''' <summary>
    ''' Runs each time the record changes, so every binding and list is set up again for the new
    ''' record. The wall type is bound to WallType and listed from the nested AboveWallType enum,
    ''' whose name uses "+" as reflection does for nested types.
    ''' </summary>
    Private Sub ShellAboveGradeWallControl_ShellComponentDataSourceChanged() Handles Me.ShellComponentDataSourceChanged
        Me.SetControlProperties(Me.ComboBoxWallType, "Select the type of wall.", "WallType", "Enum", "Sh_AboveWall+AboveWallType", "html\wall_type.htm")

        ' An empty property path gives the button only its tooltip and help page.
        Me.SetControlProperties(ButtonStandardWall, "Click to choose a standard wall construction.", "", "", "", "html\choose_a_standard_wall.htm")
        Me.SetControlProperties(Me.CheckBoxInsulatedHeaders, "Are the headers insulated?", "HasHeaderInsul", "", "", "html\Wall insulation.html")

        Me.SetControlProperties(Me.RadioGroupBoxSheathing, "Select the siding configuration", "SidingConfig", "", "", "html\Wall insulation.html")

        ' Lists active Framing entries sorted by Order, showing ValueShort.
        ListControl_SetListDatasource(Me.ComboBoxFrameType, GetEnergyLibraryEntitiesList("Framing", "Active = True", "Order"), Nothing, "ValueShort", "")
        Me.SetControlProperties(Me.ComboBoxFrameType, "Select the type of framing in the main wall.", "MainWall.FrameType", "", "", "html\Wall insulation.html")
        Me.SetControlProperties(Me.RadioGroupBoxStudSpacing, "Select the framing spacing for the main wall.", "MainWall.Spacing", "", "", "html\Wall insulation.html")
        ' The other-wall frame combo uses the same query and display field but binds to
        ' OtherWall.FrameType.
        ListControl_SetListDatasource(Me.ComboBoxOtherFrameType, GetEnergyLibraryEntitiesList("Framing", "Active = True", "Order"), Nothing, "ValueShort", "")
        Me.SetControlProperties(Me.ComboBoxOtherFrameType, "Select the type of framing in this wall section.", "OtherWall.FrameType", "", "", "html\Wall insulation.html")

        Me.SetControlProperties(Me.RadioGroupBoxQuality, "Estimate the insulation quality.", "InsulQuality", "", "", "html\Wall insulation.html")

        Me.SetControlProperties(Me.InsulationInputControlInsulSheathing, "Select the type and thickness of insualted sheathing", "", "", "", "html\Wall insulation.html")
        ' Each insulation input has its drop-down loaded with its category before its type ID and
        ' thickness are bound. The ID binding passes True and the thickness binding passes False,
        ' and every layer below follows the same pattern.
        InsulationInputControlInsulSheathing.LoadDropDown(InsulationInputControl.InsulCategories.Sheathing)
        Me.AddDatabinding(Me.InsulationInputControlInsulSheathing, "InsulTypeID", "InsulSheathing.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlInsulSheathing, "Thickness", "InsulSheathing.Thickness", False)

        Me.SetControlProperties(Me.InsulationInputControlStructuralWall, "Select the type and thickness of of insulation in the structural wall", "", "", "", "html\Wall insulation.html")
        ' Uses the Cavity category. Its cavity thickness is later set from the main frame type's
        ' width.
        InsulationInputControlStructuralWall.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        Me.AddDatabinding(Me.InsulationInputControlStructuralWall, "InsulTypeID", "MainWall.Insulation.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlStructuralWall, "Thickness", "MainWall.Insulation.Thickness", False)

        Me.SetControlProperties(Me.InsulationInputControlMiddleLayer, "Select the type and thickness of insulation in the middle wall layer", "", "", "", "html\Wall insulation.html")
        InsulationInputControlMiddleLayer.LoadDropDown(InsulationInputControl.InsulCategories.Middle)
        ' The middle layer binds straight to MidWall, with no Insulation level in between.
        Me.AddDatabinding(Me.InsulationInputControlMiddleLayer, "InsulTypeID", "MidWall.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlMiddleLayer, "Thickness", "MidWall.Thickness", False)

        Me.SetControlProperties(Me.InsulationInputControlOtherWall, "Select the type and thickness of insulation in this wall section", "", "", "", "html\Wall insulation.html")
        ' Also uses the Cavity category. Its cavity thickness is fed by the other-wall frame
        ' combo.
        InsulationInputControlOtherWall.LoadDropDown(InsulationInputControl.InsulCategories.Cavity)
        Me.AddDatabinding(Me.InsulationInputControlOtherWall, "InsulTypeID", "OtherWall.Insulation.InsulID", True)
        Me.AddDatabinding(Me.InsulationInputControlOtherWall, "Thickness", "OtherWall.Insulation.Thickness", False)


        Me.SetControlProperties(Me.ComboBoxOtherWallConstructionID, "Choose the type of wall construction.", "OtherID", "", "", "html\Wall insulation.html")
        ' Unlike the frame combos, this list has no sort field and is attached after the property
        ' is set.
        ListControl_SetListDatasource(Me.ComboBoxOtherWallConstructionID, GetEnergyLibraryEntitiesList("OtherAboveWall", "Active = True", ""), Nothing, "ValueShort", "")
        ' The designer limits the diameter to 0 through 36 in steps of 0.25, with 8 as the initial
        ' value.
        Me.SetControlProperties(Me.NumericUpDownLogDiameter, "Enter the average log diameter", "LogDiameter", "", "", "html\Wall insulation.html")

    End Sub
    ''' <summary>
    ''' Shows only the sections that apply to the selected wall type.
    ''' </summary>
    Private Sub ComboBoxWallType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxWallType.SelectedIndexChanged
        ' Returns until the combo has a binding, so selection changes raised before the data
        ' source handler binds it leave visibility alone.
        If ComboBoxWallType.DataBindings.Count = 0 Then Exit Sub
        ' With no selection, every section is hidden, including headers and quality.
        If ComboBoxWallType.SelectedIndex < 0 Then
            Me.GroupBoxOtherWallConstruction.Visible = False
            Me.CheckBoxInsulatedHeaders.Visible = False
            Me.RadioGroupBoxSheathing.Visible = False
            Me.GroupBoxStructuralWall.Visible = False
            Me.GroupBoxMiddleLayer.Visible = False
            Me.GroupBoxLogWall.Visible = False
            Me.GroupBoxOtherWall.Visible = False
            Me.RadioGroupBoxQuality.Visible = False
            Exit Sub
        Else
            ' Defaults for any selected type. The captions are restored here because the
            ' Standoff, Strapped_Log, Strapped_Stud and Stressed_Skin_Panel cases rename them,
            ' and a caption from an earlier type would otherwise remain.
            Me.GroupBoxOtherWallConstruction.Visible = False
            Me.CheckBoxInsulatedHeaders.Visible = True
            Me.RadioGroupBoxQuality.Visible = True
            Me.GroupBoxOtherWall.Text = "Other Wall"
            Me.RadioGroupBoxSheathing.Text = "Siding/Sheathing"
            Me.LabelInsulSheathing.Text = "Insul Sheathing:"
            ' The selected item's Value is read late-bound and cast to the wall-type enum.
            Select Case CType(ComboBoxWallType.SelectedItem.Value, Sh_AboveWall.AboveWallType)
                ' This is the only type that shows the middle layer.
                Case Sh_AboveWall.AboveWallType.Double_Wall
                    Me.RadioGroupBoxSheathing.Visible = True
                    Me.GroupBoxStructuralWall.Visible = True
                    Me.GroupBoxMiddleLayer.Visible = True
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = True
                ' A log wall shows just the diameter and quality sections.
                Case Sh_AboveWall.AboveWallType.Log
                    Me.CheckBoxInsulatedHeaders.Visible = False
                    Me.RadioGroupBoxSheathing.Visible = False
                    Me.GroupBoxStructuralWall.Visible = False
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = True
                    Me.GroupBoxOtherWall.Visible = False
                ' Only the construction picker and quality are shown, because the chosen
                ' construction describes the whole wall.
                Case Sh_AboveWall.AboveWallType.Other
                    Me.GroupBoxOtherWallConstruction.Visible = True
                    Me.CheckBoxInsulatedHeaders.Visible = False
                    Me.RadioGroupBoxSheathing.Visible = False
                    Me.GroupBoxStructuralWall.Visible = False
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = False
                Case Sh_AboveWall.AboveWallType.Single_Stud
                    Me.RadioGroupBoxSheathing.Visible = True
                    Me.GroupBoxStructuralWall.Visible = True
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = False
                ' The other-wall group is reused and captioned as the stand-off wall.
                Case Sh_AboveWall.AboveWallType.Standoff
                    Me.RadioGroupBoxSheathing.Visible = True
                    Me.GroupBoxStructuralWall.Visible = True
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = True
                    Me.GroupBoxOtherWall.Text = "Stand-Off Wall"
                ' Shows the log group together with a furring layer, and hides the headers.
                Case Sh_AboveWall.AboveWallType.Strapped_Log
                    Me.CheckBoxInsulatedHeaders.Visible = False
                    Me.RadioGroupBoxSheathing.Visible = False
                    Me.GroupBoxStructuralWall.Visible = False
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = True
                    Me.GroupBoxOtherWall.Visible = True
                    Me.GroupBoxOtherWall.Text = "Furring Layer"
                Case Sh_AboveWall.AboveWallType.Strapped_Stud
                    Me.RadioGroupBoxSheathing.Visible = True
                    Me.GroupBoxStructuralWall.Visible = True
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = True
                    Me.GroupBoxOtherWall.Text = "Furring Layer"
                ' The sheathing group is reused for the panel and relabelled, while the
                ' framed-wall sections stay hidden.
                Case Sh_AboveWall.AboveWallType.Stressed_Skin_Panel
                    Me.CheckBoxInsulatedHeaders.Visible = False
                    Me.RadioGroupBoxSheathing.Visible = True
                    Me.RadioGroupBoxSheathing.Text = "Panel"
                    Me.LabelInsulSheathing.Text = "Panel Insul:"
                    Me.GroupBoxStructuralWall.Visible = False
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = False
                ' Unlisted types hide the construction sections, but headers and quality stay
                ' visible from the defaults above.
                Case Else
                    Me.RadioGroupBoxSheathing.Visible = False
                    Me.GroupBoxStructuralWall.Visible = False
                    Me.GroupBoxMiddleLayer.Visible = False
                    Me.GroupBoxLogWall.Visible = False
                    Me.GroupBoxOtherWall.Visible = False

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Looks up the selected Framing in the energy library and copies its Width into the structural
    ''' insulation input's cavity thickness. Sender is used late-bound. With no binding, no
    ''' selection or no library entry, the previous thickness is kept.
    ''' </summary>
    Private Sub ComboBoxFrameType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFrameType.SelectedIndexChanged
        With sender
            If .DataBindings.Count > 0 AndAlso .SelectedIndex > -1 Then
                Dim theFrameType As Framing = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of Framing)(.SelectedValue())
                If Not theFrameType Is Nothing Then
                    Me.InsulationInputControlStructuralWall.CavityThickness = theFrameType.Width
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Does the same as the main-frame handler, but feeds the other-wall insulation input.
    ''' </summary>
    Private Sub ComboBoxOtherFrameType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOtherFrameType.SelectedIndexChanged
        With sender
            If .DataBindings.Count > 0 AndAlso .SelectedIndex > -1 Then
                Dim theFrameType As Framing = EnergyUtil.EnergyLibrary().GetEnergyLibraryObject(Of Framing)(.SelectedValue())
                If Not theFrameType Is Nothing Then
                    Me.InsulationInputControlOtherWall.CavityThickness = theFrameType.Width
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Opens the wizard modally, and on OK copies the chosen wall's property values onto the record
    ''' by reflection. The properties come from the chosen wall's runtime type, so the data source
    ''' must be of that type for SetValue to accept it.
    ''' </summary>
    Private Sub ButtonStandardWall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStandardWall.Click
        Dim ctlWizard As New AboveGradeWallWizard()
        If ctlWizard.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim pInfo As System.Reflection.PropertyInfo
            For Each pInfo In CType(ctlWizard.SelectedWall, Object).GetType().GetProperties()
                ' These names are never copied, so the record keeps its own identity, size, Temp,
                ' improvement and component type.
                If pInfo.Name <> "ID" And _
                 pInfo.Name <> "IDname" And _
                 pInfo.Name <> "Size" And _
                 pInfo.Name <> "Temp" And _
                 pInfo.Name <> "ShellImprovement" And _
                 pInfo.Name <> "CompTypeID" Then


                    ' Only properties that can be both read and written are copied.
                    If pInfo.CanRead And pInfo.CanWrite Then
                        pInfo.SetValue(Me.DataSource, pInfo.GetValue(ctlWizard.SelectedWall, Nothing), Nothing)
                    End If
                End If
            Next
            ' The reflection writes do not go through the bound controls, so the binding source is
            ' reset with metadata marked changed, making every control reread the record.
            Me.BindingToShellComponent.ResetBindings(True)
            Me.Refresh()
            ' The grid shows the filled wall's R-value at once, as after any other edit.
            DirectCast(ParentForm, Home).ShellComponentsGridUpdate()
            ' Mono's bindings keep the replaced wall parts, so the Home window shows the wall in a new editor.
            DirectCast(ParentForm, Home).ShowShellComponentControlOfAppropriateType(Me.DataSource)

        End If
    End Sub

    ''' <summary>
    ''' Warns when Very Damaged is chosen. It is handled on Click, which setting Checked in code
    ''' does not raise.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        Me.ShowVeryDamagedInsulationWarning()
    End Sub
End Class
