Namespace Dialogs
Public Class frmWait
    Private mt As Boolean
    Private T As Timer

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Opacity = 0.6
        mt = True
        T = New Timer
        T.Interval = 10
        AddHandler T.Tick, AddressOf FadeTimer
        T.Start()
        LcrWait.Active = True
    End Sub
    Friend Sub StartFadeOut()
        ' T is Nothing until Load runs, so close at once.
        If Not T Is Nothing Then
            mt = False
            T.Start()
        Else
            LcrWait.Active = False
            Me.Close()
        End If
    End Sub
    Private Sub FadeTimer(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Disposing Then Exit Sub
        If mt Then ' Increase Opacity
            Me.Opacity = Me.Opacity + 0.1
            Me.Refresh()
            ' From 0.6, two 0.1 steps reach 0.8; mt stays False so the next Start fades out.
            If Me.Opacity >= 0.8 Then
                T.Stop()
                mt = False
                T.Interval = 5
            End If

        Else ' Decrease Opacity
            Me.Opacity = Me.Opacity - 0.04
            ' Opacity clamps negative values to 0, so repeated 0.04 steps eventually reach exactly
            ' 0.
            If Me.Opacity = 0 Then
                T.Stop()
                LcrWait.Active = False
                ' Dispose, not Close: Mono ignores Close while a message box has this form disabled.
                Me.Dispose()
            End If
        End If
    End Sub
End Class
End Namespace
