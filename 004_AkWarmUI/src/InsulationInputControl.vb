Imports System.ComponentModel
''' <summary>
''' Lets the user pick an insulation entry from a library list and set its thickness in inches.
''' LoadDropDown has to run first: it records the category and fills the combo box with active
''' entries, filtered by the sheathing or cavity flag. Choosing an entry writes InsulTypeID to its
''' binding and then runs SetInsulationThickness, which sets the spin box value and whether it can
''' be edited, based on the entry's batt or loose flags, the category and the cavity depth. Setting
''' CavityThickness changes the spin box maximum and reruns the same thickness logic. The spin box
''' writes Thickness to its binding on every value change and on validation.
''' </summary>
Public Class InsulationInputControl
    Public Enum InsulCategories As Short
        Any = 0
        Sheathing = 1
        Cavity = 2
        Middle = 3
    End Enum

#Region "Public Properties"
    ''' <summary>
    ''' -99 means "no selection" in both directions: the getter returns it when nothing is selected,
    ''' and the setter clears the selection when given it.
    ''' </summary>
    <Bindable(True)> _
    <Browsable(False)> _
    Public Property InsulTypeID() As Short
        Get
            If ComboBoxInsulationLayer.SelectedIndex < 0 Then
                Return -99
            Else
                Return ComboBoxInsulationLayer.SelectedValue
            End If
        End Get
        Set(ByVal Value As Short)
            If Value = -99 Then
                ComboBoxInsulationLayer.SelectedIndex = -1
            ElseIf ComboBoxInsulationLayer.DataSource Is Nothing Then
                ComboBoxInsulationLayer.SelectedIndex = -1
            Else
                ' With no current selection the index is -1, the lookup throws and the catch
                ' supplies -99, so any real value then triggers the search below.
                Dim iValue As Short
                Try
                    iValue = CShort(ComboBoxInsulationLayer.DataSource(ComboBoxInsulationLayer.SelectedIndex).ValueShort)
                Catch ex As Exception
                    iValue = -99
                End Try
                ' The selection changes only when the value differs, so SelectedIndexChanged and
                ' its binding write-back don't fire for a value that is already shown.
                If iValue <> Value Then
                    Dim iIndex As Integer = -1
                    ' Finds the first item whose ValueShort matches; if none does, iIndex stays -1
                    ' and the selection is cleared.
                    For i As Object = 0 To ComboBoxInsulationLayer.DataSource.Count - 1
                        If ComboBoxInsulationLayer.DataSource(i).ValueShort = Value Then
                            iIndex = i
                            Exit For
                        End If
                    Next
                    ComboBoxInsulationLayer.SelectedIndex = iIndex
                End If
            End If
        End Set
    End Property

    <Browsable(False)> _
    <Bindable(True)> _
     Public Property Thickness() As Single
        Get
            Return CType(NumericUpDownInches.Value, Single)
        End Get
        Set(ByVal Value As Single)
            ' NumericUpDown throws when Value falls outside Minimum..Maximum, so the range is
            ' widened first. For example, with a Maximum of 3.5 from the cavity and a Value of 6,
            ' Maximum becomes 6, which overrides the cavity cap.
            If CType(NumericUpDownInches.Value, Single) <> Value Then
                With Me.NumericUpDownInches
                    If .Maximum < Value Then
                        .Maximum = Value
                    ElseIf .Minimum > Value Then
                        .Minimum = Value
                    End If
                    .Value = Value
                End With
            End If
        End Set
    End Property
#End Region
#Region "Private Props and Methods"
    Public Sub LoadDropDown(Optional ByVal InsulCategory As InsulCategories = InsulCategories.Any)
        mInsulCategory = InsulCategory
        ' Middle uses the same cavity filter as Cavity. Sheathing gives "Active = True And
        ' IsSheathing = True".
        Dim strFilter As String = "Active = True"
        Select Case InsulCategory
            Case InsulCategories.Sheathing
                strFilter &= " And IsSheathing = True"
            Case InsulCategories.Cavity, InsulCategories.Middle
                strFilter &= " And IsCavity = True"
        End Select
        UI_Helpers.ListControl_SetListDatasource(ComboBoxInsulationLayer, UI_Helpers.GetEnergyLibraryEntitiesList("Insulation", strFilter, "Order"), Nothing, "ValueShort", "[None]")
    End Sub

    Private Sub ComboBoxInsulationLayer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxInsulationLayer.SelectedIndexChanged
        ' InsulTypeID is written before SetInsulationThickness changes the spin box, so the type
        ' reaches the source before the Thickness write-back that the value change causes.
        If ComboBoxInsulationLayer.SelectedIndex >= 0 Then
            If Me.DataBindings("InsulTypeID") IsNot Nothing Then
                Me.DataBindings("InsulTypeID").WriteValue()
            End If
            SetInsulationThickness()
        Else
            Me.NumericUpDownInches.Value = System.Decimal.Zero
            Me.NumericUpDownInches.Enabled = False
        End If
        Me.Validate()
    End Sub
    Private Sub NumericUpDownInches_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownInches.Enter
        ' Selects all the text on entry so typing replaces it. sender is late-bound here.
        sender.select(0, sender.text.length)
    End Sub
    Private Sub NumericUpDownInches_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NumericUpDownInches.Validating
        If Me.DataBindings("Thickness") IsNot Nothing Then
            Me.DataBindings("Thickness").WriteValue()
        End If
    End Sub
    Private Sub NumericUpDownInches_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownInches.ValueChanged
        If Me.DataBindings("Thickness") IsNot Nothing Then
            Me.DataBindings("Thickness").WriteValue()
            Me.Validate()
        End If
    End Sub

#End Region

#Region "Cavity Props and Methods"
    ''' <summary>
    ''' A value of 0 or less means no cavity depth is known, so the maximum is 48 and no batt
    ''' capping happens.
    ''' </summary>
    Private mCavityThickness As Single = 0.0

    Public Property CavityThickness() As Single
        Get
            Return mCavityThickness
        End Get
        Set(ByVal Value As Single)
            mCavityThickness = Value
            ' For example, 5.5 caps the spin box at 5.5, and 0 leaves it at 48.
            If mCavityThickness > 0 Then
                NumericUpDownInches.Maximum = mCavityThickness
            Else
                NumericUpDownInches.Maximum = 48
            End If
            SetInsulationThickness()
        End Set
    End Property

    ''' <summary>
    ''' Set only by LoadDropDown. It decides in SetInsulationThickness whether the thickness can be
    ''' edited.
    ''' </summary>
    Private mInsulCategory As InsulCategories = InsulCategories.Any

    Private Sub SetInsulationThickness()

        Dim insul As AkWarmEnergyLibraryEntities.Insulation
        ' Any failure looking up the selected entry is treated the same as having no entry.
        Try
            insul = AkWarmCalc.EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Insulation)(CInt(ComboBoxInsulationLayer.SelectedValue))
        Catch ex As Exception
            insul = Nothing
        End Try
        If insul Is Nothing Then
            ' With no entry, a Middle layer stays editable. Every other category is locked at the
            ' cavity depth.
            If mInsulCategory = InsulCategories.Middle Then 'special case
                NumericUpDownInches.Enabled = True
            Else
                NumericUpDownInches.Value = mCavityThickness
                NumericUpDownInches.Enabled = False
            End If
        ElseIf insul.IsBatt Then
            ' A batt uses its own thickness, capped at the cavity depth when that is known. For
            ' example, a 5.5 batt in a 3.5 cavity gives 3.5, and with a cavity of 0 it gives 5.5.
            If mCavityThickness > 0 AndAlso (insul.BattThickness > mCavityThickness) Then
                NumericUpDownInches.Value = CDec(mCavityThickness)
            Else
                NumericUpDownInches.Value = CDec(insul.BattThickness)
            End If
            ' Batts can be edited only in Sheathing or Middle layers.
            If mInsulCategory = InsulCategories.Sheathing Or (mInsulCategory = InsulCategories.Middle) Then
                NumericUpDownInches.Enabled = True
            Else
                NumericUpDownInches.Enabled = False
            End If
        ElseIf insul.IsLoose And mInsulCategory = InsulCategories.Cavity And mCavityThickness > 0 Then
            'Cavity Insulation - thickness equals cavity thickness -- displayed
            NumericUpDownInches.Value = mCavityThickness
            NumericUpDownInches.Enabled = False
        Else
            ' For any other insulation the current value is kept unless it is zero or below, or
            ' deeper than the cavity. For example, a value of 0 with a cavity of 5.5 becomes 5.5.
            ' The user can then edit it.
            If CDec(NumericUpDownInches.Value) <= 0 Or (mCavityThickness > 0 AndAlso CType(NumericUpDownInches.Value, Single) > mCavityThickness) Then
                NumericUpDownInches.Value = CDec(mCavityThickness)
            End If
            NumericUpDownInches.Enabled = True
        End If
    End Sub

    Private Sub InsulationInputControl_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        ' Keeps the control exactly as tall as the combo box.
        Me.Height = ComboBoxInsulationLayer.Height
    End Sub
#End Region
End Class
