Public NotInheritable Class frmSplash
    Inherits System.Windows.Forms.Form


    Sub New()
        InitializeComponent()
    End Sub

    Private Sub lblLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ShellOpen("http://www.RememberTheMilk.com/")
    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The label's designer text is the format string, so its {0}, {1} and {2} placeholders
        ' receive the major, minor and build numbers.
        VersionLabel.Text = String.Format(VersionLabel.Text, AppServices.Application.Info.Version.Major, AppServices.Application.Info.Version.Minor, AppServices.Application.Info.Version.Build)

        CopyrightLabel.Text = AppServices.Application.Info.Copyright
        FadeTimer.Start()
    End Sub

    Private Sub tmrFade_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FadeTimer.Tick
        ' Each tick raises opacity by 0.02, so going from 0 to fully opaque takes 50 ticks; the
        ' timer then stops.
        If Me.Opacity < 1 Then
            Me.Opacity = Me.Opacity + 0.02
        Else
            FadeTimer.Stop()
        End If
    End Sub
End Class
