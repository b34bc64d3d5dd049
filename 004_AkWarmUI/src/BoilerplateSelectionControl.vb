Public Class BoilerplateSelectionControl

#Region "Declarations"
    ''' <summary>
    ''' Set while RefreshBoilerplateList fills the grid, so the CellValueChanged handler ignores the
    ''' values written there and the selection list is not changed by a refresh.
    ''' </summary>
    Private mRefreshing As Boolean = False
    Private mBoilerplateLibrary As BoilerplateLib.BoilerplateLibrary
    Private mCategory As String = "None"
    Private mSelectedBoilerplate As New List(Of String)
#End Region

#Region "Properties"
    Protected ReadOnly Property BoilerplateLibrary() As BoilerplateLib.BoilerplateLibrary
        Get
            Return mBoilerplateLibrary
        End Get
    End Property
    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal value As String)
            mCategory = value
            ' Changing the category rebuilds the grid at once, so the rows always match the
            ' current category.
            RefreshBoilerplateList()
        End Set
    End Property

    <System.ComponentModel.Bindable(True), _
    System.ComponentModel.Browsable(False)> _
    Public Property SelectedBoilerplate() As List(Of String)
        Get
            Return mSelectedBoilerplate
        End Get
        Set(ByVal value As List(Of String))
            ' The control keeps this same list and edits it in place when boxes are ticked or
            ' cleared, so the caller's list object reflects the user's choices.
            mSelectedBoilerplate = value
            RefreshBoilerplateList()
        End Set
    End Property
#End Region

#Region "Methods"

    Private Sub RefreshBoilerplateList()
        ' The library is Nothing when the snippets folder was missing at construction; the grid
        ' then stays empty.
        If BoilerplateLibrary Is Nothing Then Return
        mRefreshing = True
        Dim BAL As List(Of BoilerplateLib.Boilerplate) = BoilerplateLibrary.GetBPfromCategory(mCategory)
        Dim bpIndex As Integer
        With DataGridViewBoilerplate
            ' The grid is rebuilt from scratch each time, so rows never pile up across refreshes.
            .Rows.Clear()
            For Each bp In BAL
                bpIndex = .Rows.Add
                With .Rows(bpIndex)
                    If Not SelectedBoilerplate Is Nothing Then
                        ' A box is ticked only if the snippet ID appears in the selection list;
                        ' for example, with the list {"A"} and snippets A and B, only A is ticked.
                        .Cells("ColumnCheckboxSelected").Value = (SelectedBoilerplate.FindIndex(Function(x As String) x = bp.ID)) >= 0
                    Else
                        .Cells("ColumnCheckboxSelected").Value = False
                    End If
                    .Cells("ColumnBoilerplateID").Value = bp.ID
                    .Cells("ColumnBoilerplateDescription").Value = bp.Title
                End With
            Next
        End With
        mRefreshing = False
    End Sub

#End Region

    Private Sub DataGridViewBoilerplate_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewBoilerplate.CellValueChanged
        ' Skips the writes made by RefreshBoilerplateList.
        If mRefreshing Then Return
        With DataGridViewBoilerplate
            If .Columns(e.ColumnIndex).Name = "ColumnCheckboxSelected" Then
                With .Rows(e.RowIndex)
                    If .Cells("ColumnCheckboxSelected").Value = True Then
                        If Not mSelectedBoilerplate Is Nothing Then mSelectedBoilerplate.Add(.Cells("ColumnBoilerplateID").Value)
                    Else
                        ' RemoveAll drops every copy of the ID, so an ID added more than once is
                        ' fully cleared by a single untick.
                        If Not mSelectedBoilerplate Is Nothing Then mSelectedBoilerplate.RemoveAll(Function(x As String) x = .Cells("ColumnBoilerplateID").Value)
                    End If
                End With
            End If
        End With
    End Sub

    Private Sub DataGridViewBoilerplate_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewBoilerplate.CurrentCellDirtyStateChanged
        With DataGridViewBoilerplate
            If .IsCurrentCellDirty Then
                ' A checkbox cell otherwise stays in edit until the current cell changes;
                ' committing here makes CellValueChanged fire on each click.
                .CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End With
    End Sub

    Private Function SelectedBoilerplateListIndex(ByVal BoilerplateID As String) As Short
        Return SelectedBoilerplate.FindIndex(Function(x As String) x = BoilerplateID)
    End Function

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim BPLibraryFolder As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Snippets")
        ' The library is built only when the snippets folder exists beside the program; otherwise
        ' a log entry is written and the control shows no snippets.
        If My.Computer.FileSystem.DirectoryExists(BPLibraryFolder) Then
            mBoilerplateLibrary = New BoilerplateLib.BoilerplateLibrary(BPLibraryFolder)
        Else
            My.Application.Log.WriteEntry("Boilerplate library doesn't exist")
        End If
    End Sub
End Class
