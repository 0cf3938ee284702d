Namespace Dialogs
Public Class frmWait
    Private m_FadingIn As Boolean
    Private m_FadeTimer As Timer

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Opacity = 0.6
        m_FadingIn = True
        m_FadeTimer = New Timer
        m_FadeTimer.Interval = 10
        AddHandler m_FadeTimer.Tick, AddressOf FadeTimer
        m_FadeTimer.Start()
        LcrWait.Active = True
    End Sub
    Friend Sub StartFadeOut()
        ' m_FadeTimer is Nothing until Load runs, so close at once.
        If Not m_FadeTimer Is Nothing Then
            m_FadingIn = False
            m_FadeTimer.Start()
        Else
            LcrWait.Active = False
            Me.Close()
        End If
    End Sub
    Private Sub FadeTimer(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Disposing Then Exit Sub
        If m_FadingIn Then ' Increase Opacity
            Me.Opacity = Me.Opacity + 0.1
            Me.Refresh()
            ' From 0.6, two 0.1 steps reach 0.8; m_FadingIn stays False so the next Start fades out.
            If Me.Opacity >= 0.8 Then
                m_FadeTimer.Stop()
                m_FadingIn = False
                m_FadeTimer.Interval = 5
            End If

        Else ' Decrease Opacity
            Me.Opacity = Me.Opacity - 0.04
            ' Opacity clamps negative values to 0, so repeated 0.04 steps eventually reach exactly
            ' 0.
            If Me.Opacity = 0 Then
                m_FadeTimer.Stop()
                LcrWait.Active = False
                ' Dispose, not Close: Mono ignores Close while a message box has this form disabled.
                Me.Dispose()
            End If
        End If
    End Sub
End Class
End Namespace
