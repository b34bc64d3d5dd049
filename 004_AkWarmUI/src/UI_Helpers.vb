Imports AkWarmCalc
Imports DataAttributes

''' <summary>
''' List helpers of the Home window and its controls: they fill a ComboBox, ListBox or
''' ImprovementInputsControl from a list, an enum or an energy-library table, select a value, and
''' read enum descriptions. Every list item is an AkWarmListboxValue, so the controls show its Name
''' and are bound through its Value or ValueShort.
''' </summary>
Public Module UI_Helpers

    ''' <summary>
    ''' The choices of the "Evaluate ...?" improvement controls. Yes is -1 (CShort(True)), the
    ''' ImproveID that the heater-upgrade grid stores for a device to evaluate.
    ''' </summary>
    Public Enum UI_YesNo
        No = 0
        Yes = -1
    End Enum

    ''' <summary>
    ''' One list item: the text shown and its value. ValueShort serves the Short library IDs and
    ''' ImproveIDs the controls are bound to; Value keeps an enum value as it is.
    ''' </summary>
    Public Class AkWarmListboxValue
        Public Sub New(ByVal Name As String, ByVal Value As Object)
            Me.Name = Name
            Me.Value = Value
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Public ReadOnly Property ValueShort As Short
            Get
                Return CShort(Value)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fills the control with one item per list entry that passes Filter (a Predicate, or Nothing
    ''' for all). Library records show their Name and carry their ID. A non-empty ExtraItemText
    ''' comes first with the value -9 (none).
    ''' </summary>
    Public Sub ListControl_SetListDatasource(ByVal ctl As Control, ByVal TheList As IEnumerable, ByVal Filter As Object, ByVal ValueMember As String, ByVal ExtraItemText As String)
        Dim items As New List(Of AkWarmListboxValue)
        If ExtraItemText <> "" Then items.Add(New AkWarmListboxValue(ExtraItemText, ID_NONE))
        For Each item In TheList
            If Filter Is Nothing OrElse Filter.Invoke(item) Then
                items.Add(If(TypeOf item Is AkWarmListboxValue, item, New AkWarmListboxValue(item.Name, item.ID)))
            End If
        Next
        SetDatasource(ctl, items, ValueMember)
    End Sub

    ''' <summary>
    ''' Fills the control with the members of EnumType, each shown by its EnumDescription.
    ''' Deprecated members are left out unless equal to InitialValue; ExcludeNoneOrMissing leaves out
    ''' the -9 and -99 members, for which a non-empty ExtraItemText stands first. A bound ListControl
    ''' takes the enum value itself; an ImprovementInputsControl takes it as its Short ImproveID.
    ''' </summary>
    Public Sub ListControl_SetEnumDatasource(ByVal ctl As Control, ByVal EnumType As Type, ByVal ExtraItemText As String, ByVal InitialValue As Object, ByVal ExcludeNoneOrMissing As Boolean)
        Dim items As New List(Of AkWarmListboxValue)
        If ExtraItemText <> "" Then items.Add(New AkWarmListboxValue(ExtraItemText, [Enum].ToObject(EnumType, ID_NONE)))
        For Each value In [Enum].GetValues(EnumType)
            Dim deprecated = New MemberAttributes(value, value.ToString).GetAttr(Of EnumDeprecatedAttribute)()
            If ExcludeNoneOrMissing AndAlso NoneOrMissing(CInt(value)) Then Continue For
            If deprecated IsNot Nothing AndAlso deprecated.IsDeprecated AndAlso Not value.Equals(InitialValue) Then Continue For
            items.Add(New AkWarmListboxValue(GetEnumDescription(value), value))
        Next
        SetDatasource(ctl, items, If(TypeOf ctl Is ListControl, "Value", "ValueShort"))
    End Sub

    ''' <summary>
    ''' Fills the control with all records of the named library class, test records left out.
    ''' </summary>
    Public Sub ListControl_SetLibraryDatasource(ByVal ctl As Control, ByVal Library As AkWarmEnergyLibrary.EnergyLibrary, ByVal ClassName As String, ByVal Filter As Object, ByVal ValueMember As String, ByVal ExtraItemText As String)
        ListControl_SetListDatasource(ctl, Library.GetEnergyLibraryObjects(ClassName), Filter, ValueMember, ExtraItemText)
    End Sub

    ''' <summary>
    ''' Fills the control with the records of the named class in the active library that meet
    ''' WhereClause, then selects SelectedValue.
    ''' </summary>
    Public Sub ListControl_SetLibraryDatasource(ByVal ctl As Control, ByVal ClassName As String, ByVal WhereClause As String, Optional ByVal Filter As Object = Nothing, Optional ByVal ValueMember As String = "ValueShort", Optional ByVal ExtraItemText As String = "", Optional ByVal SelectedValue As Object = Nothing)
        ListControl_SetListDatasource(ctl, GetEnergyLibraryEntitiesList(ClassName, WhereClause, ""), Filter, ValueMember, ExtraItemText)
        If SelectedValue IsNot Nothing Then ListControl_SetSelectedValue(ctl, SelectedValue)
    End Sub

    ''' <summary>
    ''' Selects the item with this value. A library ID may come as Integer or Short; it is matched
    ''' as the Short the items carry.
    ''' </summary>
    Public Sub ListControl_SetSelectedValue(ByVal ctl As ListControl, ByVal Value As Object)
        ctl.SelectedValue = If(TypeOf Value Is Integer, CShort(Value), Value)
    End Sub

    ''' <summary>
    ''' The records of a library class in the active library, filtered and ordered by Dynamic LINQ
    ''' clauses such as "Active = True" and "Order"; the result is a List of that class.
    ''' </summary>
    Public Function GetEnergyLibraryEntitiesList(ByVal ClassName As String, ByVal WhereClause As String, ByVal OrderBy As String) As Object
        Return EnergyUtil.EnergyLibrary.GetEnergyLibraryObjects(ClassName, WhereClause, OrderBy)
    End Function

    ''' <summary>
    ''' What a binding to Member of Source binds to: Mono's BindingContext has no manager for a member
    ''' two levels below a BindingSource ("MainWall.Insulation.InsulID"), so such a member binds to
    ''' the source's current item.
    ''' </summary>
    Public Function BindingTarget(ByVal Source As BindingSource, ByVal Member As String) As Object
        Return If(Member.Split("."c).Length > 2, Source.Current, Source)
    End Function

    ''' <summary>
    ''' Mono raises no BindingComplete; its Parse comes just before the write, so there OnComplete
    ''' runs through owner once the write is done. Mono also writes a list control's SelectedValue
    ''' back on every Validating (.NET only writes a value the user changed); with nothing selected
    ''' that is Nothing, which an enum or a number can't take, and the cancelled Validating kept the
    ''' focus. So a Nothing keeps the stored value.
    ''' </summary>
    Public Sub AddMonoBindingHandlers(ByVal theBinding As Binding, ByVal owner As Control, ByVal OnComplete As BindingCompleteEventHandler)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler theBinding.Parse, Sub(b, pe) owner.BeginInvoke(OnComplete, b, New BindingCompleteEventArgs(theBinding, BindingCompleteState.Success, BindingCompleteContext.DataSourceUpdate))
        If theBinding.PropertyName <> "SelectedValue" Then Return
        AddHandler theBinding.Parse,
            Sub(sender As Object, pe As ConvertEventArgs)
                If pe.Value IsNot Nothing AndAlso Not IsDBNull(pe.Value) Then Return
                Dim current As Object = theBinding.BindingManagerBase.Current
                Dim stored = System.ComponentModel.TypeDescriptor.GetProperties(current).Find(theBinding.BindingMemberInfo.BindingField, True)
                If stored IsNot Nothing Then pe.Value = stored.GetValue(current)
            End Sub
    End Sub

    ''' <summary>
    ''' Opens a web or mail address (http:, mailto:) through the shell, in the desktop's browser or
    ''' mail program. Mono (6.8) throws a Win32Exception for any such address even where the desktop
    ''' can open it, so under Mono it is handed to xdg-open, the desktop's opener; its own errors
    ''' reach the caller as a Win32Exception too.
    ''' </summary>
    Public Sub OpenAddress(ByVal Address As String)
        Try
            Process.Start(Address)
        Catch ex As System.ComponentModel.Win32Exception When Type.GetType("Mono.Runtime") IsNot Nothing
            Process.Start("xdg-open", """" & Address & """")
        End Try
    End Sub

    Public Function GetEnumDescription(ByVal Value As [Enum]) As String
        Return AkWarmReporting.PrintableReport.GetEnumDescription(Value)
    End Function

    ''' <summary>
    ''' The EnumDescription text of the named member of an enum type, or "" if it has none.
    ''' </summary>
    Public Function GetEnumDescriptionAttribute(ByVal EnumType As Type, ByVal Name As String) As String
        Dim description = New MemberAttributes([Enum].Parse(EnumType, Name), Name).GetAttr(Of EnumDescriptionAttribute)()
        Return If(description Is Nothing, "", description.Description)
    End Function

    ''' <summary>
    ''' Gives the items to a ListControl or an ImprovementInputsControl; both have DataSource,
    ''' DisplayMember and ValueMember (the latter reached late-bound). A bound control then shows
    ''' its bound value again, which the new list would otherwise replace by its first item.
    ''' </summary>
    Private Sub SetDatasource(ByVal ctl As Object, ByVal items As List(Of AkWarmListboxValue), ByVal ValueMember As String)
        ctl.DataSource = items
        ctl.DisplayMember = "Name"
        ctl.ValueMember = ValueMember
        If ctl.DataBindings.Count > 0 Then ctl.DataBindings(0).ReadValue()
    End Sub

End Module
