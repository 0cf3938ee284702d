' Detects whether Windows is older than major version 6 and whether the current user is in the
' Administrators role. It also sends a message to a button after switching it to system drawing,
' and relaunches the program through the shell's runas verb.
Imports System.Runtime.InteropServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Security.Principal

Friend Module ElevationHelper

    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lParam As String) As Integer

    Public Function IsPreVista() As Boolean
        Return Environment.OSVersion.Version.Major < 6
    End Function

    Public Function IsAdministrator() As Boolean
        Dim id As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim principal As WindowsPrincipal = New WindowsPrincipal(id)
        Return principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    Public Sub ShowShieldIcon(ByRef b As Button)
        With b
            .FlatStyle = FlatStyle.System
            SendMessage(b.Handle.ToInt32, &H160C, 0, -1)
        End With
    End Sub

    Public Sub RestartElevated()
        Dim Psi As ProcessStartInfo = New ProcessStartInfo()
        Psi.UseShellExecute = True
        Psi.WorkingDirectory = Environment.CurrentDirectory
        Psi.FileName = Application.ExecutablePath
        Psi.Verb = "runas"
        Try
            ' Shell execute is needed for a verb to apply. If the launch throws, for example when
            ' the user declines the elevation prompt, the method returns and the current instance
            ' keeps running.
            Process.Start(Psi)
        Catch ex As Exception
            Return
        End Try
        ' The program exits only after the new process has started, so it is never left with
        ' neither instance running.
        Application.Exit()
    End Sub

End Module
