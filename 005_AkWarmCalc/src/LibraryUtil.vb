Imports System.IO
Imports System.Net

''' <summary>
''' Information and logic for dealing with collections of libraries that contain
''' all the databases of energy-related information used for calculations.
''' </summary>
''' <remarks>
''' <para>
''' The energy libraries are kept in a folder called LibraryFiles within the folder
''' that AkWarm itself is in. Each file is named for the date on which that
''' energy library was published.
''' </para>
''' <para>
''' There are utilities here to look for new library files on a web site and
''' download them to this copy of AkWarm.
''' </para>
''' </remarks>
Public Class LibraryUtil
    ''' <summary>
    ''' Folder named LibraryFiles next to the application; EnergyLibraryList scans it,
    ''' DownloadLibraryFile writes only into it, and the disabled list file is kept there too.
    ''' </summary>
    Friend Shared EnergyLibraryPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "LibraryFiles")

    ''' <summary>
    ''' Information about an individual EnergyLibraryInfo.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class EnergyLibraryInfo
        Implements IComparable

        ''' <summary>
        ''' Holds the full path given to the constructor; LibDate, Title and CompareTo all derive
        ''' from it, so the name without extension must parse as a date.
        ''' </summary>
        Private mFileName As String
        'by convention, the library file is named for the date on which it was published.

        Private mDisabled As Boolean = False
        ''' <summary>
        ''' Until BestAvailableLibrary assigns it, this holds the enum's zero value, LibMatch.Exact.
        ''' </summary>
        Private mMatchQuality As LibMatch

        ''' <summary>
        ''' The path is stored as given; nothing checks that the file exists or that its name parses
        ''' until LibDate is read.
        ''' </summary>
        Public Sub New(ByVal fullPath As String)
            Me.mFileName = fullPath
        End Sub
        ''' <summary>
        ''' Full path+name of the library file;
        ''' read-only because it's set when the library is found.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property FileName() As String
            Get
                Return mFileName
            End Get
        End Property

        ''' <summary>
        ''' Date at which this library file was published.
        ''' </summary>
        ReadOnly Property Title() As String
            Get
                ' Formats LibDate with the current culture's short date pattern, so the text can
                ' differ between machines while the date does not.
                Return FormatDateTime(Me.LibDate, DateFormat.ShortDate)
            End Get
        End Property

        ''' <summary>
        ''' Publication date of this library, taken from the file name.
        ''' </summary>
        ReadOnly Property LibDate() As DateTime
            Get
                ' Parsed again on every read with the current culture; a name that is not a
                ' recognizable date throws FormatException here and in every caller that compares
                ' dates, such as BestAvailableLibrary.
                Return DateTime.Parse(Path.GetFileNameWithoutExtension(FileName), Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>
        ''' A file is disabled when it is listed in the disabled library file list.
        ''' Disabled files are left out of the libraries list unless they are asked for,
        ''' since they're just confusing to the user.
        ''' </summary>
        Property IsDisabled() As Object
            Get
                Return mDisabled
            End Get
            Set(ByVal value As Object)
                mDisabled = value
            End Set
        End Property

        ''' <summary>
        ''' When the user asks for a specific library date, we try and match the request. Something
        ''' will always match. It might not match exactly. The use of the returned library then
        ''' is an enhancement of the reports to explain to them which library was used and why.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property MatchQuality() As LibMatch
            Get
                ' EnergyLibraryList hands out the same cached objects on every call, so this value
                ' stays from the last BestAvailableLibrary call until the list is rebuilt.
                Return mMatchQuality
            End Get
            Set(ByVal value As LibMatch)
                mMatchQuality = value
            End Set
        End Property

        'Implementing IComparable allows us to sort a collection of EnergyLibraryInfo's
        ' just by calling its .Sort method.
        'Returns a signed number indicating the relative values of this instance and a specified object.
        'Less than zero: This instance is less than value.
        'Zero: This instance is equal to value.
        'Greater than zero: This instance is greater than value.
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            ' Compares full paths as culture-sensitive text; all libraries share one folder, so
            ' only the file names decide the order, and List.Sort yields date order only when the
            ' names sort that way as text.
            Dim objEnergyLibraryInfo As EnergyLibraryInfo = obj
            'do the usual filename order here
            Return Me.FileName.CompareTo(objEnergyLibraryInfo.FileName)
        End Function

    End Class

    ''' <summary>
    ''' Cache of every scanned library, disabled ones included; Nothing means the folder must be
    ''' rescanned, which DownloadLibraryFile and the DisabledLibraryFilesList setter force by
    ''' clearing it.
    ''' </summary>
    Private Shared _EnergyLibraryList As List(Of EnergyLibraryInfo) = Nothing

    ''' <summary>
    ''' Returns all the library files available to this copy of AkWarm.
    ''' </summary>
    ''' <remarks>
    ''' Library files last written before 3/10/2009 are ignored and not reported in this collection.
    ''' </remarks>
    Public Shared Function EnergyLibraryList(Optional ByVal IncludeDisabled As Boolean = False) As List(Of EnergyLibraryInfo)
        ' The folder is scanned only on the first call after the cache is cleared; later calls
        ' reuse the same list and the same EnergyLibraryInfo objects.
        If _EnergyLibraryList Is Nothing Then
            Dim myDirectory As New DirectoryInfo(EnergyLibraryPath)
            'only look at files newer than 3/10/09            
            Dim threshFileDate As New DateTime(2009, 3, 10)
            ' Only .lib files directly in the folder are read; subfolders are not searched, and a
            ' missing folder makes GetFiles throw DirectoryNotFoundException.
            Dim aryFiles As FileInfo() = myDirectory.GetFiles("*.lib")

            Dim objEnergyLibrary As EnergyLibraryInfo
            Dim listLibraries As New List(Of EnergyLibraryInfo)
            For Each file As FileInfo In aryFiles
                'only include files that meet their basic criteria
                If file.LastWriteTime >= threshFileDate Then
                    'the library date comes from the name, not the modified date.
                    objEnergyLibrary = New LibraryUtil.EnergyLibraryInfo(file.FullName)

                    'check to see if this is a disabled file and set the IsDisabled
                    'flag appropriately.
                    If DisabledLibraryFilesList.Contains(file.Name) Then
                        ' The test uses the bare file name with extension, and List.Contains is
                        ' case-sensitive, so entries in the disabled file must match that exact
                        ' spelling.
                        objEnergyLibrary.IsDisabled = True
                    End If

                    listLibraries.Add(objEnergyLibrary)
                End If 'file.LastWriteTime >= threshdate     
            Next 'each file

            'sort by file name
            listLibraries.Sort()
            ' Disabled entries stay in the cache so that both forms of the result come from one
            ' scan.
            _EnergyLibraryList = listLibraries
        End If

        If IncludeDisabled Then
            ' Returns the cached list itself, so a caller that adds, removes or re-sorts items
            ' changes what later calls see.
            Return _EnergyLibraryList
        Else 'don't include disabled libraries in the list -- the FindAll call does this
            ' FindAll builds a new list on each call, but its items are the cached objects, so
            ' property changes made on them are shared.
            Return _
                _EnergyLibraryList.FindAll( _
                Function(x As EnergyLibraryInfo) x.IsDisabled = False)
        End If

    End Function

    ''' <summary>
    ''' Convenience function for finding the newest energy library.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Shared Function NewestEnergyLibrary() As EnergyLibraryInfo
        ' Last item of the enabled list in file-name order; with no enabled libraries, Last throws
        ' InvalidOperationException.
        Return EnergyLibraryList().Last
    End Function

    ''' <summary>
    ''' Compares the given library date with the available libraries and returns
    ''' True if this is the newest library available. 	
    ''' </summary>
    ''' <param name="LibraryDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Shared Function IsNewestLibrary(ByVal LibraryDate As DateTime) As Boolean

        ' True only when the date equals the newest enabled library's parsed date exactly, time of
        ' day included; an empty list throws as in NewestEnergyLibrary.
        Return LibraryDate = EnergyLibraryList().Last.LibDate

    End Function


    ''' <summary>
    ''' Given a requested libraryDate, find the best installed library to use. 
    ''' </summary>
    ''' <param name="RequestedLibraryDate"></param>
    ''' <param name="AkWarmVersion"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' The best available library is defined as:
    ''' 1) If an exact match cannot be found for the requested date, then return the first library 
    ''' newer than the requested date.
    ''' 2) If the requested date is newer than any library, return the newest library.
    ''' There is a special case built in here: reports from AkWarm 1 that request the
    ''' library of 2-9-2009 get the library of 3-13-2009 instead. 
    ''' </remarks>
    Shared Function BestAvailableLibrary(ByVal RequestedLibraryDate As DateTime, _
           ByVal AkWarmVersion As String) As EnergyLibraryInfo

        ' Only enabled libraries take part, so a disabled library is never returned, even for an
        ' exact date.
        Dim libraryList As List(Of EnergyLibraryInfo) = EnergyLibraryList()
        Dim objEnergyLibrary As EnergyLibraryInfo

        'Start with the special case for 2-9-2009; AkWarm 1 reports get the 2009-03-13
        'library instead. This is a match that isn't exact, so we show it as such.
        If RequestedLibraryDate = #2/9/2009# And Mid(AkWarmVersion, 1, 1) = "1" Then
            'the substitute may be disabled or missing; then the general rules below apply
            objEnergyLibrary = libraryList.Find( _
                Function(x As EnergyLibraryInfo) x.LibDate = #3/13/2009#)
            ' Reached whenever Mid returns a first character of 1, so version strings such as 1.2
            ' and 10.0 both take this path; the quality is written onto the shared cached object.
            If objEnergyLibrary IsNot Nothing Then
                objEnergyLibrary.MatchQuality = LibMatch.BestButNotExact
                Return objEnergyLibrary
            End If
        End If

        'if this requested date is newer than any library we have, return the
        'last library 
        If RequestedLibraryDate > libraryList.Last.LibDate Then
            ' Last is the newest only because the list is sorted by name; with installed libraries
            ' L1 < L2 and a request later than L2, L2 comes back marked RequestedIsNewer.
            libraryList.Last.MatchQuality = LibMatch.RequestedIsNewer
            Return libraryList.Last
        End If

        'if we're here then we KNOW it's within the range available. But is there an 
        'exact match?
        objEnergyLibrary = libraryList.Find( _
            Function(x As EnergyLibraryInfo) x.LibDate = RequestedLibraryDate)
        ' Example with installed L1 < L2 < L3 and a request between L1 and L2: Find returns
        ' Nothing, the loop skips L1 and returns L2 marked BestButNotExact; a request earlier than
        ' L1 returns L1.
        If objEnergyLibrary Is Nothing Then
            'if not, then we need to find the next newer library
            For Each EnergyLibrary As EnergyLibraryInfo In libraryList
                'because we are checking every successively newer library file, 
                ' once one comes up thats newer, we know it's the best match.
                If EnergyLibrary.LibDate > RequestedLibraryDate Then
                    ' The first later library wins because the list is in ascending name order;
                    ' the loop relies on that order matching date order.
                    EnergyLibrary.MatchQuality = LibMatch.BestButNotExact
                    Return EnergyLibrary
                End If
            Next
            'this had better be returning something, but for some tests, it may not because
            'one has not yet been included that date. In that case bail gracefully.
            libraryList.Last.MatchQuality = LibMatch.BestButNotExact
            Return libraryList.Last

        Else
            'return the exact version.
            objEnergyLibrary.MatchQuality = LibMatch.Exact
            ' Exact means the parsed file date equals the requested DateTime, time part included.
            Return objEnergyLibrary
        End If

    End Function

    ''' <summary>
    ''' Enumerator for a match on library date. Note that the order matters here!
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum LibMatch
        ''' <summary>
        ''' Declaration order fixes the values Exact = 0, RequestedIsNewer = 1, BestButNotExact = 2;
        ''' moving a member changes its number and the default MatchQuality.
        ''' </summary>
        Exact
        RequestedIsNewer
        BestButNotExact
    End Enum

    ''' <summary>
    ''' Declared without a return type, so it returns Object; the result is Nothing when no enabled
    ''' library has exactly that date, since disabled libraries are filtered out first.
    ''' </summary>
    Shared Function GetEnergyLibraryInfo(ByVal LibDateToMatch As DateTime)
        Return _
            LibraryUtil.EnergyLibraryList().Find( _
            Function(x As EnergyLibraryInfo) x.LibDate = LibDateToMatch)
    End Function

    ''' <summary>
    ''' Loads the remote text file from the originating source and returns a list of all the
    ''' libraries named there that aren't installed. Installed libraries that need a newer
    ''' version of AkWarm are put on the disabled list.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' The remote folder holds Library_Info.txt, which has one library per line:
    ''' the library file name, like 20090325.lib, and optionally the minimum version of
    ''' AkWarm needed to run the file, separated by tabs or spaces.
    ''' Lines starting with # are comments.
    ''' </remarks>
    Shared Function CheckForUpdates(ByVal WebUpdatesURL As String, _
           Optional ByVal PromptBeforeChanges As Boolean = False) As List(Of String)

        ' First column of the current line; it is matched against installed file names exactly as
        ' written, extension included.
        Dim libNameFoundOnWeb As String
        'this list contains the newest libraries that we don't actually have.
        Dim listNewerLibraries As New List(Of String)
        ' Installed libraries that the web list marks as needing a newer application version; this
        ' list is merged with the stored disabled list at the end.
        Dim listNewDisabledLibraries As New List(Of String)

        Dim remoteLibStream As Stream
        Dim wc As New System.Net.WebClient
        ' With BaseAddress set, the relative names passed to OpenRead and DownloadFile are
        ' resolved against WebUpdatesURL.
        wc.BaseAddress = WebUpdatesURL
        'retrieve the metadata from the remote server
        Try
            remoteLibStream = wc.OpenRead("Library_Info.txt")
        Catch ex As Exception
            ' Any failure to reach the server returns an empty list before the disabled list is
            ' touched, so the stored state stays as it was.
            Return listNewerLibraries
        End Try
        Dim r As New StreamReader(remoteLibStream)
        Try
            Dim line As String

            ' start with the collection of all library files we have ...
            Dim installedLibraryFiles As List(Of EnergyLibraryInfo) = EnergyLibraryList(True)
            '( .IsDisabled used below as each potential file is checked )

            '...then look at each file named in the download file and see if 
            'it is in our collection of installed library files.
            Dim delimiters() As Char = {vbTab, " "}

            Dim lineParts() As String
            ' EndOfStream becomes True at the end of the stream, which ends the loop.
            Do While (Not r.EndOfStream)
                line = r.ReadLine
                ' Blank lines and lines whose very first character is # are skipped; a # after leading
                ' spaces does not make a comment.
                If Trim(line) <> "" AndAlso line(0) <> "#" Then 'it's a line with real stuff on it
                    ' RemoveEmptyEntries lets runs of tabs and spaces act as one separator.
                    lineParts = line.Split(delimiters, StringSplitOptions.RemoveEmptyEntries)
                    ' col[0] is the name of the library to download or delete, like 20090313.lib
                    libNameFoundOnWeb = lineParts(0)

                    ' col[1] is the min version needed to run the file; assume current version if not present.
                    Dim reqdVersion As String
                    If lineParts.Count > 1 Then
                        reqdVersion = lineParts(1)
                    Else
                        ' With no version column the required version equals the running one, so the
                        ' library always counts as runnable.
                        reqdVersion = My.Application.Info.Version.ToString
                    End If

                    If IsRunnableVersion(reqdVersion) Then 'it's good to run with this version of AkWarm
                        ' A runnable library that is already installed, enabled or disabled, is
                        ' ignored; only names with no installed file are returned for download.
                        If installedLibraryFiles.Find(Function(x As EnergyLibraryInfo) Path.GetFileName(x.FileName) = libNameFoundOnWeb) Is Nothing Then
                            listNewerLibraries.Add(libNameFoundOnWeb)
                        End If
                    Else
                        'here, we've encountered a library that should be disabled because it
                        'requires a newer version to run.
                        Dim disabledLibrary As EnergyLibraryInfo = _
                            installedLibraryFiles.Find(Function(x As EnergyLibraryInfo) _
                            Path.GetFileName(x.FileName) = libNameFoundOnWeb)
                        ' A library that needs a newer version but is not installed is neither
                        ' returned nor disabled.
                        If Not disabledLibrary Is Nothing Then
                            listNewDisabledLibraries.Add(libNameFoundOnWeb)
                        End If
                    End If

                End If 'line <> ""
            Loop
        Finally
            'all done with the downloaded file
            r.Close()
            remoteLibStream.Close()
            wc.Dispose()
        End Try

        ' The prompt only shows messages; afterwards the newly marked libraries are added to the
        ' disabled list either way, keeping every earlier entry, and the library cache is cleared.
        If PromptBeforeChanges Then
            For Each libFile As String In listNewDisabledLibraries
                ' Only libraries not already on the stored disabled list get a message, so each
                ' withdrawal is announced once.
                If Not DisabledLibraryFilesList.Contains(libFile) Then
                    MsgBox("SOLNORIA has withdrawn the AkWarm energy library, " & libFile & _
                           ". It will be disabled in AkWarm.", , "Akwarm Energy Library Updates")
                End If
            Next
        End If

        'update the disabled library list.
        For Each libFile As String In DisabledLibraryFilesList
            If Not listNewDisabledLibraries.Contains(libFile) Then listNewDisabledLibraries.Add(libFile)
        Next
        DisabledLibraryFilesList = listNewDisabledLibraries

        'and done
        Return listNewerLibraries

    End Function

    ''' <summary>
    ''' True when the running version is at least the dotted version given, each part compared as a number.
    ''' </summary>
    Private Shared Function IsRunnableVersion(ByVal reqdVersion As String) As Boolean
        Dim current As Version = My.Application.Info.Version
        Dim currentParts() As Integer = {current.Major, current.Minor, current.Build, current.Revision}
        Dim reqdParts() As String = reqdVersion.Split("."c)
        For i As Integer = 0 To Math.Min(reqdParts.Length, currentParts.Length) - 1
            Dim reqdPart As Integer
            If Not Integer.TryParse(reqdParts(i), reqdPart) Then
                Return reqdVersion <= current.ToString
            End If
            If reqdPart <> currentParts(i) Then
                Return reqdPart < currentParts(i)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Downloads one named file into the library folder and returns True; any failure, including a
    ''' name that would land outside that folder, returns False instead of throwing.
    ''' </summary>
    Shared Function DownloadLibraryFile(ByVal WebUpdatesURL As String, ByVal FileName As String) As Boolean

        Dim wc As New WebClient
        wc.BaseAddress = WebUpdatesURL
        Try
            ' GetFullPath resolves .. parts, so a name such as ..\x.lib resolves to the parent
            ' folder and fails the test below.
            Dim localPath As String = Path.GetFullPath(Path.Combine(EnergyLibraryPath, FileName))
            Dim libraryFolder As String = Path.GetFullPath(EnergyLibraryPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
            ' The file's folder must be exactly the library folder, compared without regard to
            ' case; names containing subfolders are refused too.
            If Not String.Equals(Path.GetDirectoryName(localPath), libraryFolder, StringComparison.OrdinalIgnoreCase) Then
                Return False
            End If
            wc.DownloadFile(FileName, localPath)
            ' Clearing the cache makes the next EnergyLibraryList call rescan the folder and
            ' include the new file.
            _EnergyLibraryList = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Plain-text list inside EnergyLibraryPath with one library file name per line.
    ''' </summary>
    Friend Shared DisabledLibrariesListFilename As String = "DisabledLibraries.txt"
    ''' <summary>
    ''' Disabled libraries are those library files that are known to have bad information 
    ''' or that should not be available as selections.
    ''' This is a straight-up list of libraries whose filename is known to be on the disabled list.
    ''' We disable libraries in two ways -- by adding to this list manually, and automatically
    ''' when a library on the web requires a newer version of AkWarm.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private Shared Property DisabledLibraryFilesList() As List(Of String)
        Get
            ' Read once and cached; a missing or unreadable file gives an empty list, so no
            ' library is disabled.
            If _DisabledLibraryFilesList Is Nothing Then
                Try
                    _DisabledLibraryFilesList = File.ReadAllLines(Path.Combine(EnergyLibraryPath, DisabledLibrariesListFilename)).ToList
                Catch ex As Exception
                    _DisabledLibraryFilesList = New List(Of String)
                End Try
            End If

            Return _DisabledLibraryFilesList
        End Get
        Set(ByVal value As List(Of String))
            Try
                ' The in-memory list is replaced before the write, so it changes even if writing
                ' fails, while the library cache is cleared only after a successful write.
                _DisabledLibraryFilesList = value
                File.WriteAllLines(Path.Combine(EnergyLibraryPath, DisabledLibrariesListFilename), _DisabledLibraryFilesList.ToArray)
                _EnergyLibraryList = Nothing
            Catch ex As Exception
                ' Failures show a message box rather than throwing, so callers such as
                ' CheckForUpdates carry on.
                MsgBox("Couldn't update the list of disabled library files:" & vbNewLine & ex.Message)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Backing cache for DisabledLibraryFilesList; Nothing until the first read.
    ''' </summary>
    Private Shared _DisabledLibraryFilesList As List(Of String) = Nothing

End Class 'LibraryUtil
