''' <summary>
''' Loads the .doc snippets of one folder as Boilerplate entries after deleting older files that
''' share an ID; GetBPfromCategory and GetFileName then query the entries and the folder.
''' </summary>
Public Class BoilerplateLibrary
  Inherits List(Of Boilerplate)
  Private mSnippetDir As String = ""


  ''' <summary>
  ''' Searches the snippet directory for files with the same ID, but different dates
  ''' It keeps the newest file
  ''' </summary>
  Private Shared Sub RemoveDuplicateIDfiles(ByVal snippetDir As String)
    Dim br1 As New Boilerplate
    Dim br2 As Boilerplate
    br2 = New Boilerplate
    Dim files As New List(Of String)(System.IO.Directory.GetFiles(snippetDir, "*.doc"))
    ' Sorting puts names with the same ID prefix side by side, so only neighbours are compared.
    files.Sort()
    Dim i As Integer = 0
    Dim fi As IO.FileInfo
    Dim fid As IO.FileInfo
    While i < files.Count - 1
      br1.ParseFileName(files(i))
      br2.ParseFileName(files(i + 1))
      If br1.ID = br2.ID Then
        'the files are given in ascending order, so if ID's are equal, they have different dates.
        fi = My.Computer.FileSystem.GetFileInfo(files(i))
        fid = My.Computer.FileSystem.GetFileInfo(files(i + 1))
        ' The earlier-written file is deleted, the second on a tie, and dropped from the list; i
        ' stays, so the survivor meets the next file and any number of copies collapse to one.
        If fi.LastWriteTimeUtc < fid.LastWriteTimeUtc Then
          fi.Delete()
          files.RemoveAt(i)
        Else
          fid.Delete()
          files.RemoveAt(i + 1)
        End If
      Else
        i += 1
      End If
    End While
  End Sub

  Public Sub New(ByVal SnippetDir As String)
    mSnippetDir = SnippetDir
    If Strings.Right(mSnippetDir, 1) = "\" Then
      mSnippetDir = Strings.Left(mSnippetDir, mSnippetDir.Length - 1)
    End If
    'Remove files with duplicate ID's 
    'As a last measure (but this should not be done very often
    RemoveDuplicateIDfiles(mSnippetDir)

    Dim bp As Boilerplate
    Dim file As String
    For Each file In System.IO.Directory.GetFiles(mSnippetDir, "*.doc")
      bp = New Boilerplate
      bp.ParseFileName(file)
      ' IDs 0015 and 0016 are kept out of the list, though their files remain.
      If bp.ID <> "0015" And bp.ID <> "0016" Then
        Me.Add(bp)
      End If
    Next file
  End Sub

  Public Function GetBPfromCategory(ByVal categ As String) As List(Of Boilerplate)
    Dim lst As New List(Of Boilerplate)
    For Each bp As Boilerplate In Me
      If bp.MatchCateg(categ) Then lst.Add(bp)
    Next bp

    ' MatchCateg has just set each order for this category, which the sort uses ascending.
    lst.Sort(Function(bp1, bp2) bp1.PresentationOrder - bp2.PresentationOrder)
    Return lst
  End Function


  Public Function GetFileName(ByVal id As String) As String
    Dim candidates() As String
    candidates = System.IO.Directory.GetFiles(mSnippetDir, id & "_*.doc")
    If candidates.Count > 0 Then
      Return candidates(0)
    End If
    ' An empty string means no file matches the ID followed by an underscore.
    Return ""
  End Function
End Class
