Imports System.IO
Imports System.IO.Compression
Imports System.Text

''' <summary>
''' Text kept compressed as GZip in Base64, so it can be stored in text files and fields. Nothing
''' or empty text stays empty both ways.
''' </summary>
Public NotInheritable Class Compress
    Public Shared Function StringCompress(ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Return String.Empty
        Using buffer As New MemoryStream
            Using zip As New GZipStream(buffer, CompressionMode.Compress)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(Text)
                zip.Write(bytes, 0, bytes.Length)
            End Using
            Return Convert.ToBase64String(buffer.ToArray)
        End Using
    End Function

    Public Shared Function StringDecompress(ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Return String.Empty
        Using zip As New GZipStream(New MemoryStream(Convert.FromBase64String(Text)), CompressionMode.Decompress)
            Using reader As New StreamReader(zip, Encoding.UTF8)
                Return reader.ReadToEnd
            End Using
        End Using
    End Function
End Class
