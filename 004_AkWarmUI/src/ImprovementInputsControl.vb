Imports AkWarmCalc

''' <summary>
''' Edits one AkWarmCalc.ImprovementInputs: the improvement to evaluate (a combo filled through
''' Datasource, DisplayMember and ValueMember, whose item values are ImproveIDs), the cost
''' adjustment and do-it-yourself inputs (hidden by ShowCostInputs = False), the location and note,
''' and the boilerplate snippets for BoilerplateCategory. ImprovementInputs is the bound property;
''' the control edits the object it is given in place. Only a choice the user makes writes
''' ImproveID; a new list or new inputs reselect the stored ImproveID and leave it unchanged.
''' </summary>
Public Class ImprovementInputsControl

#Region "Declarations"
    Private mImprovementInputs As ImprovementInputs
    Private mShowCostInputs As Boolean = True
    ''' <summary>
    ''' Set while the inputs are written into the child controls, so their change handlers don't
    ''' write the same values back.
    ''' </summary>
    Private mRefreshing As Boolean = False
#End Region

#Region "Properties"
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property ImprovementInputs() As Object
        Get
            Return mImprovementInputs
        End Get
        Set(ByVal value As Object)
            mImprovementInputs = CType(value, ImprovementInputs)
            ShowImprovementInputs()
        End Set
    End Property

    Public Property BoilerplateCategory() As String
        Get
            Return Me.BoilerplateSelectionControl1.Category
        End Get
        Set(ByVal value As String)
            Me.BoilerplateSelectionControl1.Category = value
        End Set
    End Property

    Public Property Datasource() As Object
        Get
            Return Me.ComboBoxImprovement.DataSource
        End Get
        Set(ByVal value As Object)
            mRefreshing = True
            Me.ComboBoxImprovement.DataSource = value
            mRefreshing = False
            ShowSelectedImprovement()
        End Set
    End Property

    Public Property DisplayMember() As String
        Get
            Return Me.ComboBoxImprovement.DisplayMember
        End Get
        Set(ByVal value As String)
            mRefreshing = True
            Me.ComboBoxImprovement.DisplayMember = value
            mRefreshing = False
        End Set
    End Property

    Public Property ValueMember() As String
        Get
            Return Me.ComboBoxImprovement.ValueMember
        End Get
        Set(ByVal value As String)
            mRefreshing = True
            Me.ComboBoxImprovement.ValueMember = value
            mRefreshing = False
            ShowSelectedImprovement()
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return Me.ComboBoxImprovement.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            mRefreshing = True
            Me.ComboBoxImprovement.SelectedIndex = value
            mRefreshing = False
        End Set
    End Property

    Public Property IDLabel() As String
        Get
            Return Me.LabelID.Text
        End Get
        Set(ByVal value As String)
            Me.LabelID.Text = value
        End Set
    End Property

    Public Property ShowCostInputs() As Boolean
        Get
            Return mShowCostInputs
        End Get
        Set(ByVal value As Boolean)
            mShowCostInputs = value
            If value Then
                If Not Me.TabControlImprovement.TabPages.Contains(Me.TabPageCosts) Then Me.TabControlImprovement.TabPages.Insert(0, Me.TabPageCosts)
            Else
                Me.TabControlImprovement.TabPages.Remove(Me.TabPageCosts)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value of the selected item, or -99 when no item is selected.
    ''' </summary>
    Private ReadOnly Property SelectedID() As Integer
        Get
            If Me.ComboBoxImprovement.SelectedIndex < 0 Then Return -99
            Return CInt(ItemValue(Me.ComboBoxImprovement.SelectedItem))
        End Get
    End Property
#End Region

#Region "Events"
    Public Event SelectedImprovementChanged(ByVal SelectedID As Integer)
#End Region

#Region "Methods"
    Private Sub ShowImprovementInputs()
        mRefreshing = True
        If mImprovementInputs Is Nothing Then
            Me.NumericTextBoxCostAdj.Value = 0
            Me.CheckBoxDIY.Checked = False
            Me.TextBoxLocation.Text = ""
            Me.TextBoxNote.Text = ""
            Me.BoilerplateSelectionControl1.SelectedBoilerplate = Nothing
        Else
            With mImprovementInputs
                Me.NumericTextBoxCostAdj.Value = .CostAdj
                Me.CheckBoxDIY.Checked = .DIYcost
                Me.TextBoxLocation.Text = .Location
                Me.TextBoxNote.Text = .Note
                ' The snippet grid ticks and clears IDs in this same list object.
                Me.BoilerplateSelectionControl1.SelectedBoilerplate = .SelectedBoilerplate
            End With
        End If
        mRefreshing = False
        ShowSelectedImprovement()
    End Sub

    ''' <summary>
    ''' Selects the item whose value is the stored ImproveID (none if the list has no such item, or
    ''' no ValueMember yet), then tells the host which improvement is showing.
    ''' </summary>
    Private Sub ShowSelectedImprovement()
        Dim index As Integer = -1
        If mImprovementInputs IsNot Nothing AndAlso Me.ComboBoxImprovement.ValueMember <> "" Then
            For i As Integer = 0 To Me.ComboBoxImprovement.Items.Count - 1
                If CInt(ItemValue(Me.ComboBoxImprovement.Items(i))) = mImprovementInputs.ImproveID Then
                    index = i
                    Exit For
                End If
            Next
        End If
        mRefreshing = True
        Me.ComboBoxImprovement.SelectedIndex = index
        mRefreshing = False
        RaiseEvent SelectedImprovementChanged(SelectedID)
    End Sub

    Private Function ItemValue(ByVal item As Object) As Object
        If Me.ComboBoxImprovement.ValueMember = "" Then Return item
        Return System.ComponentModel.TypeDescriptor.GetProperties(item).Find(Me.ComboBoxImprovement.ValueMember, True).GetValue(item)
    End Function
#End Region

#Region "Handlers"
    ''' <summary>
    ''' Only a change made while the combo has focus is the user's; a list that fills itself when
    ''' the control gets its binding context selects without focus and writes nothing.
    ''' </summary>
    Private Sub ComboBoxImprovement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxImprovement.SelectedIndexChanged
        If mRefreshing OrElse Not Me.ComboBoxImprovement.Focused Then Return
        If mImprovementInputs IsNot Nothing AndAlso Me.ComboBoxImprovement.SelectedIndex >= 0 Then
            mImprovementInputs.ImproveID = CShort(SelectedID)
        End If
        RaiseEvent SelectedImprovementChanged(SelectedID)
    End Sub

    Private Sub NumericTextBoxCostAdj_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericTextBoxCostAdj.Validated
        If mRefreshing Or mImprovementInputs Is Nothing Then Return
        mImprovementInputs.CostAdj = CSng(Me.NumericTextBoxCostAdj.Value)
    End Sub

    Private Sub CheckBoxDIY_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDIY.CheckedChanged
        If mRefreshing Or mImprovementInputs Is Nothing Then Return
        mImprovementInputs.DIYcost = Me.CheckBoxDIY.Checked
    End Sub

    Private Sub TextBoxLocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLocation.TextChanged
        If mRefreshing Or mImprovementInputs Is Nothing Then Return
        mImprovementInputs.Location = Me.TextBoxLocation.Text
    End Sub

    Private Sub TextBoxNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNote.TextChanged
        If mRefreshing Or mImprovementInputs Is Nothing Then Return
        mImprovementInputs.Note = Me.TextBoxNote.Text
    End Sub
#End Region

End Class
