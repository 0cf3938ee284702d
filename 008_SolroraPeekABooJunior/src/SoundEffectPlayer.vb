' Plays named system sound events as work items. Each shared getter creates one SoundEffectPlayer
' per event name on first call and caches it. Execute then resolves that name through the registry
' to a sound file and plays it. The stored path may be absolute or relative to an expanded media
' folder. Failures of the caught exception kinds are swallowed, so an unresolvable sound stays
' silent.
Imports System.IO
Imports System.Media

Public NotInheritable Class SoundEffectPlayer
    Implements IWorkItem

    ''' <summary>
    ''' Event name placed between the registry key prefix and suffix; fixed at construction.
    ''' </summary>
    Private soundName As String
    Private Shared startSound As IWorkItem
    Private Shared exitSound As IWorkItem
    Private Shared alertSound As IWorkItem
    Private Shared warnSound As IWorkItem
    Private Shared errorSound As IWorkItem
    Private Shared osSound As IWorkItem
    ''' <summary>
    ''' Environment variables in the resource string are expanded once, when the class is first
    ''' used. The result serves only as a base folder for relative sound file names.
    ''' </summary>
    Private Shared ReadOnly mediaFolder As String = Environment.ExpandEnvironmentVariables(StringResources.GetString(910712800))

    Friend Sub New(ByVal eventName As String)
        soundName = eventName
    End Sub

    Public Sub Execute() Implements IWorkItem.Execute
        Try
            ' Playback is skipped entirely when the OS version description starts with the
            ' resource prefix.
            If Not My.Computer.Info.OSVersion.StartsWith(StringResources.GetString(910712710)) Then
                ' Reads the key's default value by passing Nothing as the value name. A missing
                ' key or a non-string value yields Nothing, and then nothing is played.
                Dim soundFile As String = TryCast(My.Computer.Registry.GetValue(StringResources.GetString(910712764) & soundName & StringResources.GetString(910712643), Nothing, Nothing), String)
                If soundFile IsNot Nothing Then
                    ' Falls back to the media folder only when the stored path does not exist as
                    ' given but does exist there. A bare file name such as a plain wave name is
                    ' one example.
                    If Not File.Exists(soundFile) AndAlso File.Exists(Path.Combine(mediaFolder, soundFile)) Then
                        soundFile = Path.Combine(mediaFolder, soundFile)
                    End If
                    If File.Exists(soundFile) Then
                        Using player As New SoundPlayer(soundFile)
                            player.Play()
                        End Using
                    End If
                End If
            End If
        Catch ex As IOException
        Catch ex As UriFormatException
        Catch ex As TimeoutException
        Catch ex As ArgumentException
        Catch ex As System.Security.SecurityException
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Repeated calls return the cached instance, so Execute can be queued many times without
    ''' building new players.
    ''' </summary>
    Public Shared Function GetStartSound() As IWorkItem
        If startSound Is Nothing Then
            startSound = New SoundEffectPlayer(StringResources.GetString(910712691))
        End If
        Return startSound
    End Function

    Public Shared Function GetExitSound() As IWorkItem
        If exitSound Is Nothing Then
            exitSound = New SoundEffectPlayer(StringResources.GetString(910712676))
        End If
        Return exitSound
    End Function

    Public Shared Function GetAlertSound() As IWorkItem
        If alertSound Is Nothing Then
            alertSound = New SoundEffectPlayer(StringResources.GetString(910712591))
        End If
        Return alertSound
    End Function

    Public Shared Function GetWarnSound() As IWorkItem
        If warnSound Is Nothing Then
            warnSound = New SoundEffectPlayer(StringResources.GetString(910712634))
        End If
        Return warnSound
    End Function

    Public Shared Function GetErrorSound() As IWorkItem
        If errorSound Is Nothing Then
            errorSound = New SoundEffectPlayer(StringResources.GetString(910712610))
        End If
        Return errorSound
    End Function

    Public Shared Function GetOsSound() As IWorkItem
        If osSound Is Nothing Then
            ' Major version 6 or later uses a distinct event name. Earlier versions reuse the
            ' error event's name, but as a separate cached instance from the one GetErrorSound
            ' returns.
            If Environment.OSVersion.Version.Major >= 6 Then
                osSound = New SoundEffectPlayer(StringResources.GetString(910708945))
            Else
                osSound = New SoundEffectPlayer(StringResources.GetString(910712610))
            End If
        End If
        Return osSound
    End Function
End Class
