Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class Home
    Inherits System.Windows.Forms.Form

#Region " Useful helper functions for this and other forms "
  ''' <summary>
  ''' Used to consistently set up control properties.
  ''' </summary>
  ''' <param name="TheControl"></param>
  ''' <param name="CaptionText"></param>
  ''' <param name="DataBindingObject">Specify Home, Heater, ShellComponent or Enum here</param>
  ''' <param name="DataBindingMember"></param>
  ''' <param name="ListSourceType">Currently 'Enum' or 'Database'</param>
  ''' <param name="ListSource">Enum Type to be bound to or 'Database' table</param>
  ''' <param name="HelpKeyword"></param>
  ''' <remarks></remarks>
  Private Sub SetControlProperties(ByRef TheControl As Control, _
                                   Optional ByVal CaptionText As String = "", _
                                   Optional ByVal DataBindingObject As String = "", _
                                   Optional ByVal DataBindingMember As String = "", _
                                   Optional ByVal ListSourceType As String = "", _
                                   Optional ByVal ListSource As String = "", _
                                   Optional ByVal HelpKeyword As String = "", _
                                   Optional ByVal InitialValue As Object = Nothing)

    With TheControl
      ' The F1 suffix is appended before the tooltip is set, so the hint and the status text both
      ' mention help. A control given only a HelpKeyword still ends up with a non-empty caption,
      ' and therefore with a tooltip and the Enter/Leave handlers.
      If HelpKeyword <> "" Then CaptionText += " Press F1 for detailed help."
      If CaptionText <> "" Then
        Me.ToolTipHints.SetToolTip(TheControl, CaptionText)
        ' While the control has focus these handlers put its tooltip in the status text, and they
        ' clear it when focus leaves. AddHandler does not check for duplicates, so calling this
        ' routine twice on one control attaches each handler twice.
        AddHandler TheControl.Enter, AddressOf UpdateStatusOnControlEnter
        AddHandler TheControl.Leave, AddressOf UpdateStatusOnControlLeave
      End If

      ' A binding is made only when both the object name and the member are given. A list source
      ' below can still be loaded for an unbound control.
      If DataBindingObject <> "" And DataBindingMember <> "" Then
        Dim BindingToObject As Object
        ' The string picks one of the form's binding sources. An unrecognised name shows a message
        ' and leaves BindingToObject as Nothing.
        Select Case DataBindingObject
          Case "DHWheater"
            BindingToObject = BindingToDHWHeaters
          Case "Home"
            BindingToObject = BindingToHome
          Case "Heater"
            BindingToObject = BindingToHeaters
          Case "ShellComponent"
            BindingToObject = BindingToShellComponents

          Case Else
            MsgBox("Unhandled data binding object: " & DataBindingObject)
            BindingToObject = Nothing
            Stop
        End Select
        BindingToObject = BindingTarget(BindingToObject, DataBindingMember)

        'Set the PropertyToBind - default is to bind to the Text property
        Dim PropertyToBind As String
        ' Matching uses the runtime type's simple name, not inheritance. A control class with any
        ' other name falls to Case Else, shows a message and is bound to Text.
        Select Case TheControl.GetType.Name
          Case "TextBox", "Label", "MaskedTextBox"
            PropertyToBind = "Text"
          Case "RichTextBox"
            PropertyToBind = "Text"
          Case "ComboBox", "ListBox"
            PropertyToBind = "SelectedValue"
            'If this is a DropDown combo, then its Value will be in the Text field, not its Selected Value
            If TypeOf TheControl Is ComboBox Then
              Dim cboControl As ComboBox = CType(TheControl, ComboBox)
              ' The DropDown and Simple styles let the user type a value that is not in the list,
              ' and only the Text property holds it. So only DropDownList combos bind
              ' SelectedValue.
              If cboControl.DropDownStyle <> ComboBoxStyle.DropDownList Then
                PropertyToBind = "Text"
              End If
            End If
          Case "CheckBox"
            PropertyToBind = "Checked"
          Case "NumericUpDown"
            PropertyToBind = "Value"
          Case "NumericTextBox"
            PropertyToBind = "Value"
          Case "DateTimePicker"
            PropertyToBind = "Value"
          Case "RadioGroupBox"
            PropertyToBind = "Value"
          Case "ImprovementInputsControl"
            PropertyToBind = "ImprovementInputs"
          Case "ArithExpressionControl"
            PropertyToBind = "ArithExpression"
          Case "HeaterSelectionControl"
            PropertyToBind = "Value"
          Case "BoilerplateSelectionControl"
            PropertyToBind = "SelectedBoilerplate"
          Case Else
            MsgBox("UnHandled Control Type: " & TheControl.GetType.Name)
            PropertyToBind = "Text"
        End Select


        Try
          ' The final True turns on formatting for the binding. Parse and format results then come
          ' back through BindingComplete, which Control_BindingComplete turns into ErrorProvider
          ' marks and revalidation.
          Dim myBinding As New System.Windows.Forms.Binding(PropertyToBind, BindingToObject, DataBindingMember, True)
          AddHandler myBinding.BindingComplete, AddressOf Control_BindingComplete
          AddMonoBindingHandlers(myBinding, Me, AddressOf Control_BindingComplete)

          ' Adding the binding is where a missing source member or a missing control property
          ' shows up. The failure is reported only by the control's name, and the control is left
          ' unbound.
          TheControl.DataBindings.Add(myBinding)
        Catch ex As Exception
          MsgBox("Couldn't bind control:" & TheControl.Name)
        End Try
      End If

      ' Only a non-empty ListSource loads a list. An empty ListSourceType with a non-empty
      ' ListSource loads nothing.
      If ListSource <> "" Then
        Select Case ListSourceType
          ' The enum type is found by its assembly-qualified name, so ListSource "X" resolves
          ' "AkWarmCalc.X, AkWarmCalc". Type.GetType returns Nothing when no such type exists.
          ' InitialValue is passed only on this path.
          Case "Enum"
            'Use the fancy Resource Manager lookup Utility
            UI_Helpers.ListControl_SetEnumDatasource(TheControl, System.Type.GetType("AkWarmCalc." & ListSource & ", AkWarmCalc"), "", InitialValue, False)
          ' The named table comes from the library currently set in AkWarmCalc.EnergyUtil, which
          ' SetActiveEnergyLibrary replaces when the window is activated.
          Case "Database"
            'Load the list control with the lookup table values from the Database
            UI_Helpers.ListControl_SetLibraryDatasource(TheControl, AkWarmCalc.EnergyUtil.EnergyLibrary, ListSource, Nothing, "ValueShort", "")
          Case ""
          Case Else
            MsgBox("Unhandled list source type: " & ListSourceType)
        End Select
      End If

      'Set the HelpProvider keyword up so F1 will call up our help files
      If HelpKeyword <> "" Then
        Me.HelpProvider1.SetHelpKeyword(TheControl, HelpKeyword)
        ' A keyword naming an .htm page opens that topic directly. For example, "walls.htm" goes
        ' to that page, while a plain word such as "walls" is looked up in the help index.
        If HelpKeyword.Contains(".htm") Then
          'Set the Navigator so help will come up on the appropriate page
          Me.HelpProvider1.SetHelpNavigator(TheControl, HelpNavigator.Topic)
        Else
          Me.HelpProvider1.SetHelpNavigator(TheControl, HelpNavigator.KeywordIndex)
        End If
      End If

    End With

  End Sub

  Private Sub UpdateStatusOnControlEnter(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The status text is the control's tooltip, including any F1 suffix added in
    ' SetControlProperties. The event hands it to whoever displays status.
    Me.StatusText = ToolTipHints.GetToolTip(CType(sender, Control))
    RaiseEvent UpdateStatusText(StatusText)
  End Sub

  Private Sub UpdateStatusOnControlLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.StatusText = ""
    RaiseEvent UpdateStatusText(StatusText)
  End Sub

#End Region

#Region " Functions/Subs used in project save and backup processing "


  Private Sub Home_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' The energy library is held application-wide in AkWarmCalc.EnergyUtil, so each activation
    ' re-points it at this project's library version. Switching between windows whose projects use
    ' different versions reloads the library each time.
    SetActiveEnergyLibrary()
  End Sub

  Private Sub Home_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.Control And e.KeyCode = Keys.D Then
      'Allow debugging info to be displayed by hitting Ctrl-D on the window
      With ThisAkWarmProject
        ' The message lists the application and library versions recorded as modified, original
        ' and calculated, followed by the project's own debug text.
        Dim TheDebugInfo As String = "Modified: " & .ModifiedVersionInfo.AppVersion & ", " & .ModifiedVersionInfo.LibraryVersion _
        & vbCrLf & "Original: " & .OriginalVersionInfo.AppVersion & ", " & .OriginalVersionInfo.LibraryVersion _
        & vbCrLf & "Calculated: " & .Hm.EnrgResults.CalcVersionInfo.AppVersion & ", " & .Hm.EnrgResults.CalcVersionInfo.LibraryVersion _
        & vbCrLf & vbCrLf & .Debug
        MsgBox(TheDebugInfo, MsgBoxStyle.Information, "Debug Info")
      End With
    End If
    If e.Control And e.KeyCode = Keys.T Then
      ' Ctrl+T runs the IECC rating over the current inputs; nothing from the rating is displayed
      ' here.
      Dim FixTest As New AkWarmCalc.IECCrating
      FixTest.Rate(ThisAkWarmProject.Hm.HmInputs)
    End If
  End Sub

  Private Sub SetActiveEnergyLibrary()
    'We assume the application is always running against one energy library version.
    If AkWarmCalc.EnergyUtil.EnergyLibraryVersion() = _ActiveEnergyLibraryVersion Then
      'The active LibraryVersion for this project and the applicaiton are the same so we're done.
      Exit Sub
    End If

    ' The version is a date, printed with ToShortDateString. When it differs from the loaded
    ' library's version, the file for this version is looked up and loaded.
    RaiseEvent UpdateStatusText("Loading Energy Library...")
    Try
      Dim TheEnergyLibraryInfo As AkWarmCalc.LibraryUtil.EnergyLibraryInfo
      TheEnergyLibraryInfo = CType(AkWarmCalc.LibraryUtil.GetEnergyLibraryInfo(_ActiveEnergyLibraryVersion), AkWarmCalc.LibraryUtil.EnergyLibraryInfo)
      ' When no library file matches the version, the current library stays loaded and a message
      ' is shown. Because the versions still differ, the next activation tries again.
      If Not TheEnergyLibraryInfo Is Nothing Then
        AkWarmCalc.EnergyUtil.SetEnergyLibrary(New AkWarmEnergyLibrary.EnergyLibrary(TheEnergyLibraryInfo.FileName))
      Else
        MsgBox("Couldn't find the energy library file: " & _ActiveEnergyLibraryVersion.ToShortDateString, MsgBoxStyle.Critical)
      End If
    Catch Ex As Exception
      MsgBox("Couldn't load the AkWarm energy library." & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
    End Try
    ' "Ready" is reported whether the load succeeded or not.
    RaiseEvent UpdateStatusText("Ready")
  End Sub

  ''' <summary>
  ''' Validating on load, without the dialog, puts ErrorProvider marks on invalid inputs of an
  ''' opened project before anything is edited. The result is ignored.
  ''' </summary>
  Private Sub Home_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Let's do this validation when things are loading.  Maybe we can tidy up some things
    ValidateAllHomeInputs()
    ZipLookedUp = ThisAkWarmProject.Hm.HmInputs.HomeZip
  End Sub

  ''' <summary>
  ''' Mono's close validates every control and is cancelled by any untouched one that fails (an
  ''' empty utility list); .NET validates only the active control, as this does.
  ''' </summary>
  Public Overrides Function ValidateChildren() As Boolean
    Return Validate(True)
  End Function

  Private Sub Home_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' The prompt appears only for unsaved changes, and only if nothing has already cancelled the
    ' close. Yes closes only when the save succeeds, and a cancelled Save As dialog counts as
    ' failure. Cancel keeps the window open, and No closes without saving.
    ' The edit still in the focused control is committed first: Mono's close doesn't validate it.
    ValidateFocusedControl()
    If ThisAkWarmProject.IsDirty And Not e.Cancel Then
      Select Case MsgBox("Do you want to save changes to " & Me.Text, MsgBoxStyle.YesNoCancel)
        Case MsgBoxResult.Yes
          e.Cancel = Not SaveProject()
        Case MsgBoxResult.Cancel
          e.Cancel = True
      End Select
    End If
  End Sub

  ''' <summary>
  ''' SaveProject and SaveProjectAs call each other. With no file name, SaveProjectAs asks for one,
  ''' stores it and calls back here, where the name is now set and the file is written. The result
  ''' is True only when SaveToFile returned without throwing.
  ''' </summary>
  Private Function SaveProject() As Boolean

    'Save the Project file
    If ThisAkWarmProject.FileName = "" Then
      'we don't have a file name yet
      Return SaveProjectAs()
    End If

    'For now, project started here will be saved as a hm2.  All other will be saved as a (corrected) hm1 until we switch over.
    Try
      ' The wait cursor is cleared in Finally, so it is reset after both success and failure.
      Application.UseWaitCursor = True
      ThisAkWarmProject.SaveToFile()
    Catch Ex As Exception
      MsgBox("Save Failed: " & Ex.Message, MsgBoxStyle.Exclamation)
      Return False
    Finally
      Application.UseWaitCursor = False
    End Try

    'We should alert people if they have modified their project to be invalid...
    If ThisAkWarmProject.ChangedToUnofficial Then
      MsgBox("This file is no longer an Official Rating.  Use the 'Save Official Rating' button to make this rating Official", MsgBoxStyle.Information, "Not Official")
    End If

    Return True
  End Function

  Private Function SaveProjectAs() As Boolean
    'Save the Project file using the Save As dialog
    Dim sfd As New SaveFileDialog

    With sfd
      .Title = "Save current project (" & Me.Text & ") as:"
      ' The dialog opens in the last folder used, and that folder is updated after each accepted
      ' choice.
      .InitialDirectory = My.Settings.AkWarmHomeFileDirectory
      .DefaultExt = ".hm2"
      .Filter = "AkWarm Files (*.hm2)|*.hm2"
    End With

    If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' The file name, window title, folder setting and recent-files list are all updated before
      ' the file is written. They keep the new name even if the save then fails.
      Me.ThisAkWarmProject.FileName = sfd.FileName
      Me.Text = ThisAkWarmProject.FileName
      My.Settings.AkWarmHomeFileDirectory = System.IO.Path.GetDirectoryName(ThisAkWarmProject.FileName)
      My.Forms.MDImain.AddItemToRecentFilesList(ThisAkWarmProject.FileName)
    Else
      sfd.Dispose()
      Return False
    End If
    ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
    sfd.Dispose()

    Return SaveProject()
  End Function

  Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
    ' Validate makes the focused control push its pending edit into the bound data, because
    ' bindings update their source on validation by default. A value still being typed is
    ' therefore included in the file.
    ' Mono runs the Ctrl+S of the first-opened Home whichever Home is active, so the active one
    ' saves (on .NET the shortcut reaches only the active Home's item, this one).
    Dim ActiveHome As Home = If(TryCast(MdiParent?.ActiveMdiChild, Home), Me)
    ActiveHome.ValidateFocusedControl()
    ActiveHome.SaveProject()
  End Sub

  Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
    ' As with Save, the pending edit is committed before the dialog opens.
    ValidateFocusedControl()
    SaveProjectAs()
  End Sub

  ''' <summary>
  ''' Validate commits the focused control's edit under .NET; under Mono it does nothing, so the
  ''' focused control's bindings are also written here.
  ''' </summary>
  Private Sub ValidateFocusedControl()
    Me.Validate()
    Dim c As Control = Me.ActiveControl
    While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
      c = CType(c, ContainerControl).ActiveControl
    End While
    If c IsNot Nothing Then c.DataBindings.Cast(Of Binding).ToList.ForEach(Sub(b) b.WriteValue())
  End Sub

  Private Sub ShowFormSizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowFormSizeToolStripMenuItem.Click
    MsgBox("Parent Form size: " & ParentForm.Size.ToString & vbCrLf & "Home From Size: " & Me.Size.ToString)
  End Sub

  Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    If My.Forms.MDImain.PrintDialogMain.ShowDialog() = Windows.Forms.DialogResult.OK Then
      MsgBox("Print the document")
    End If
  End Sub


  Private Sub RaiseAnErrorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaiseAnErrorToolStripMenuItem.Click
    Throw New ApplicationException("Test Exception")
  End Sub

  Private Sub ShowFileDebugInfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowFileDebugInfoToolStripMenuItem.Click
    ' This is the same project debug text that Ctrl+D appends to its version summary.
    MsgBox(ThisAkWarmProject.Debug, MsgBoxStyle.Information, "Debug Information")
  End Sub

#End Region

#Region " Validation support "
  ''' <summary>
  ''' A failed binding marks its control with the binding's error text, replacing any earlier mark.
  ''' Every other completed source update goes to the validation steps below. Those steps re-run
  ''' whole-home validation and then check just the bound property. An empty result clears the
  ''' mark, and this is the only place marks are cleared.
  ''' </summary>
  Private Sub Control_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
    'This event is fired each time a Binding completes.  E has details if it failed or succeeded
    'If the action was not successful, then we have an error message here
    'Tie the error message back to the control with the ErrorProvider
    'disallow multiple messages for the same control...
    If e.BindingCompleteState <> BindingCompleteState.Success Then
      ErrorProvider1.SetError(e.Binding.Control, e.ErrorText)
    ElseIf e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then

      ' Updates from an ArithExpressionControl skip the whole-home pass, but their own property is
      ' still checked below.
      If Not TypeOf (e.Binding.Control) Is AkWarmUI.ArithExpressionControl Then
        'Validate the form when a Data Source Update happens (normally when the control loses focus)
        ValidateAllHomeInputs()
      End If

      Dim myValidator As New DataAttributes.Validator
      Dim theMessage As DataAttributes.MessageList

      Try
        ' Current and the member path are read late-bound from the binding's data source. If the
        ' source has no Current item or the validator cannot resolve the member, the exception is
        ' swallowed and any existing mark stays.
        theMessage = myValidator.Validate(e.Binding.DataSource.Current, e.Binding.BindingMemberInfo.BindingMember.ToString)
        ' A non-empty result leaves the existing mark unchanged rather than showing the new
        ' messages.
        If theMessage.Count = 0 Then ErrorProvider1.SetError(e.Binding.Control, "")
      Catch ex As Exception
        'Some trouble finding the appropriate variables to validate against
      End Try

    End If
  End Sub

  ''' <summary>
  ''' The button switches between two modes, chosen by whether the input tabs are visible. From
  ''' inputs it runs, in order: full validation with a dialog, the warning list, the fuel price
  ''' prompt and then the calculation. Stopping at any step leaves the inputs shown. From results it
  ''' restores the inputs.
  ''' </summary>
  Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click

    Dim TheWarnings As List(Of String)

    If Me.TabControlHomeInputs.Visible Then

      'Okay, now let's see if we can calculate...
      'This tests the bound variables in the Home object
      If Not ValidateAllHomeInputs(True) Then Exit Sub

      'Now warning checks
      TheWarnings = ThisAkWarmProject.Hm.HmInputs.WarningCheckHome

      ' Warnings do not block calculation. The Ignore button, which is the dialog's OK, continues,
      ' and any other way of closing cancels.
      If TheWarnings.Count > 0 Then
        Dim TheMessageListDialog As New DialogMessageList

        With TheMessageListDialog
          .Text = "AkWarm Warnings"
          .OK_Button.Text = "Ignore"
          For Each TheMessage As String In TheWarnings
            ' Each warning becomes a "- " bullet followed by a blank line.
            .RichTextBoxMessages.Text += "- " & TheMessage & vbLf + vbLf
          Next
          ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
          If .ShowDialog <> Windows.Forms.DialogResult.OK Then
            .Dispose()
            Exit Sub
          End If
          .Dispose()

        End With
      End If

      'Now, we need the Fuel prices, if any are missing, we should display the Fuel Prices dialog
      If ThisAkWarmProject.Hm.HmInputs.MissingFuelPrices.Count > 0 Then
        ' The dialog is given the project's own HmInputs object. Only an OK result lets the
        ' calculation go ahead, and the missing-price check is not repeated afterwards.
        Dim FuelPricesDialog As New FuelPrices
        FuelPricesDialog.HmInputs = ThisAkWarmProject.Hm.HmInputs
        If FuelPricesDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
          'We can't calculate yet
          FuelPricesDialog.Dispose()
          Exit Sub
        End If
        FuelPricesDialog.Dispose()
      End If

      'Okay, we can calculate now.  Let's make the Calculation Results dialog handle this

      Try
        'Reset the improvement inputs controls to remove the bindings (not strictly needed for the program or smart for
        '  the user but otherwise the validation doesn't work)
        ImprovementInputsControlShellComponent.Visible = False
        ImprovementInputsControlAirLeakage.Visible = False
        ImprovementInputsControlVentilationImprovements.Visible = False
        ImprovementInputsControlDHW.Visible = False
        ImprovementInputsControlHeaterSetback.Visible = False
        ImprovementInputsControlNewHeater.Visible = False
        ImprovementInputsControlShellComponent.Visible = False
        BoilerplateSelectionControlGeneral.Visible = False

        ' The controller works on the whole project. If Calculate throws, the views are not
        ' switched and the error is logged and reported below.
        Dim ACC As New AkWarmCalc.CalcController(Me.ThisAkWarmProject)
        ACC.Calculate()

        Me.TabControlHomeInputs.Visible = False
        Me.btnCalculate.Text = "Return to Inputs"

        ' The results control receives the controller itself and is shown in place of the input
        ' tabs.
        Me.CalculationResultsControlHome.CalcResults = ACC
        CalculationResultsControlHome.Visible = True


      Catch ex As Exception
        ' The stack trace goes to the application log. The error form gets the full exception text
        ' and the project.
        My.Application.Log.WriteException(ex, TraceEventType.Critical, "; Calculation Error;  Exception: " + ex.StackTrace)
        Dim TheErrorForm As New ErrorReportingForm(ex.ToString, "Error when 'Calculate' button is pressed.")
        TheErrorForm.AkWarmProject = Me.ThisAkWarmProject
        TheErrorForm.ShowDialog()
        TheErrorForm.Dispose()
      End Try

    Else
      'We have the calculations showing so we can show the inputs now
      Me.ImprovementInputsControlShellComponent.Visible = True
      Me.ImprovementInputsControlAirLeakage.Visible = True
      Me.ImprovementInputsControlVentilationImprovements.Visible = True
      Me.ImprovementInputsControlDHW.Visible = True
      Me.ImprovementInputsControlHeaterSetback.Visible = True
      Me.ImprovementInputsControlNewHeater.Visible = True
      Me.ImprovementInputsControlShellComponent.Visible = True
      Me.BoilerplateSelectionControlGeneral.Visible = True

      'Rebind the Improvement inputs controls
      Try
        ' ReadValue loads each control again from its bound data after it was hidden. All reads
        ' share one Try, so the first control with no binding makes DataBindings(0) throw, and the
        ' remaining controls are skipped.
        Me.ImprovementInputsControlAirLeakage.DataBindings(0).ReadValue()
        Me.ImprovementInputsControlVentilationImprovements.DataBindings(0).ReadValue()
        Me.ImprovementInputsControlDHW.DataBindings(0).ReadValue()
        Me.ImprovementInputsControlHeaterSetback.DataBindings(0).ReadValue()
        Me.ImprovementInputsControlNewHeater.DataBindings(0).ReadValue()
        Me.ImprovementInputsControlShellComponent.DataBindings(0).ReadValue()
        Me.BoilerplateSelectionControlGeneral.DataBindings(0).ReadValue()
      Catch ex As Exception
        'Do nothing.  The first time almost for sure, nothing will be bound to the improvement input controls
      End Try

      Me.TabControlHomeInputs.Visible = True
      Me.CalculationResultsControlHome.Visible = False

      Me.btnCalculate.Text = "Calculate"

    End If
  End Sub


  Private Sub CalculationResultsControlHome_CalculationError(ByVal message As String) Handles CalculationResultsControlHome.CalculationError
    ' The message comes from the results control. A new, empty ApplicationException goes with it
    ' into the log.
    My.Application.Log.WriteException(New System.ApplicationException, TraceEventType.Critical, "; " + message)
    Dim ErrorReportingForm As New ErrorReportingForm(message, "Error calculating improvements.")
    ErrorReportingForm.AkWarmProject = Me.ThisAkWarmProject
    ErrorReportingForm.ShowDialog()
    ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
    ErrorReportingForm.Dispose()
  End Sub

  ''' <summary>
  ''' The whole HmInputs object is checked at once. Each message marks its control when one is found
  ''' and is added to a bulleted summary; marks are added here but never cleared. With
  ''' ShowMessageListDialog, the first message's control is brought into view and focused, then the
  ''' messages are shown. The function returns True only when there are no messages.
  ''' </summary>
  Private Function ValidateAllHomeInputs(Optional ByVal ShowMessageListDialog As Boolean = False) As Boolean
    Dim TheMessage As DataAttributes.ValidationMessage
    Dim TheControl As Control
    Dim TheMessageList As DataAttributes.MessageList

    Dim TheValidator As New DataAttributes.Validator
    Dim MessageString As String = ""

    'Now let's test the Home Object for whole house validation
    TheMessageList = TheValidator.Validate(ThisAkWarmProject.Hm.HmInputs)

    'if we have some messages lets display them in the ErrorProvider (small yellow triangle on form)
    '  Also build a message string that we can show to the user all the validation errors at once
    For Each TheMessage In TheMessageList
      ' This call has no MakeActive, so tabs never switch here. A message about a heater other
      ' than the current one finds no control and appears only in the summary.
      TheControl = FindControlByBoundProperty(TheMessage.PropertyName)
      If Not TheControl Is Nothing Then
        Me.ErrorProvider1.SetError(TheControl, TheMessage.Message)
      End If
      MessageString += "- " & TheMessage.Message & ControlChars.NewLine
    Next

    If ShowMessageListDialog And TheMessageList.Count > 0 Then
      'Get the first control with an error to make it the activeControl
      TheControl = FindControlByBoundProperty(TheMessageList.Item(0).PropertyName, True)

      ' One message is shown as plain text. Three, for example, are shown as the "- " list under
      ' the title.
      If TheMessageList.Count = 1 Then MsgBox(TheMessageList.Item(0).Message, MsgBoxStyle.Exclamation)

      '  Otherwise, let's show the errors in a dialog box
      If TheMessageList.Count > 1 Then MsgBox(MessageString, MsgBoxStyle.Exclamation, "Please fix the following errors:")
    End If

    'Tell the calling process if we have a valid home or not
    If TheMessageList.Count > 0 Then
      Return False
    Else
      Return True
    End If

  End Function

  ''' <summary>
  ''' Helps find a control on a form from its bound data member
  ''' </summary>
  ''' <param name="theBoundProperty">Specifies the bound data member in "Home.Inputs.Shell(3)" 
  ''' format.  If not spcecified, will return nothing and possibly throuw an error.</param>
  ''' <param name="MakeActive"></param>
  ''' <returns></returns>
  ''' <remarks>
  ''' HeaterSetback has two data bindings, 
  ''' one for AFUE and one for Entering temp (provided in DataMember as "EnteringTemp").
  ''' Since we are giving two ways to filter out the control we need to list that problem variable
  ''' after the more general one that is easier to find (Take the first one we find unless we have
  ''' a better match).
  ''' </remarks>
  Private Function FindControlByBoundProperty(ByVal theBoundProperty As String, Optional ByVal MakeActive As Boolean = False) As Control
    'We will need some Regular Expression logic to handle the heaters collection
    Dim myRegEx As New System.Text.RegularExpressions.Regex("\(([0-9]+)\)")
    ' The pattern captures a row index in parentheses. For example, "SpaceHeaters(1).AFUE" gives
    ' row 1 and the property "SpaceHeaters.AFUE". Only the first index is kept but every index is
    ' removed, and an index above 32767 does not fit a Short and throws.
    Dim myBindingsCollection As BindingsCollection
    Dim TheBindingContextObject As Object
    Dim TheRowNumber As Short = 0

    If myRegEx.IsMatch(theBoundProperty) Then
      'DO we have the right index for the collection?
      TheRowNumber = CType(myRegEx.Match(theBoundProperty).Groups(1).Value, Int16)
      'remove the indexer so we don't get confused later
      theBoundProperty = myRegEx.Replace(theBoundProperty, "")
    End If

    ' "ShellComponentList" returns the grid before any binding search.
    Select Case theBoundProperty
      Case "ShellComponentList"
        'This is the First field for all shell components and is unique to the project
        Return DataGridViewShellComponentsByCategory
    End Select

    ' Like with a trailing "*" acts here as a case-sensitive prefix test. DHW heater properties
    ' are searched without checking which DHW row is current.
    If LikeOperator.LikeString(theBoundProperty, "DHWheaters.*", CompareMethod.Binary) Then
      'We are are in 1-4 heaters
      TheBindingContextObject = BindingToDHWHeaters
      theBoundProperty = theBoundProperty.Replace("DHWheaters.", "")

    ElseIf LikeOperator.LikeString(theBoundProperty, "SpaceHeaters.*", CompareMethod.Binary) Then
      'We are are in 1-2 heaters
      TheBindingContextObject = BindingToHeaters
      theBoundProperty = theBoundProperty.Replace("SpaceHeaters.", "")
      'Make sure we have activated the Heaters Tab and the appropriate index
      If TheRowNumber <> BindingToHeaters.Position Then
        If MakeActive Then
          TabControlHeaters.SelectedIndex = TheRowNumber
        Else
          Return Nothing
        End If
      End If
      'Get the first bound control we find that is on the appropriate heater tab
      If theBoundProperty = "ImprovementNew.ImproveID" Then
        Return RadioGroupBoxHeaterImprovementType
      End If

    ElseIf LikeOperator.LikeString(theBoundProperty, "ShellComponents.*", CompareMethod.Binary) Then
      'Now we try to isolate on shell components
      TheBindingContextObject = BindingToShellComponents
      theBoundProperty = theBoundProperty.Replace("ShellComponents.", "")

      ' When activating, a shell component message brings up the shell page and the editor for
      ' that component's type, then continues to the binding search. Otherwise the grid is
      ' returned.
      If MakeActive Then
        'Now we know we should display the shell components page
        ActivateParentTab(DataGridViewShellComponentsByCategory)

        'Select the appropriate tab for this type of shell component, and hide all the rest
        ShowShellComponentControlOfAppropriateType(ThisAkWarmProject.Hm.HmInputs.ShellComponents.Item(TheRowNumber))

      Else
        'What do we do if we aren't allowed to change the selected tab
        'Return the Shell Component DataGrid instead
        Return DataGridViewShellComponentsByCategory
      End If

    Else
      'We are at the Home.Inputs level
      TheBindingContextObject = BindingToHome
    End If

    ' Bindings are grouped by binding manager. A top-level member uses the manager of the source
    ' itself, and a dotted one uses the manager for its parent path, so "A.B.C" is searched in the
    ' manager for "A.B". Members are then compared by their full path.
    If InStr(theBoundProperty, ".") = 0 Then
      'We already are handling the highest level binding, so just go there
      myBindingsCollection = Me.BindingContext(TheBindingContextObject).Bindings
    Else
      'We are handling a sublevel, so get the parent up and return the collection there.
      myBindingsCollection = Me.BindingContext(TheBindingContextObject, Mid(theBoundProperty, 1, InStrRev(theBoundProperty, ".") - 1)).Bindings
    End If

    ' The first binding whose member matches is returned, and later bindings on the same member
    ' are never reached.
    For Each TheBinding As Binding In myBindingsCollection
      'Find the control associated with the property specified
      If TheBinding.BindingMemberInfo.BindingMember = theBoundProperty Then
        ' The tabs along the control's parent chain are selected before it is made active, so that
        ' its page is the one showing.
        If MakeActive Then
          'Make the parent tab that contains this control active, then make this control the active control
          ActivateParentTab(CType(TheBinding.BindableComponent, Control))
          Me.ActiveControl = CType(TheBinding.BindableComponent, Control)
        End If

        'Okay, this one probably can't be activated (like DaysAtThisTemp), but we can tell the control
        Return CType(TheBinding.BindableComponent, Control)
      End If
    Next

    ' Nothing is returned when no binding in the chosen manager matches.
    Return Nothing

  End Function

  ''' <summary>
  ''' The method walks up the parent chain until it reaches a form. It selects each enclosing
  ''' TabPage in its TabControl, so nested tabs open from the innermost outward.
  ''' </summary>
  Private Sub ActivateParentTab(ByVal theControl As Control)
    'Recurse down to the parent tabpage and set the activeTab to that page

    If TypeOf theControl.Parent Is Form Then
      Exit Sub
    ElseIf TypeOf theControl.Parent Is TabPage Then
      ' A page that is already selected is not assigned again.
      If CType(theControl.Parent.Parent, TabControl).SelectedTab IsNot CType(theControl.Parent, TabPage) Then
        CType(theControl.Parent.Parent, TabControl).SelectedTab = CType(theControl.Parent, TabPage)
      End If
      ' The walk continues from the page itself, so any TabControl holding this one is switched
      ' too.
      ActivateParentTab(theControl.Parent)
    Else
      ActivateParentTab(theControl.Parent)
    End If

  End Sub


#End Region

#Region " EditMenu Events "
  ''' <summary>
  ''' Copy selection to clipboard.
  ''' </summary>
  Private Sub RTBCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTBCopyToolStripMenuItem.Click
    ' The sender's owner is the context menu, and its SourceControl is the control the menu was
    ' opened on; both are resolved late-bound. Any failure, such as another control type or no
    ' source, is swallowed and the item does nothing.
    Try
      Dim rtb As RichTextBox = CType(sender.Owner.SourceControl, RichTextBox)
      rtb.Copy()
    Catch ex As Exception

    End Try

  End Sub

  ''' <summary>
  ''' Cut selection to clipboard.
  ''' </summary>
  Private Sub RTBCutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTBCutToolStripMenuItem.Click
    ' Cut uses the same lookup as Copy and also removes the selected text.
    Try
      Dim rtb As RichTextBox = CType(sender.Owner.SourceControl, RichTextBox)
      rtb.Cut()
    Catch ex As Exception

    End Try

  End Sub
#End Region

End Class
