' Checks the snippet library built from a folder of files named ID_Title_category-plus-number.
' Each category's list follows the number written after the category, an ID resolves to its full
' path (empty when unknown), and of two files sharing one ID only the newer survives.
Imports System.IO
Imports BoilerplateLib
Imports Xunit

Public Class BoilerplateTests
    ''' <summary>
    ''' Makes a new temporary folder for each call and writes each named file into it, so tests
    ''' never see each other's snippets.
    ''' </summary>
    Private Shared Function SnippetFolder(ParamArray names() As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "snippets-" & Guid.NewGuid.ToString)
        Directory.CreateDirectory(dir)
        For Each name As String In names
            File.WriteAllText(Path.Combine(dir, name), name)
        Next
        Return dir
    End Function

    <Fact>
    Public Sub Category_snippets_come_in_presentation_order_and_are_found_by_ID()
        Dim dir = SnippetFolder("0101_Vents_attic02.doc", "0102_Batts_attic01_window03.doc", "0103_Glazing_window01.doc")
        Dim lib1 As New BoilerplateLibrary(dir)
        ' attic01 is in 0102 and attic02 in 0101, so the list follows that number and not the ID;
        ' window01 and window03 put 0103 before 0102 the same way.
        Assert.Equal({"0102", "0101"}, lib1.GetBPfromCategory("attic").Select(Function(b) b.ID).ToList())
        Assert.Equal({"0103", "0102"}, lib1.GetBPfromCategory("window").Select(Function(b) b.ID).ToList())
        Assert.Equal(Path.Combine(dir, "0103_Glazing_window01.doc"), lib1.GetFileName("0103"))
        Assert.Equal("", lib1.GetFileName("0999"))
    End Sub

    <Fact>
    Public Sub Of_two_files_with_one_ID_the_older_is_removed()
        Dim dir = SnippetFolder("0201_Old_air01.doc", "0201_New_air01.doc")
        ' Backdates Old by two days so New is the newer file; the library keeps New and deletes
        ' Old from disk.
        File.SetLastWriteTimeUtc(Path.Combine(dir, "0201_Old_air01.doc"), DateTime.UtcNow.AddDays(-2))
        Dim lib1 As New BoilerplateLibrary(dir)
        Assert.Equal({"New"}, lib1.Select(Function(b) b.Title).ToList())
        Assert.False(File.Exists(Path.Combine(dir, "0201_Old_air01.doc")))
    End Sub
End Class
