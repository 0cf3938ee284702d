Imports System.IO

Namespace SolroRa.Controls.DriveDetection

    Public Class DriveDetectorEventArgs
        Inherits EventArgs

        ''' <summary>The drive's name as DriveInfo gives it (C:\ on Windows, the mount point under Mono).</summary>
        Public Property Drive As String
        Public Property Cancel As Boolean

        Public Sub New(ByVal drive As String)
            Me.Drive = drive
        End Sub
    End Class

    ''' <summary>
    ''' Reports removable drives that arrive or are removed. There are no device messages outside
    ''' Windows, so the mounted drives (DriveInfo) are compared on a timer of the owner's thread.
    ''' QueryRemove would come before a removal that can be refused; a mount list cannot tell that in
    ''' advance, so it is never raised here.
    ''' </summary>
    Public Class DriveDetector
        Implements IDisposable

        Public Event DeviceArrived As EventHandler(Of DriveDetectorEventArgs)
        Public Event DeviceRemoved As EventHandler(Of DriveDetectorEventArgs)
        Public Event QueryRemove As EventHandler(Of DriveDetectorEventArgs)

        Private WithEvents _timer As New Timer With {.Interval = 1000}
        Private _known As HashSet(Of String)
        Private ReadOnly _owner As Control

        Public Sub New(ByVal owner As Control)
            _owner = owner
            _known = RemovableDrives()
            _timer.Start()
        End Sub

        Private Shared Function RemovableDrives() As HashSet(Of String)
            Dim found As New HashSet(Of String)
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Try
                    If d.DriveType = DriveType.Removable AndAlso d.IsReady Then found.Add(d.Name)
                Catch ex As IOException
                    ' A drive that vanished while being read counts as gone.
                End Try
            Next
            Return found
        End Function

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            Dim now As HashSet(Of String) = RemovableDrives()
            Dim before As HashSet(Of String) = _known
            _known = now
            For Each d As String In before.Except(now)
                RaiseEvent DeviceRemoved(Me, New DriveDetectorEventArgs(d))
            Next
            For Each d As String In now.Except(before)
                RaiseEvent DeviceArrived(Me, New DriveDetectorEventArgs(d))
            Next
        End Sub

        ''' <summary>Offered every window message of the owner; Windows device messages never come outside Windows.</summary>
        Public Sub WndProc(ByRef m As Message)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub
    End Class

End Namespace
