Imports SolroRa.PeekABoo.Main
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
End Class
