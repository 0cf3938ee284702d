Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Main
Imports SolroRa.PeekABoo.Main.Community
Imports Xunit

Public Class CommunityServiceTests
    ' The community log-on job through the program's own proxy, against the web services' stand-in on the port the settings name.
    <Fact>
    Public Sub CreatedUserLogsOnOnlyWithItsPassword()
        Dim listener = WebServicesHost.Start(2887)
        Try
            Using proxy As New WSCommunityProxy(String.Empty)
                Dim email = Guid.NewGuid().ToString("N") & "@example.com"
                Assert.StartsWith("OK:", proxy.CommunityCreateUser("tester", email, "secret"))
                Assert.StartsWith("ERR", proxy.CommunityCreateUser("other", email, "other"))
                Assert.Equal("OK:", proxy.CommunityValidUser("tester", email, "secret").Substring(0, 3))
                Assert.StartsWith("ERR", proxy.CommunityValidUser("tester", email, "wrong"))
            End Using
        Finally
            listener.Stop()
        End Try
    End Sub

    ' Community > Log on: the dialog logs a created user on with an address typed in capitals, at a domain with a hyphen.
    <Fact>
    Public Sub LogonDialogTakesAnAddressWithCapitalsAndAHyphen()
        Dim listener = WebServicesHost.Start(2887)
        KryptonMessageBox.Answer = DialogResult.OK
        Try
            Dim email = "Tester" & Guid.NewGuid().ToString("N") & "@My-Example.com"
            Using proxy As New WSCommunityProxy(String.Empty)
                Assert.StartsWith("OK:", proxy.CommunityCreateUser("tester", email, "secret"))
            End Using
            Using form As New frmCommunityUser
                form.Show()
                form.Controls.Find("txtNewUserName", True).Single().Text = "tester"
                form.Controls.Find("txtUserEmail", True).Single().Text = email
                form.Controls.Find("txtUserPassword", True).Single().Text = "secret"
                CType(form.Controls.Find("btnLogon", True).Single(), Button).PerformClick()
                Assert.False(String.IsNullOrEmpty(form.UserID))
                form.Close()
            End Using
        Finally
            KryptonMessageBox.Answer = Nothing
            listener.Stop()
        End Try
    End Sub
End Class
