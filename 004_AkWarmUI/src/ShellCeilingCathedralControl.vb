''' <summary>
''' Collects a cathedral ceiling's inputs by binding controls to the shell component data source
''' through inherited helpers. Each radio button carries a Tag string: framing type 0 or 1, spacing
''' 16 or 24, quality 0 to 2.
''' </summary>
Public Class ShellCeilingCathedralControl

    ''' <summary>
    ''' Sets the inherited area calculator options when the control loads: the calculator is
    ''' enabled, internal segments are not allowed, and only the total area is shown.
    ''' </summary>
    Private Sub ShellCeilingCathedralControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AreaCalculatorDialogEnabled = True
        AreaCalcualtorDialogAllowInternalSegments = False
        AreaCalculatorDialogDisplayOnlyTotalArea = True
    End Sub

    ''' <summary>
    ''' Runs each time the base class raises ShellComponentDataSourceChanged, so tooltips, help
    ''' pages, drop-down lists and bindings are set again for the new data source. Sheathing binds
    ''' to InsulSheathing, the top layer to OutsideInsul and the bottom layer to InsideInsul. Each
    ''' insulation control loads its category list before its bindings are added. The last
    ''' AddDatabinding argument is True for the type ID and False for thickness.
    ''' </summary>
    Private Sub ShellCeilingAtticControl_ShellComponentDataSourceChanged() Handles MyBase.ShellComponentDataSourceChanged
        ' The third argument names a data-source property ("FrameType", "FrameSpacing",
        ' "InsulQuality") for the radio group boxes. It is empty for this button and the
        ' insulation controls, which get their bindings from AddDatabinding instead.
        SetControlProperties(Me.ButtonStandardCeilingWizard, _
          "Click to choose a standard ceiling.", "", "", "", _
          "html\choose_a_standard_ceiling.htm")

        'framing type: standard or i-beam
        SetControlProperties(Me.RadioGroupBoxFramingType, _
          "Framing type: Standard or Raised Heel (Advanced) framing.", _
          "FrameType", "", "", "html\framing_type_3.htm")

        'framing spacing: 16" or 24" o.c.
        SetControlProperties(Me.RadioGroupBoxFramingSpacing, _
          "Spacing of framing members (inches).", _
          "FrameSpacing", "", "", "html\framing_spacing_1.htm")

        'insulating sheathing
        SetControlProperties(Me.InsulationInputControlSheathing, _
          "Select the type and thickness of sheathing insulation.", "", "", "", _
          "html\rigid_sheathing_4.htm")
        'load the drop down
        Me.InsulationInputControlSheathing.LoadDropDown(AkWarmUI.InsulationInputControl.InsulCategories.Sheathing)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlSheathing, _
                       "InsulTypeID", _
                       "InsulSheathing.InsulID", _
                       True)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlSheathing, _
                       "Thickness", _
                       "InsulSheathing.Thickness", _
                       False)

        'top insulation layer
        SetControlProperties(Me.InsulationInputControlTop, _
          "Select the type and thickness of the top insulation layer.", "", "", "", _
          "html\top_insulation_layer_1.htm")
        'load the drop down
        Me.InsulationInputControlTop.LoadDropDown(AkWarmUI.InsulationInputControl.InsulCategories.Cavity)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlTop, _
                       "InsulTypeID", _
                       "OutsideInsul.InsulID", _
                       True)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlTop, _
                       "Thickness", _
                       "OutsideInsul.Thickness", _
                       False)

        'bottom insulation layer
        SetControlProperties(Me.InsulationInputControlBottom, _
          "Select the type and thickness of the bottom insulation layer.", "", "", "", _
          "html\bottom_insulation_layer_1.htm")
        'load the drop down
        Me.InsulationInputControlBottom.LoadDropDown(AkWarmUI.InsulationInputControl.InsulCategories.Cavity)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlBottom, _
                       "InsulTypeID", _
                       "InsideInsul.InsulID", _
                       True)
        'the databindings to the controls fail if you set this too early
        AddDatabinding(Me.InsulationInputControlBottom, _
                       "Thickness", _
                       "InsideInsul.Thickness", _
                       False)

        'insulation quality
        SetControlProperties(Me.RadioGroupBoxQuality, _
            "Quality of the insulation.", "InsulQuality", "", "", _
            "html\insulation_quality_1.htm")

    End Sub

    ''' <summary>
    ''' On OK, public properties of the chosen preset are copied onto DataSource by reflection. ID,
    ''' IDname, Size, Temp, ShellImprovement and CompTypeID are skipped, so the current component
    ''' keeps those values. Cancel leaves DataSource untouched.
    ''' </summary>
    Private Sub ButtonStandardCeilingWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStandardCeilingWizard.Click
        Dim dialog As New CathedralCeilingWizard
        If dialog.ShowDialog = DialogResult.OK Then
            'cycle through the properties of the selected ceiling proerty object
            'and copy the values from that object to the DataSource, which is
            'the object that is bound tothe UI  copying the valeus from the 
            'property of the selected ceiling tothe data bond value will actually
            'update the UI. oddly copying the valeus from the the databound value
            'into the selected ceiling does not update the UI.
            Dim selectedCeilingPropertyInfo, selectedCeilingDBPropertyInfo As Reflection.PropertyInfo
            ' Each PropertyInfo comes from the preset's runtime type and is used to write to
            ' DataSource. This needs DataSource to be that type or a derived one, or SetValue
            ' throws a TargetException.
            For Each selectedCeilingDBPropertyInfo In dialog.SelectedCeiling.GetType().GetProperties()
                'ignore these properties
                If (selectedCeilingDBPropertyInfo.Name <> "ID") And _
                        (selectedCeilingDBPropertyInfo.Name <> "IDname") And _
                        (selectedCeilingDBPropertyInfo.Name <> "Size") And _
                        (selectedCeilingDBPropertyInfo.Name <> "Temp") And _
                        (selectedCeilingDBPropertyInfo.Name <> "ShellImprovement") And _
                        (selectedCeilingDBPropertyInfo.Name <> "CompTypeID") Then

                    selectedCeilingPropertyInfo = selectedCeilingDBPropertyInfo
                    ' Properties that cannot be both read and written are skipped. Passing Nothing
                    ' as the index only works for non-indexed properties.
                    If selectedCeilingPropertyInfo.CanRead And selectedCeilingPropertyInfo.CanWrite Then
                        selectedCeilingPropertyInfo.SetValue( _
                                                             DataSource, _
                                                             selectedCeilingPropertyInfo.GetValue( _
                                                                 dialog.SelectedCeiling, Nothing), _
                                                            Nothing)
                    End If
                End If
            Next
            ' The reflection writes bypass the binding source, so ResetBindings(True) makes it
            ' reread every value and its metadata, and the controls then show the copied preset.
            BindingToShellComponent.ResetBindings(True)
            ' The grid shows the filled ceiling's R-value at once, as after any other edit.
            DirectCast(ParentForm, Home).ShellComponentsGridUpdate()
            ' Mono's bindings keep the replaced ceiling parts, so the Home window shows it in a new editor.
            DirectCast(ParentForm, Home).ShowShellComponentControlOfAppropriateType(Me.DataSource)
        End If
    End Sub

    ''' <summary>
    ''' An empty gross area expression shows a message and returns without opening the calculator.
    ''' On OK, the expression text is rebuilt with the dialog's SlopeMultiplier. The object is then
    ''' assigned back through the control's ArithExpression property rather than only changed in
    ''' place.
    ''' </summary>
    Private Sub ButtonConvertFlatToSloped_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConvertFlatToSloped.Click
        Dim msg As String
        If Me.ArithExpressionControlSize.ArithExpression.Expression = "" Then
            msg = "Please enter a value for the Gross Area before using this wizard."
            MsgBox(msg)
            Exit Sub
        End If
        'show the dialog that lets the user calculate the multiplier
        Dim dialog As New FlatToSlopedCalculator
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'if the user pressed ok then modify the expression
            Dim e2 As AkWarmCalc.ArithExpression = Me.ArithExpressionControlSize.ArithExpression
            e2.Expression = e2.GetMultipliedExpressionText(dialog.SlopeMultiplier)
            Me.ArithExpressionControlSize.ArithExpression = e2
            'if there is more than one segment, remind the user
            'that the multiplier was applied to every segment.
            If e2.Expression.Trim("~"c).Count(Function(x As Char) x = "~") > 0 Then 'Tilde
                ' Lines in the expression are joined by "~". After the outer tildes are trimmed,
                ' any tilde left means two or more lines. For example, "100~50" keeps one tilde
                ' and shows this note, while "100~" trims to "100" and shows nothing.
                msg = "Please Note: The multiplier was applied to every line in the expression box."
                MsgBox(msg)
            End If
        End If
        dialog.Dispose()
    End Sub

    ''' <summary>
    ''' Click is handled rather than CheckedChanged. The warning therefore appears when the user
    ''' clicks this option, even if it is already selected, but not when a binding sets the value.
    ''' </summary>
    Private Sub RadioButtonQualityVeryDamaged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonQualityVeryDamaged.Click
        'the value has changed so we need to check it again
        ShowVeryDamagedInsulationWarning()
    End Sub

End Class
