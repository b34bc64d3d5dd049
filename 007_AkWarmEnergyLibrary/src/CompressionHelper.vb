Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Shared helpers that take a whole library stream and return a new MemoryStream positioned at its
''' start, so one helper's output can go straight into another.
''' </summary>
Public Module CompressionHelper

    Public Function GZipCompressLibrary(ByVal UncompressedStream As IO.Stream) As IO.MemoryStream
        '****************************************************************************************************************
        ' This subroutine compresses the memory stream using GZip compression, so we can save disk space. Mode is
        ' set to True so that stream remains open after compression.
        '****************************************************************************************************************

        Dim ms As New MemoryStream
        ' The third argument leaves ms open when gzs is disposed, so the compressed bytes can
        ' still be returned.
        Dim gzs As New GZipStream(ms, CompressionMode.Compress, True)
        ' Compression always covers the whole input from its first byte, whatever its current
        ' position, so the input must support seeking and Length.
        UncompressedStream.Seek(0, SeekOrigin.Begin)
        ' The upper bound is Length - 1, so an empty input gives a zero-length buffer and output
        ' holding only the gzip header and footer.
        Dim yaBuf(UncompressedStream.Length - 1) As Byte
        UncompressedStream.Read(yaBuf, 0, yaBuf.Length)
        ' Disposing gzs at End Using flushes the remaining compressed data and the gzip footer
        ' into ms, so ms must not be read before this block ends.
        Using gzs
            gzs.Write(yaBuf, 0, yaBuf.Length)
        End Using
        ms.Position = 0
        Return ms
    End Function

    Public Function GZipDecompressLibrary(ByVal CompressedStream As IO.Stream) As IO.MemoryStream
        '****************************************************************************************************************
        ' This subroutine decompresses the gzipped library file and returns a decompressed stream back to the subroutine
        ' that called it.
        '****************************************************************************************************************
        CompressedStream.Seek(0, SeekOrigin.Begin)
        ' The input is left open, so the caller still owns CompressedStream and must dispose it.
        Dim gzs As New GZipStream(CompressedStream, CompressionMode.Decompress, True)
        Dim br As New BinaryReader(gzs)
        ' ReadBytes returns fewer bytes if the data ends first, so reading repeats in blocks of
        ' 4,000,000 bytes until an empty block marks the end of the decompressed data.
        Dim msAll As New MemoryStream
        Dim yaChunk() As Byte = br.ReadBytes(4000000)
        Do While yaChunk.Length > 0
            msAll.Write(yaChunk, 0, yaChunk.Length)
            yaChunk = br.ReadBytes(4000000)
        Loop
        Dim yaBuf() As Byte = msAll.ToArray()
        ' A MemoryStream built over an existing array starts at position 0 and cannot grow.
        Dim ms As New MemoryStream(yaBuf)
        Return ms
    End Function

    ''' <summary>
    ''' XOR with one key is its own inverse, so passing the output back through restores the input,
    ''' e.g. 65 Xor 30 = 95 and 95 Xor 30 = 65. Reading starts at the input's current position, not
    ''' at its start.
    ''' </summary>
    Public Function XorEncryptStream(ByVal UnencryptedStream As Stream) As MemoryStream
        '****************************************************************************************************************
        ' This subroutine XOR encryptes the energy library using the key inside the subroutine. The More secure version
        ' will accept the key as a passed parameter.
        '****************************************************************************************************************
        Dim ms As New MemoryStream
        Dim c As Integer
        Dim KEY As Byte = 30

        ' ReadByte gives 0 to 255, or -1 at end of stream, which ends the loop, so an empty input
        ' gives an empty result.
        Do
            c = UnencryptedStream.ReadByte()
            If c = -1 Then
                Exit Do
            End If

            'Encrypt te next byte in the stream by applying XOR with the key.
            ms.WriteByte(c Xor KEY)

        Loop

        'Return the Memory Stream positioned at the beginning.
        ms.Position = 0
        Return ms
    End Function


End Module
