' Stand-in for the DataRepeater of the Visual Basic Power Packs, which is not to be had here. Only
' what the program calls: one item per entry of DataSource, each a copy of ItemTemplate whose
' controls are bound to that entry; a click makes an item current, DrawItem lets the owner colour
' each item, and the template controls' Click and DoubleClick handlers run for the copies.

Imports System.Reflection

''' <summary>
''' Lists the entries of DataSource one under the other. The copies of ItemTemplate are made when
''' the control next handles its messages, so data bindings added to the template controls right
''' after DataSource is set are copied as well.
''' </summary>
Public Class DataRepeater
    Inherits ContainerControl

    Private ReadOnly mItemTemplate As New DataRepeaterItem
    Private ReadOnly mItems As New List(Of DataRepeaterItem)
    Private ReadOnly mTemplateOf As New Dictionary(Of Control, Control)
    Private mDataSource As Object
    Private mCurrentItemIndex As Integer = -1
    Private mItemsDue As Boolean

    Public Event DrawItem(ByVal sender As Object, ByVal e As DataRepeaterItemEventArgs)

    Public Sub New()
        AutoScroll = True
    End Sub

    Public Property AllowUserToAddItems() As Boolean
    Public Property AllowUserToDeleteItems() As Boolean
    Public Property ItemHeaderVisible() As Boolean = True

    Public ReadOnly Property ItemTemplate() As DataRepeaterItem
        Get
            Return mItemTemplate
        End Get
    End Property

    Public Property DataSource() As Object
        Get
            Return mDataSource
        End Get
        Set(ByVal value As Object)
            mDataSource = value
            mCurrentItemIndex = If(EntryList() Is Nothing OrElse EntryList().Count = 0, -1, 0)
            mItemsDue = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf CreateItems))
        End Set
    End Property

    Public Property CurrentItemIndex() As Integer
        Get
            Return mCurrentItemIndex
        End Get
        Set(ByVal value As Integer)
            mCurrentItemIndex = value
            RaiseDrawItems()
        End Set
    End Property

    Public ReadOnly Property CurrentItem() As DataRepeaterItem
        Get
            If mCurrentItemIndex < 0 OrElse mCurrentItemIndex >= mItems.Count Then Return Nothing
            Return mItems(mCurrentItemIndex)
        End Get
    End Property

    Private Function EntryList() As IList
        If mDataSource Is Nothing Then Return Nothing
        Return TryCast(ListBindingHelper.GetList(mDataSource), IList)
    End Function

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        If mItemsDue Then BeginInvoke(New MethodInvoker(AddressOf CreateItems))
    End Sub

    Private Sub CreateItems()
        If Not mItemsDue Then Exit Sub
        mItemsDue = False
        SuspendLayout()
        For Each oldItem As DataRepeaterItem In mItems
            oldItem.Dispose()
        Next
        mItems.Clear()
        mTemplateOf.Clear()
        Dim entries As IList = EntryList()
        If entries IsNot Nothing Then
            For i As Integer = 0 To entries.Count - 1
                Dim item As New DataRepeaterItem(i)
                item.BindingContext = New BindingContext
                item.SetBounds(0, i * mItemTemplate.Height + AutoScrollPosition.Y, ClientSize.Width, mItemTemplate.Height)
                item.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                WatchClicks(item, mItemTemplate)
                For Each templateChild As Control In mItemTemplate.Controls
                    item.Controls.Add(CopyControl(templateChild))
                Next
                Controls.Add(item)
                CopyBindings(item)
                item.BindingContext(mDataSource).Position = i
                mItems.Add(item)
            Next
        End If
        ResumeLayout(True)
        RaiseDrawItems()
    End Sub

    ''' <summary>Gives the copies inside an item the data bindings of their template controls,
    ''' once the item has its own BindingContext.</summary>
    Private Sub CopyBindings(ByVal parent As Control)
        For Each copy As Control In parent.Controls
            For Each aBinding As Binding In mTemplateOf(copy).DataBindings
                copy.DataBindings.Add(New Binding(aBinding.PropertyName, aBinding.DataSource, aBinding.BindingMemberInfo.BindingMember))
            Next
            CopyBindings(copy)
        Next
    End Sub

    ''' <summary>A copy of a template control with the properties the designer would write, and
    ''' copies of its children.</summary>
    Private Function CopyControl(ByVal source As Control) As Control
        Dim copy As Control = CType(Activator.CreateInstance(source.GetType()), Control)
        copy.Name = source.Name
        For Each prop As PropertyDescriptor In TypeDescriptor.GetProperties(source)
            If Not prop.IsReadOnly AndAlso prop.SerializationVisibility = DesignerSerializationVisibility.Visible AndAlso prop.ShouldSerializeValue(source) Then
                prop.SetValue(copy, prop.GetValue(source))
            End If
        Next
        For Each child As Control In source.Controls
            copy.Controls.Add(CopyControl(child))
        Next
        WatchClicks(copy, source)
        Return copy
    End Function

    Private Sub WatchClicks(ByVal copy As Control, ByVal source As Control)
        mTemplateOf(copy) = source
        AddHandler copy.Click, AddressOf ItemControl_Click
        AddHandler copy.DoubleClick, AddressOf ItemControl_DoubleClick
    End Sub

    Private Sub ItemControl_Click(ByVal sender As Object, ByVal e As EventArgs)
        ItemControlEvent(CType(sender, Control), "OnClick", e)
    End Sub

    Private Sub ItemControl_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ItemControlEvent(CType(sender, Control), "OnDoubleClick", e)
    End Sub

    ''' <summary>Makes the item holding the control current, then raises the same event on the
    ''' template control, whose handlers then read CurrentItemIndex.</summary>
    Private Sub ItemControlEvent(ByVal copy As Control, ByVal onEvent As String, ByVal e As EventArgs)
        Dim holder As Control = copy
        Do Until TypeOf holder Is DataRepeaterItem
            holder = holder.Parent
        Loop
        If CType(holder, DataRepeaterItem).ItemIndex <> mCurrentItemIndex Then CurrentItemIndex = CType(holder, DataRepeaterItem).ItemIndex
        GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(mTemplateOf(copy), New Object() {e})
    End Sub

    Private Sub RaiseDrawItems()
        For Each item As DataRepeaterItem In mItems
            RaiseEvent DrawItem(Me, New DataRepeaterItemEventArgs(item))
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then mItemTemplate.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>One item of a DataRepeater, or its template.</summary>
Public Class DataRepeaterItem
    Inherits Panel

    Private ReadOnly mItemIndex As Integer = -1

    Public Sub New()
    End Sub

    Friend Sub New(ByVal itemIndex As Integer)
        mItemIndex = itemIndex
    End Sub

    Public ReadOnly Property ItemIndex() As Integer
        Get
            Return mItemIndex
        End Get
    End Property
End Class

Public Class DataRepeaterItemEventArgs
    Inherits EventArgs

    Private ReadOnly mItem As DataRepeaterItem

    Public Sub New(ByVal item As DataRepeaterItem)
        mItem = item
    End Sub

    Public ReadOnly Property DataRepeaterItem() As DataRepeaterItem
        Get
            Return mItem
        End Get
    End Property
End Class
