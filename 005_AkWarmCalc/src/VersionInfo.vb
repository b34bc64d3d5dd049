<Serializable()> _
Public Class VersionInfo
    Inherits SmartObject

    Public AppName As String
    Public AppVersion As String
    Public AkWarmCalcVersion As String
    Public LibraryVersion As DateTime

    ''' <summary>
    ''' Each new instance is stamped with the running application and library versions.
    ''' Deserialization then overwrites them with the saved values.
    ''' </summary>
    Public Sub New()
        SetToCurrent()
    End Sub

    Public Sub SetToCurrent()
        Me.AppName = My.Application.Info.AssemblyName
        Me.AppVersion = My.Application.Info.Version.ToString
        ' Reads the version from the assembly's full name ("Name, Version=a.b.c.d, ...") by taking
        ' the second comma-separated part and then the text after "=".
        Me.AkWarmCalcVersion = Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(1).Split("="c)(1)
        Me.LibraryVersion = EnergyUtil.EnergyLibraryVersion()
    End Sub

    Public Function SortableAkWarmCalcVersion() As String
        Dim parts() As String = Me.AkWarmCalcVersion.Split("."c)
        Dim i As Integer
        Dim ans As String = ""
        For i = 0 To UBound(parts)
            ans &= IIf(Len(parts(i)) = 1, "0" & parts(i), Left(parts(i), 2))
        Next i

        ans &= New String("0"c, 8 - Len(ans))
        Return ans
    End Function

End Class
