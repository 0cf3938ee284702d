''' <summary>
''' The About box of the panel: program title, version, copyright and the licence type set by the caller.
''' </summary>
Public Class frmAbout
    Inherits Form

    Private ReadOnly lblInfo As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = My.Application.Info.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(320, 160)
        Controls.Add(lblInfo)
        Controls.Add(btnOK)
        AcceptButton = btnOK
        LicenseType = String.Empty
    End Sub

    Public Property LicenseType() As String
        Get
            Return m_LicenseType
        End Get
        Set(ByVal value As String)
            m_LicenseType = value
            With My.Application.Info
                lblInfo.Text = String.Format("{0}{5}v{1}{5}{2}{5}{3}{5}{4}", .Title, .Version, .Copyright, .Description, value, Environment.NewLine)
            End With
        End Set
    End Property
    Private m_LicenseType As String

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
