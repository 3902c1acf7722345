Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Byte helpers for ResourceArchive: gzip packing of its header, body and entries, and writing the
''' finished file.
''' </summary>
Public NotInheritable Class ChecksumUtil

    Public Shared Function GZipCompress(ByVal data() As Byte) As Byte()
        Dim output As New MemoryStream
        ' The gzip stream must be closed before reading the output, so its footer is written.
        Using zip As New GZipStream(output, CompressionMode.Compress, True)
            zip.Write(data, 0, data.Length)
        End Using
        Return output.ToArray
    End Function

    Public Shared Function GZipDecompress(ByVal data() As Byte) As Byte()
        Using zip As New GZipStream(New MemoryStream(data), CompressionMode.Decompress)
            Dim output As New MemoryStream
            zip.CopyTo(output)
            Return output.ToArray
        End Using
    End Function

    ''' <summary>
    ''' Replaces the file at path with exactly these bytes.
    ''' </summary>
    Public Shared Sub WriteBytes(ByVal path As String, ByVal bytes() As Byte)
        File.WriteAllBytes(path, bytes)
    End Sub
End Class
