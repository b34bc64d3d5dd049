Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports AkWarmEnergyLibrary.ALUT
Imports DataAttributes
Imports System.IO
Imports System.Xml.Serialization

<Serializable()>
Public Class Project : Inherits SmartObject
    Public Property Debug As String
    ''' <summary>
    ''' Stamped by SetToCurrent on every save and passed to HmInputs.UpgradeVersion when a file is
    ''' opened.
    ''' </summary>
    Public Property ModifiedVersionInfo As VersionInfo

    Public Property OriginalVersionInfo As VersionInfo
    Public Property FileName As String

    Public Property IsOfficial As Boolean
    ''' <summary>
    ''' PasswordId of the password behind the last official save; only an official save writes it.
    ''' </summary>
    Public Property OfficialRaterID As Integer

    Public Property FileCreationDate As DateTime
    Public Property LastSaveDate As DateTime
    ''' <summary>
    ''' Changes only on official saves, while LastSaveDate changes on every save.
    ''' </summary>
    Public Property LastSaveOfficialDate As DateTime

    Public Property Hm As Home

    ''' <summary>
    ''' A new project holds a new home with default inputs, both version infos stamped with the
    ''' running program and library, and today's creation date. Deserialization then overwrites
    ''' them with the saved values.
    ''' </summary>
    Public Sub New()
        Hm = New Home
        OriginalVersionInfo = New VersionInfo
        ModifiedVersionInfo = New VersionInfo
        FileCreationDate = Now()
    End Sub

    ''' <summary>
    ''' The extension is the lowercased text after the last dot, and anything but hm2 or hom throws.
    ''' Whichever reader runs, the project then records fname, upgrades its inputs and takes the
    ''' IsDirty snapshot, so a freshly opened project is not dirty.
    ''' </summary>
    Shared Function OpenFromFile(fname As String) As Project
        Dim ext As String = Split(fname, ".").Last.ToLower
        Dim result As Project = Nothing
        Select Case ext
            Case "hm2"
                Dim potentialResult As Project = DeserializeFromFile(fname)

                ' Each list keeps only its second half. Count / 2 is fractional and is rounded
                ' half-to-even into Integer, so 4 items keep 2 and 3 items keep 1. The device
                ' count is taken from each heater in turn and cut from that heater.
                Dim originalShCount As Integer = potentialResult.Hm.HmInputs.SpaceHeaters.Count / 2
                Dim originalDhwCount As Integer = potentialResult.Hm.HmInputs.DHWheaters.Count / 2

                potentialResult.Hm.HmInputs.SpaceHeaters.RemoveRange(0, originalShCount)
                For Each sh As Heater In potentialResult.Hm.HmInputs.SpaceHeaters
                    Dim originalUpgrCount As Integer = sh.UpgradeDevices.Count / 2
                    sh.UpgradeDevices.RemoveRange(0, originalUpgrCount)
                Next
                potentialResult.Hm.HmInputs.DHWheaters.RemoveRange(0, originalDhwCount)

                result = potentialResult

            Case "hom"
                result = OldFileDefs.ReadOldAkWarmFile(fname)

            Case Else
                Throw New ArgumentException(fname & " is not an AkWarm file.")
        End Select
        result.FileName = fname

        result.UpgradeVersion()

        result.UpdateLastSavedXML()

        Return result
    End Function

    ''' <summary>
    ''' Reverses ToByteArray: the bytes pass through XorEncryptStream, then GZipDecompressLibrary,
    ''' then XmlSerializer, and Finally closes the file and the last outStream.
    ''' </summary>
    Private Shared Function DeserializeFromFile(fname As String) As Project

        Dim inFs As FileStream = Nothing   'in file stream
        Dim outStream As MemoryStream = Nothing 'outstream
        Try
            Dim SerXML As New XmlSerializer(GetType(Project))
            inFs = New FileStream(fname, FileMode.Open, FileAccess.Read)

            Dim instream As Stream = inFs
            outStream = CompressionHelper.XorEncryptStream(instream)
            instream = outStream
            outStream = CompressionHelper.GZipDecompressLibrary(instream)
            instream = outStream

            Return CType(SerXML.Deserialize(instream), Project)
        Catch ex As Exception
            Throw ex
        Finally
            If inFs IsNot Nothing Then
                inFs.Close()
            End If
            If outStream IsNot Nothing Then
                outStream.Close()
            End If
        End Try
    End Function

    Private Sub UpgradeVersion()
        Me.Hm.HmInputs.UpgradeVersion(Me.ModifiedVersionInfo)
    End Sub

    Private mLastSavedProjectXML As String

    Public Sub UpdateLastSavedXML()
        mLastSavedProjectXML = Me.ToString()
    End Sub

    ''' <summary>
    ''' True once the ToString text differs from the snapshot that UpdateLastSavedXML took at open
    ''' or save; undoing the change makes it False again.
    ''' </summary>
    Public Function IsDirty() As Boolean
        Return IIf(Not Me.ToString() = mLastSavedProjectXML, True, False)
    End Function


    ''' <summary>
    ''' Saves unofficially, and a non-.hm2 extension on fname is replaced, so FileName can differ
    ''' from fname afterwards.
    ''' </summary>
    Public Function SaveToFile(fname As String) As Boolean
        FileName = fname
        Return SaveToFile()
    End Function

    Public Function SaveToFile() As Boolean
        Return SaveToFile(False)
    End Function
    ''' <summary>
    ''' Returns False, writing nothing and leaving IsOfficial unchanged, when an official save is
    ''' asked for with an unknown password or one lacking OfficialRating; otherwise it writes and
    ''' returns True.
    ''' </summary>
    Public Function SaveToFile(AttemptOfficial As Boolean, Optional pwd As String = "") As Boolean
        Dim oPass As Password


        ' Example: house.hom is saved as house.hm2, leaving the old-format file untouched.
        If Not (System.IO.Path.GetExtension(FileName).ToLower = ".hm2") Then
            FileName = System.IO.Path.ChangeExtension(FileName, ".hm2")
        End If

        If AttemptOfficial Then

            ' The comparison ignores surrounding spaces and letter case, and when records share a
            ' password the first one wins.
            oPass = (From r In EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of Password)()
                Where r.Password.Trim.ToUpper = pwd.Trim.ToUpper()).FirstOrDefault

            If oPass Is Nothing Then
                Return False
            End If

            If Not oPass.OfficialRating Then
                Return False
            End If

            OfficialRaterID = oPass.PasswordId
            Me.IsOfficial = True

            mChangedToUnofficial = False
        Else
            ' True when this unofficial save demotes a project that was official.
            mChangedToUnofficial = IIf(Me.IsOfficial, True, False)
            Me.IsOfficial = False

        End If

        ' Results are refreshed before serializing so that the file holds results matching its
        ' inputs.
        Hm.ImpResults.RefreshFromUserInputs(Me.Hm.HmInputs)


        ' The version and dates are stamped before SerializeToFile so that they are written into
        ' the file.
        ModifiedVersionInfo.SetToCurrent()
        Me.LastSaveDate = Now()
        If (Me.IsOfficial) Then
            Me.LastSaveOfficialDate = Now()
        End If
        SerializeToFile()
        ' Taken after writing, so IsDirty stays False until the next change.
        UpdateLastSavedXML()
        Return True
    End Function

    Private Sub SerializeToFile()

        Dim outFs As System.IO.FileStream = Nothing   'out file stream
        Try

            outFs = New System.IO.FileStream(FileName, System.IO.FileMode.Create)
            Dim output As Byte() = ToByteArray()
            outFs.Write(output, 0, output.Length)

        Catch ex As Exception
            Throw ex
        Finally
            If outFs IsNot Nothing Then
                outFs.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Builds the file bytes as XML, then GZip, then XorEncryptStream, the reverse of
    ''' DeserializeFromFile. stream is reassigned at each stage, so Finally closes only the last
    ''' one.
    ''' </summary>
    Public Function ToByteArray() As Byte()
        Dim reader As IO.StreamWriter = Nothing
        Dim stream As New IO.MemoryStream()
        Try


            'STEPWISE SERIALIZATION
            Dim SerXML As New XmlSerializer(Me.GetType)
            reader = New IO.StreamWriter(stream)
            SerXML.Serialize(reader, Me)

            'STEPWISE GZIP COMPRESSION
            Dim instream As IO.Stream = stream
            stream = CompressionHelper.GZipCompressLibrary(instream)
            instream = stream
            stream = CompressionHelper.XorEncryptStream(instream)
            Return stream.ToArray

        Catch ex As Exception
            Throw ex
        Finally
            If Not reader Is Nothing Then
                reader.Close()
            End If
            If Not stream Is Nothing Then
                stream.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' False after an official save and True after an unofficial save of an official project; a
    ''' rejected official attempt leaves it unchanged.
    ''' </summary>
    Private mChangedToUnofficial As Boolean
    Public ReadOnly Property ChangedToUnofficial As Boolean
        Get
            Return mChangedToUnofficial
        End Get
    End Property
End Class
