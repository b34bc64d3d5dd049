''' <summary>
''' Holds one snippet described by its file name: ParseFileName fills the ID, title and lower-cased
''' categories, and MatchCateg then tests a category and stores the matching entry's order in
''' PresentationOrder, so the order reflects the last successful match.
''' </summary>
Public Class Boilerplate
  Private mID As String
  Public Property ID() As String
    Get
      Return mID
    End Get
    Set(ByVal value As String)
      mID = value
    End Set
  End Property

  Private mTitle As String = ""
  Public Property Title() As String
    Get
      Return mTitle
    End Get
    Set(ByVal value As String)
      mTitle = value
    End Set
  End Property

  Private mPresentationOrder As Integer = 0
  Public ReadOnly Property PresentationOrder() As Integer
    Get
      Return mPresentationOrder
    End Get
  End Property
  Private mCategories As New List(Of String)

  Public Sub ParseFileName(ByVal FileName As String)
    Dim name As String
    name = System.IO.Path.GetFileNameWithoutExtension(FileName)
    Dim nameParts() As String
    ' For example 0042_Intro_Letter01.doc yields ID 0042, title Intro and category letter01.
    nameParts = name.Split("_"c)
    Me.ID = nameParts(0)
    Me.Title = nameParts(1)
    mCategories = nameParts.ToList
    mCategories.RemoveRange(0, 2)
    Dim i As Int32
    For i = 0 To mCategories.Count - 1
      mCategories(i) = mCategories(i).ToLower
    Next
  End Sub

  Public Function MatchCateg(ByVal categ As String) As Boolean
    categ = categ.ToLower
    Dim m As String
    ' Each entry ends in two order digits, so letter01 matches categ letter and yields order 1.
    m = mCategories.FirstOrDefault(Function(cat) Strings.Left(cat, cat.Length - 2) = categ)
    If m IsNot Nothing Then
      mPresentationOrder = CInt(Strings.Right(m, 2))
      Return True
    End If
    Return False
  End Function
End Class
