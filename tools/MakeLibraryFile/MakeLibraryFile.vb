Imports System.IO
Imports AkWarmEnergyLibrary

''' <summary>
''' Build step (see Directory.Build.targets): turns an energy library's XML into the .lib file
''' that the program loads, gzipped and then XOR-ed by the library's own CompressionHelper, the
''' form EnergyLibraryXmlFactory.LoadFromCache reads.
''' Usage: MakeLibraryFile library.xml LibraryFiles/yyyy-MM-dd.lib
''' </summary>
Module MakeLibraryFile
    Sub Main(ByVal args() As String)
        Using xml As New FileStream(args(0), FileMode.Open, FileAccess.Read)
            Dim packed As MemoryStream = CompressionHelper.XorEncryptStream(CompressionHelper.GZipCompressLibrary(xml))
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(args(1))))
            File.WriteAllBytes(args(1), packed.ToArray())
        End Using
    End Sub
End Module
