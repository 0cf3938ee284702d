Option Strict On
Option Explicit On

''' <summary>
''' Represents a bitmap image and its window handle
''' </summary>
Friend NotInheritable Class ImageEntry
    Public Handle As IntPtr
    Public Image As Bitmap

    ''' <summary>
    ''' Stores both as given; a zero handle or Nothing image is accepted.
    ''' </summary>
    Public Sub New(ByVal windowHandle As IntPtr, ByVal imageBitmap As Bitmap)
        Handle = windowHandle
        Image = imageBitmap
    End Sub
End Class
