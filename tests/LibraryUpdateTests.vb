Imports System.IO
Imports System.Net
Imports System.Reflection
Imports AkWarmCalc
Imports Xunit

''' <summary>
''' The library update check and download, run against the stand-in web server
''' (stubs/UpdateServer) reached as the HTTP proxy, the way the program reaches it.
''' </summary>
Public Class LibraryUpdateTests

    <Fact>
    Public Sub CheckForUpdatesDownloadsNewLibraryAndDisablesWithdrawnOne()
        Dim work As String = Path.Combine(Path.GetTempPath(), "akwarm-update-" & Guid.NewGuid.ToString("N"))
        Dim www As String = Path.Combine(work, "www")
        Dim libs As String = Path.Combine(work, "LibraryFiles")
        Directory.CreateDirectory(www)
        Directory.CreateDirectory(libs)
        ' 2030 is new; 2020 and 2021 are installed but need a newer program version than 2.0.6,
        ' 10.0.0.0 too, though as text it sorts before it; 2019 was disabled by hand.
        File.WriteAllText(Path.Combine(www, "Library_Info.txt"), "# libraries" & vbLf & "2030-01-01.lib" & vbLf & "2020-01-01.lib" & vbTab & "99.0.0.0" & vbLf & "2021-01-01.lib 10.0.0.0" & vbLf)
        File.WriteAllText(Path.Combine(www, "2030-01-01.lib"), "new library")
        File.WriteAllText(Path.Combine(libs, "2020-01-01.lib"), "old library")
        File.WriteAllText(Path.Combine(libs, "2021-01-01.lib"), "old library")
        File.WriteAllLines(Path.Combine(libs, "DisabledLibraries.txt"), {"2019-01-01.lib"})
        Dim server As Sockets.TcpListener = UpdateServer.UpdateServer.Start(0, www)
        Dim oldPath As Object = SetLibraryUtil("EnergyLibraryPath", libs)
        Dim oldProxy As IWebProxy = WebRequest.DefaultWebProxy
        Environment.SetEnvironmentVariable("http_proxy", "http://" & server.LocalEndpoint.ToString)
        ' Read http_proxy now, as a program started with it set does.
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
        Try
            Dim files As List(Of String) = LibraryUtil.CheckForUpdates("http://updates.example/AkWarm/update/")
            Assert.Equal({"2030-01-01.lib"}, files)
            Assert.True(LibraryUtil.DownloadLibraryFile("http://updates.example/AkWarm/update/", files(0)))
            Assert.Equal("new library", File.ReadAllText(Path.Combine(libs, "2030-01-01.lib")))
            Assert.Equal({"2020-01-01.lib", "2021-01-01.lib", "2019-01-01.lib"}, File.ReadAllLines(Path.Combine(libs, "DisabledLibraries.txt")))
            Assert.Equal("2030-01-01.lib", Path.GetFileName(LibraryUtil.EnergyLibraryList().Single.FileName))
        Finally
            Environment.SetEnvironmentVariable("http_proxy", Nothing)
            WebRequest.DefaultWebProxy = oldProxy
            SetLibraryUtil("EnergyLibraryPath", oldPath)
            server.Stop()
            Directory.Delete(work, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sets a Shared field of LibraryUtil and clears its caches, so the library folder is read anew.
    ''' </summary>
    Private Shared Function SetLibraryUtil(ByVal name As String, ByVal value As Object) As Object
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static
        Dim field As FieldInfo = GetType(LibraryUtil).GetField(name, flags)
        Dim old As Object = field.GetValue(Nothing)
        field.SetValue(Nothing, value)
        GetType(LibraryUtil).GetField("_EnergyLibraryList", flags).SetValue(Nothing, Nothing)
        GetType(LibraryUtil).GetField("_DisabledLibraryFilesList", flags).SetValue(Nothing, Nothing)
        Return old
    End Function

End Class
