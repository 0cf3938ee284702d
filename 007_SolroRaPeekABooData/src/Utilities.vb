#Region " Imports "

Imports System.Drawing.Bitmap
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

#End Region

Friend Module Utilities

#Region " API "
    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point to match LPTStr.
    ''' </summary>
    Public Declare Auto Function GetShortPathName Lib "kernel32.dll" Alias "GetShortPathName" ( _
        <MarshalAs(UnmanagedType.LPTStr)> ByVal path As String, _
        <MarshalAs(UnmanagedType.LPTStr)> ByVal shortPath As StringBuilder, _
        ByVal shortPathLength As Integer) As Integer
#End Region

#Region " Convert table Values to Image "
    ''' <summary>
    ''' Convert ByteArray to Image object.
    ''' </summary>
    ''' <param name="bytes">Represent byte array with Image data.</param>
    ''' <param name="contentType">Represent the content type of the Image data.</param>
    ''' <returns>Image object.</returns>
    Friend Function ConvertByteArrayToImage(ByVal bytes() As Byte, ByVal contentType As String) As System.Drawing.Image
        Dim img As System.Drawing.Image = Nothing

        ' An empty array returns Nothing without decoding. The array itself must not be
        ' Nothing.
        If bytes.Length > 0 Then
            Using memStream As New MemoryStream(bytes, 0, bytes.Length)
                memStream.Write(bytes, 0, bytes.Length)
                ' Reset to the start so the decoder reads from the first byte, since the write
                ' leaves the position at the end.
                memStream.Position = 0

                Try
                    ' The content type is matched without regard to case. Any other type, or a
                    ' decode error, leaves the result Nothing.
                    Select Case contentType.ToLower
                        Case "image/x-icon"
                            img = New Drawing.Bitmap(memStream)
                        Case "image/gif", "image/jpeg"
                            Using loaded As Drawing.Image = System.Drawing.Image.FromStream(memStream, True)
                                img = New Drawing.Bitmap(loaded)
                            End Using
                    End Select
                Catch ex As Exception

                End Try
            End Using
        Else
            Return Nothing
        End If

        Return img
    End Function

    ''' <summary>
    ''' Convert Image to ByteArray.
    ''' </summary>
    ''' <param name="imageToConvert">Represent Image object for convert.</param>
    ''' <param name="formatOfImage">Represent the format to save the Image in.</param>
    ''' <returns>Byte array with Image data.</returns>
    Friend Function ConvertImageToByteArray(ByVal imageToConvert As System.Drawing.Image, ByVal formatOfImage As System.Drawing.Imaging.ImageFormat) As Byte()
        Try
            If Not imageToConvert Is Nothing Then
                Using MemoryStream As New MemoryStream
                    imageToConvert.Save(MemoryStream, formatOfImage)
                    ' ToArray returns only the bytes written, not the stream's whole internal
                    ' buffer.
                    Return MemoryStream.ToArray
                End Using
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' A failed save returns Nothing, the same as a Nothing image.
            Return Nothing
        End Try
    End Function
#End Region

    Function GetShortName(ByVal sLongFileName As String) As String
        ' The buffer capacity is passed as its size. If the short path is longer, the API
        ' returns the needed length and does not fill the buffer.
        Dim lpszShortPath As StringBuilder = New System.Text.StringBuilder(255)

        ' Call the GetshortPathName function.
        GetShortPathName(sLongFileName, lpszShortPath, lpszShortPath.Capacity)

        'Return the short path
        Return lpszShortPath.ToString()
    End Function

End Module ' Utilities
