Imports System.IO
Imports System.Net
Imports System.Threading.Tasks
Imports PeekABoo.CaptureMht
Imports Xunit

Public Class CaptureTests
    ' The capture job: each favourite matching the mask, down to the depth, becomes a web archive of its page; other files are skipped.
    <Fact>
    Public Sub BeginCaptureWritesOneArchivePerMatchingFavourite()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim prefix = $"http://127.0.0.1:{CType(probe.LocalEndpoint, IPEndPoint).Port}/"
        probe.Stop()
        Dim root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim favs = Path.Combine(root, "favs")
        Directory.CreateDirectory(Path.Combine(favs, "sub"))
        File.WriteAllText(Path.Combine(favs, "One.url"), $"[InternetShortcut]{vbCrLf}URL={prefix}one{vbCrLf}")
        File.WriteAllText(Path.Combine(favs, "sub", "Two.url"), $"[InternetShortcut]{vbCrLf}URL={prefix}two{vbCrLf}")
        File.WriteAllText(Path.Combine(favs, "Three.txt"), $"[InternetShortcut]{vbCrLf}URL={prefix}three{vbCrLf}")
        Using server As New HttpListener()
            server.Prefixes.Add(prefix)
            server.Start()
            Task.Run(Sub()
                         While server.IsListening
                             Dim context = server.GetContext()
                             Dim page = Text.Encoding.UTF8.GetBytes($"<html><title>page {context.Request.Url.AbsolutePath}</title></html>")
                             context.Response.OutputStream.Write(page, 0, page.Length)
                             context.Response.Close()
                         End While
                     End Sub)
            Dim written = MhtCapture.BeginCapture(favs, "*.url", 1, Path.Combine(root, "out"), "mht")
            Assert.Equal({"One.mht", "Two.mht"}, written.Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.Contains("<title>page /one</title>", File.ReadAllText(written.First(Function(f) f.EndsWith("One.mht"))))
            Assert.Contains("multipart/related", File.ReadAllText(written(0)))
        End Using
    End Sub
End Class
