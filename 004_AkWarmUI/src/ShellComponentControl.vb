Imports System.ComponentModel

Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports DataAttributes
Imports BoilerplateLib
Imports AkWarmUI.Home

''' <summary>
''' A user control that edits one ShellComponent through BindingToShellComponent. Every time the
''' data source changes, the controls are rebound. Each value a control writes back is validated,
''' and errors are shown next to the control they belong to. When the whole control is validated and
''' inputs are invalid, the user must fix them or delete the component.
''' </summary>
Public Class ShellComponentControl

    ''' <summary>
    ''' Holds the text last sent with UpdateStatusText: a control's tooltip while it has focus, and
    ''' an empty string after it loses focus.
    ''' </summary>
    Private mStatusText As String
    Event UpdateStatusText(StatusText As String)
    ''' <summary>
    ''' Raised after the three standard inputs have been rebound for a new data source and before
    ''' the full validation pass.
    ''' </summary>
    Event ShellComponentDataSourceChanged()
    Event ButtonCliked()
    ''' <summary>
    ''' Raised after every write from a bound control into the ShellComponent, including writes the
    ''' validator rejects.
    ''' </summary>
    Event ShellInputsChanged()

    ''' <summary>
    ''' Returns Nothing whenever the binding source holds anything other than a ShellComponent, for
    ''' example before a data source has been assigned.
    ''' </summary>
    Public Property DataSource() As ShellComponent
        Get
            If TypeOf (BindingToShellComponent.DataSource) Is ShellComponent Then
                Return BindingToShellComponent.DataSource
            Else
                Return Nothing
            End If

        End Get
        Set(ByVal value As ShellComponent)
            BindingToShellComponent.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Each non-empty optional argument turns on one feature: the caption adds a tooltip and status
    ''' updates, the member adds a binding, the list source fills a list control, and the keyword
    ''' adds F1 help. Handlers are removed before they are added, so each control keeps a single pair
    ''' of Enter/Leave handlers.
    ''' </summary>
    Public Sub SetControlProperties(ByRef TheControl As Control, Optional ByVal CaptionText As String = "", Optional ByVal DataBindingMember As String = "", Optional ByVal ListSourceType As String = "", Optional ByVal ListSource As String = "", Optional ByVal HelpKeyword As String = "")
        Dim StandardBoundProperty As String
        If HelpKeyword <> "" Then
            ' The help suffix is added before the tooltip is set, so it also appears in the status
            ' text. For example, "Unique name for this shell component." becomes "Unique name for
            ' this shell component. Press F1 for detailed help."
            CaptionText = CaptionText & " Press F1 for detailed help."
        End If
        If CaptionText <> "" Then
            ToolTipShellComponent.SetToolTip(TheControl, CaptionText)
            RemoveHandler TheControl.Enter, AddressOf Me.UpdateStatusOnControlEnter
            RemoveHandler TheControl.Leave, AddressOf Me.UpdateStatusOnControlLeave
            AddHandler TheControl.Enter, AddressOf Me.UpdateStatusOnControlEnter
            AddHandler TheControl.Leave, AddressOf Me.UpdateStatusOnControlLeave
        End If

        If DataBindingMember <> "" Then
            ' The match is on the exact type name, so a subclass with a different name falls to
            ' Case Else, which shows a message and binds Text.
            Select Case TheControl.GetType.Name
                Case "TextBox", "Label", "MaskedTextBox"
                    StandardBoundProperty = "Text"
                Case "RichTextBox"
                    StandardBoundProperty = "Text"
                Case "NumericUpDown", "NumericTextBox"
                    StandardBoundProperty = "Value"
                Case "ComboBox", "ListBox"
                    StandardBoundProperty = "SelectedValue"
                    'if the dropdownstyle is not dropdownlist, set the databinding to the item text, not the value:
                    If TypeOf (TheControl) Is ComboBox Then
                        Dim CB As ComboBox = CType(TheControl, ComboBox)
                        ' An editable combo box binds its typed text. ComboBoxLocation is a
                        ' DropDownList, so it binds SelectedValue.
                        If CB.DropDownStyle <> ComboBoxStyle.DropDownList Then
                            StandardBoundProperty = "Text"
                        End If
                    End If
                Case "CheckBox"
                    StandardBoundProperty = "Checked"
                Case "VScrollBar"
                    StandardBoundProperty = "Value"
                Case "RadioGroupBox"
                    StandardBoundProperty = "Value"
                Case "ImprovementInputsControl" 'composite control that uses a custom ImprovementInputs class
                    StandardBoundProperty = "ImprovementInputs"
                Case "ArithExpressionControl"
                    StandardBoundProperty = "ArithExpression"
                Case Else
                    MsgBox("UnHandled Control Type: " + TheControl.GetType.Name)
                    StandardBoundProperty = "Text"
            End Select
            Try
                ' ClearAllFirst is True, so each rebinding replaces the control's earlier bindings
                ' instead of adding more.
                AddDatabinding(TheControl, StandardBoundProperty, DataBindingMember, True)
            Catch
                MsgBox("Couldn't bind control:" + TheControl.Name)
            End Try
        End If
        If ListSource <> "" Then
            Select Case ListSourceType
                Case "Enum"
                    ' The enum type is looked up by assembly-qualified name. For
                    ' "ShellComponent+IndoorTemp" the name becomes
                    ' "AkWarmCalc.ShellComponent+IndoorTemp, AkWarmCalc", where the plus sign is
                    ' .NET's notation for a nested type.
                    UI_Helpers.ListControl_SetEnumDatasource(TheControl, System.Type.GetType("AkWarmCalc." + ListSource + ", AkWarmCalc"), "", Nothing, True)
                    Try
                        ' Reads the bound value again after the list is filled so the current
                        ' selection shows. Any exception is ignored, for example when the control
                        ' has no binding.
                        TheControl.DataBindings(0).ReadValue()
                    Catch ex As Exception
                    End Try
                Case "Database"
                    UI_Helpers.ListControl_SetLibraryDatasource(TheControl, EnergyUtil.EnergyLibrary(), ListSource, Nothing, "ValueShort", "")
                Case "" 'fine, no setting needed.
                Case Else
                    MsgBox("Unhandled list source type: " + ListSourceType)
            End Select
        End If
        If HelpKeyword <> "" Then
            HelpProviderShellComponent.SetHelpKeyword(TheControl, HelpKeyword)
            ' A keyword containing ".htm" opens that topic page in the help file. Any other
            ' keyword is looked up in its keyword index.
            If HelpKeyword.Contains(".htm") Then 'page in chm file
                HelpProviderShellComponent.SetHelpNavigator(TheControl, HelpNavigator.Topic)
            Else 'glossary
                HelpProviderShellComponent.SetHelpNavigator(TheControl, HelpNavigator.KeywordIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passing True for formatting makes parse and format failures arrive in BindingComplete
    ''' instead of being thrown.
    ''' </summary>
    Protected Sub AddDatabinding(ByRef theControl As Control, ByVal theBoundProperty As String, ByVal theDatabindingMember As String, Optional ByVal ClearAllFirst As Boolean = False)
        If ClearAllFirst Then
            theControl.DataBindings.Clear()
        End If
        Dim theBinding As Binding
        ' Every binding goes through BindingToShellComponent, so changing that source's DataSource
        ' retargets all of them at once.
        theBinding = New Binding(theBoundProperty, BindingTarget(BindingToShellComponent, theDatabindingMember), theDatabindingMember, True)
        AddHandler theBinding.BindingComplete, AddressOf Me.Control_BindingComplete
        AddMonoBindingHandlers(theBinding, Me, AddressOf Me.Control_BindingComplete)
        theControl.DataBindings.Add(theBinding)
    End Sub

    Private Sub UpdateStatusOnControlEnter(sender As Object, e As System.EventArgs)
        ' Uses the tooltip as the status text, so only controls given a caption reach this
        ' handler.
        mStatusText = ToolTipShellComponent.GetToolTip(DirectCast(sender, Control))
        RaiseEvent UpdateStatusText(mStatusText)
    End Sub
    Private Sub UpdateStatusOnControlLeave(sender As Object, e As System.EventArgs)
        mStatusText = ""
        RaiseEvent UpdateStatusText(mStatusText)
    End Sub
    ''' <summary>
    ''' If a transfer fails, the failure text is shown and the handler stops there, even when the
    ''' control already shows an error.
    ''' </summary>
    Private Sub Control_BindingComplete(sender As Object, e As BindingCompleteEventArgs)
        'show errors and trigger validaiton
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            ErrorProviderShellComponent.SetError(e.Binding.Control, e.ErrorText)
            Exit Sub
        End If
        ' DataSourceUpdate means the control has just written its value into the ShellComponent.
        ' Reads from the data source skip validation and ShellInputsChanged.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then
            'show validation errors (required free entry fields, etc)
            'eat big objects (to avoid lots of recursive processing)
            If Not TypeOf (e.Binding.Control) Is ArithExpressionControl Then
                ' Full validation sets errors but never clears them, so the member-level check
                ' below clears this control's error when its own property is valid.
                ValidateShellComponentInputs()
            End If
            Dim vl As New DataAttributes.Validator
            Try
                ' Validates only the property this binding writes. If the validator throws, the
                ' control's error is left as it was.
                Dim theList = vl.Validate(BindingToShellComponent.DataSource, e.Binding.BindingMemberInfo.BindingMember.ToString)
                If theList.Count = 0 Then ErrorProviderShellComponent.SetError(e.Binding.Control, "")
            Catch ex As Exception

            End Try
            RaiseEvent ShellInputsChanged()
        End If
    End Sub

    Private Sub BindingToShellComponent_DataSourceChanged(sender As Object, e As EventArgs) Handles BindingToShellComponent.DataSourceChanged
        ' Current is late-bound here, and the header shows the description of its CompTypeID enum
        ' value.
        LabelComponentType.Text = UI_Helpers.GetEnumDescription(BindingToShellComponent.Current.CompTypeID)
        Me.SetControlProperties(TextBoxName, "Unique name for this shell component.", "IDname", , , "html\id_name_6.htm")
        Me.SetControlProperties(ComboBoxLocation, "Location of the shell component.", "Temp", "Enum", "ShellComponent+IndoorTemp", "html\id_name_6.htm")
        Me.SetControlProperties(ArithExpressionControlSize, "Size of the shell component. Expressions like 24 * 40 are valid.", "Size", , , "html\gross_area_calculations.htm")
        RaiseEvent ShellComponentDataSourceChanged()
        ' Lets pending window messages run before the full validation marks errors on the new
        ' bindings.
        Application.DoEvents()
        ValidateShellComponentInputs()
    End Sub

    ''' <summary>
    ''' Defaults to True. Setting True shows the button and relabels it. Setting False changes only
    ''' the flag, so the click handler skips the calculator but still raises ButtonCliked.
    ''' </summary>
    Private _AreaCalculatorDialogEnabled As Boolean = True
    Property AreaCalculatorDialogEnabled() As Boolean
        Get
            Return _AreaCalculatorDialogEnabled
        End Get
        Set(ByVal value As Boolean)
            _AreaCalculatorDialogEnabled = value
            If _AreaCalculatorDialogEnabled Then
                ArithExpressionControlSize.ShowButton = True
                ArithExpressionControlSize.ButtonText = "Area Calculator..."
            End If
        End Set
    End Property
    Private _AreaCalcualtorDialogAllowInternalSegments As Boolean = False
    Property AreaCalcualtorDialogAllowInternalSegments() As Boolean
        Get
            Return _AreaCalcualtorDialogAllowInternalSegments
        End Get
        Set(ByVal value As Boolean)
            _AreaCalcualtorDialogAllowInternalSegments = value
        End Set
    End Property
    Private _AreaCalculatorDialogDisplayOnlyTotalArea As Boolean = True
    Property AreaCalculatorDialogDisplayOnlyTotalArea() As Boolean
        Get
            Return _AreaCalculatorDialogDisplayOnlyTotalArea
        End Get
        Set(ByVal value As Boolean)
            _AreaCalculatorDialogDisplayOnlyTotalArea = value
        End Set
    End Property
    ''' <summary>
    ''' Chooses which of the calculator's areas (full, center or perimeter) is appended to the
    ''' expression.
    ''' </summary>
    Private _AreaCalculatorDialogAreaType As AreaCalculator2.AreaType = AreaCalculator2.AreaType.Total
    Property AreaCalculatorDialogAreaType() As AreaCalculator2.AreaType
        Get
            Return _AreaCalculatorDialogAreaType
        End Get
        Set(ByVal value As AreaCalculator2.AreaType)
            _AreaCalculatorDialogAreaType = value
        End Set
    End Property

    ''' <summary>
    ''' The calculator dialog belongs to the Home form and is shared. A clone of this component's
    ''' shape is loaded into it only when the shape has more than one entry; otherwise the dialog
    ''' keeps whatever shape it last held.
    ''' </summary>
    Private Sub ArithExpressionControlSize_ButtonClicked() Handles ArithExpressionControlSize.ButtonClicked
        If AreaCalculatorDialogEnabled Then
            If TypeOf (Me.ParentForm) Is AkWarmUI.Home Then
                Dim Calculator As AreaCalculator2 = DirectCast(ParentForm, Home).AreaCalculatorDialog
                Calculator.AllowInternalSegments = Me.AreaCalcualtorDialogAllowInternalSegments
                Calculator.DisplayOnlyTotalArea = Me.AreaCalculatorDialogDisplayOnlyTotalArea
                If DataSource.Shape IsNot Nothing AndAlso DataSource.Shape.Count > 1 Then
                    Calculator.CurrentShape = DataSource.Shape.Clone
                End If
                If Calculator.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Arith As AkWarmCalc.ArithExpression = ArithExpressionControlSize.ArithExpression
                    ' For example, if the expression "24 * 40" exists and the user answers No, the
                    ' result is added on a new line after it. Answering Yes discards the old text.
                    ' An empty expression gets only the result line.
                    If Trim(Arith.Expression) <> "" Then
                        If MsgBox("Do you want to replace the existing area values? If you click 'No' the new value will be added to the existing value.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            'clear text:
                            Arith.Expression = ""
                        Else
                            Arith.Expression = Arith.Expression & vbLf
                        End If
                    End If
                    Select Case AreaCalculatorDialogAreaType
                        Case AreaCalculator2.AreaType.Total
                            Arith.Expression = Arith.Expression & "Area Calculator Result: " & Calculator.CurrentShape.FullArea
                        Case AreaCalculator2.AreaType.Center
                            Arith.Expression = Arith.Expression & "Calculated Center Area: " & Calculator.CurrentShape.CenterArea
                        Case AreaCalculator2.AreaType.Perimeter
                            Arith.Expression = Arith.Expression & "Calculated Perimeter Area: " & Calculator.CurrentShape.PerimeterArea
                    End Select
                    'sets w/ update:
                    ArithExpressionControlSize.ArithExpression = Arith
                    'sets w/o update:
                    ArithExpressionControlSize.Validate()
                    ' Stores a clone of the dialog's shape on the component, not the shared
                    ' dialog's own instance.
                    BindingToShellComponent.Current.Shape = Calculator.CurrentShape.Clone
                End If
                Calculator = Nothing
            Else
                MsgBox("The area calculator is not available")
            End If
        End If
        ' Raised on every click, whether or not the calculator ran or was accepted.
        RaiseEvent ButtonCliked()
    End Sub

    ''' <summary>
    ''' Returns True only when the validator reports no messages, or when the user chooses to delete
    ''' the component and the delete succeeds. Messages whose property has no bound control still
    ''' appear in the dialog text.
    ''' </summary>
    Function ValidateShellComponentInputs(Optional ByVal ShowMessageListDialog As Boolean = False) As Boolean
        Dim TheVlb As New Validator
        Dim messages As String = ""
        Dim BoundControl As Control
        Dim mlist As MessageList = TheVlb.Validate(DataSource, CType(Nothing, MessageList))
        For Each msg In mlist
            BoundControl = FindControlByBoundProperty(msg.PropertyName)
            If BoundControl IsNot Nothing Then ErrorProviderShellComponent.SetError(BoundControl, msg.Message)
            messages = messages + "- " + msg.Message + vbCrLf
        Next
        ' The dialog is only shown when asked for, which happens when the control itself is being
        ' validated. For each property change, errors are marked silently.
        If ShowMessageListDialog And mlist.Count > 0 Then
            Dim theControl As Control = FindControlByBoundProperty(mlist(0).PropertyName)
            If theControl IsNot Nothing Then ActiveControl = theControl
            messages = "Before leaving this shell component you must fix the following error(s) or delete the component." + vbCrLf + vbCrLf + messages
            Dim mldialog As New DialogMessageList
            With mldialog
                .Text = "Invalid Shell Component"
                .RichTextBoxMessages.Text = messages
                .OK_Button.Text = "Resume Editing"
                .Cancel_Button.Text = "Delete Component"
                ' Cancel is relabelled as delete. The message list is cleared only if the parent
                ' Home form reports a successful delete, so the method returns True and the user
                ' may leave the component.
                If .ShowDialog = DialogResult.Cancel AndAlso DirectCast(ParentForm, Home).DeleteShellComponent(DirectCast(Me.BindingToShellComponent.Current, ShellComponent).ID) Then
                    mlist.Clear()
                End If
            End With
        End If
        Return If(mlist.Count > 0, False, True)
    End Function
    ''' <summary>
    ''' Returns the component of the first binding whose member matches exactly, or Nothing. For a
    ''' dotted name the binding manager for the parent path is searched; for example, "A.B.C" uses
    ''' the manager for "A.B".
    ''' </summary>
    Private Function FindControlByBoundProperty(theBoundProperty As String) As Control
        Dim theBindings As BindingsCollection
        Dim theComponent As Control
        If InStr(theBoundProperty, ".") = 0 Then
            theBindings = Me.BindingContext(BindingToShellComponent).Bindings
        Else
            theBindings = Me.BindingContext(BindingToShellComponent, Mid(theBoundProperty, 1, InStrRev(theBoundProperty, ".") - 1)).Bindings
        End If
        For Each B As Binding In theBindings
            If B.BindingMemberInfo.BindingMember = theBoundProperty Then
                theComponent = B.BindableComponent
                GoTo FoundBinding
            End If
        Next
        Return Nothing
FoundBinding:
        Return theComponent
    End Function

    ''' <summary>
    ''' Runs whenever the control as a whole is validated. When inputs are invalid and not deleted,
    ''' it cancels and refocuses the control so the user stays on the component.
    ''' </summary>
    Private Sub ShellComponentControl_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        ' Mono validates the focused editor again when the main window is activated after the
        ' message closes (.NET does not), which showed the message again at once: that validation
        ' only keeps the focus where the message left it.
        If mResumeControl IsNot Nothing Then
            e.Cancel = True
            If mResumeControl IsNot Me Then ActiveControl = mResumeControl
            mResumeControl = Nothing
        ' Mono also validates a focused editor that the Home form has just removed from its panel.
        ElseIf Parent IsNot Nothing AndAlso Not ValidateShellComponentInputs(True) Then
            e.Cancel = True
            Me.Focus()
            If Type.GetType("Mono.Runtime") IsNot Nothing Then mResumeControl = If(ActiveControl, Me)
        End If
    End Sub
    ''' <summary>
    ''' Under Mono, the control that the invalid-component message left the focus on, kept for the
    ''' validation that follows the message.
    ''' </summary>
    Private mResumeControl As Control
    ''' <summary>
    ''' Shows a message and nothing else; nothing here checks the damage level, so the caller
    ''' decides when to call it.
    ''' </summary>
    Protected Sub ShowVeryDamagedInsulationWarning()
        'Damage Level	Ceiling	Attic	Windows	Walls	Floors	Doors	Skylights	HC Foundation
        'Prompt comment if damage level = 3

        MsgBox("Selecting 'Very Damaged' insulation quality requires that you add a note to SOLNORIA that explains the condition of the insulation. Please add the note in 'Notes to SOLNORIA' on the 'General' tab.")
    End Sub

    Private Sub TextBoxName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBoxName.Validating
        Dim mySC As ShellComponent
        mySC = BindingToShellComponent.DataSource
        ' Warns only when the typed name differs from the stored IDname and the improvement has a
        ' non-empty Location. It never cancels, so the new name is still accepted.
        If Not mySC.IDname = TextBoxName.Text And Not mySC.ShellImprovement.Location.Length = 0 Then
            MsgBox("Note:  You have changed the Name of this Shell Component, " + vbCrLf + _
                "but this will *not* change the text printed in the Improvements report. " + vbCrLf + _
                "To change the text in the Improvements report, you need to change the" + vbCrLf + _
                "Location entry on the Notes tab in the lower-left part of this screen, or" + vbCrLf + _
                "you need to change the Location entry on the Improvement Results screen.", _
                MsgBoxStyle.Exclamation, "Improvement Report Warning")
        End If
    End Sub

End Class
