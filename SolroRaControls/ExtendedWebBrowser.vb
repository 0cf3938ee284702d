Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Namespace SolroRa.WebBrowserEx.Controls

    ''' <summary>
    ''' Stand-in for the maker's extended web browser control: no page renderer runs under Mono, so this
    ''' plain stand-in loads the page over HTTP (or from a file, web archives (.mht) included) and shows
    ''' its text. It raises Navigating (which may cancel), Navigated and DocumentCompleted as a browser does,
    ''' and DrawToBitmap draws the shown text for page images. Its Document shows what is written to it;
    ''' there is no HTML DOM.
    ''' </summary>
    Public Class ExtendedWebBrowser
        Inherits WebBrowser

        Private ReadOnly _view As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .BackColor = Color.White, .BorderStyle = BorderStyle.None}
        Private WithEvents _client As New WebClient
        Private _url As Uri
        Private _html As String = String.Empty
        Private _title As String = String.Empty

        Public Sub New()
            Controls.Add(_view)
        End Sub

        Public Shadows ReadOnly Property Url As Uri
            Get
                Return _url
            End Get
        End Property

        Public Shadows ReadOnly Property DocumentTitle As String
            Get
                Return _title
            End Get
        End Property

        ''' <summary>The page's HTML; setting it shows that HTML as the page about:blank.</summary>
        Public Shadows Property DocumentText As String
            Get
                Return _html
            End Get
            Set(ByVal value As String)
                Dim blank As New Uri("about:blank")
                If Not Starting(blank) Then Return
                Display(blank, If(value, String.Empty))
            End Set
        End Property

        Public Shadows ReadOnly Property Document As PageDocument
            Get
                Return New PageDocument(Me)
            End Get
        End Property

        Public Shadows Sub Navigate(ByVal urlString As String)
            Dim target As Uri = Nothing
            If Not Uri.TryCreate(urlString, UriKind.Absolute, target) Then target = New Uri(IO.Path.GetFullPath(urlString))
            Navigate(target)
        End Sub

        Public Shadows Sub Navigate(ByVal url As Uri)
            If Not Starting(url) Then Return
            If _client.IsBusy Then _client.CancelAsync()
            _client.DownloadDataAsync(url, url)
        End Sub

        ''' <summary>Stops the page still loading (the base browser's Stop fails without its engine).</summary>
        Public Shadows Sub [Stop]()
            If _client.IsBusy Then _client.CancelAsync()
        End Sub

        ''' <summary>Loads the shown page again as a browser's refresh does (no Navigating), not while a load is under way.
        ''' It overrides the base browser's (no engine), which Mono calls when a window is enabled again after a dialog.</summary>
        Public Overrides Sub Refresh()
            If _url IsNot Nothing AndAlso _url.Scheme <> "about" AndAlso Not _client.IsBusy Then _client.DownloadDataAsync(_url, _url)
        End Sub

        Private Function Starting(ByVal url As Uri) As Boolean
            Dim e As New WebBrowserNavigatingEventArgs(url, String.Empty)
            OnNavigating(e)
            Return Not e.Cancel
        End Function

        Private Sub _client_DownloadDataCompleted(ByVal sender As Object, ByVal e As DownloadDataCompletedEventArgs) Handles _client.DownloadDataCompleted
            If e.Cancelled Then Return
            Dim url As Uri = DirectCast(e.UserState, Uri)
            ' A page that cannot be had shows the error as its text, as a browser shows an error page.
            Display(url, If(e.Error Is Nothing, Decode(e.Result), "<title>" & e.Error.Message & "</title>" & e.Error.Message))
        End Sub

        Private Sub Display(ByVal url As Uri, ByVal html As String)
            _url = url
            ShowHtml(html)
            OnNavigated(New WebBrowserNavigatedEventArgs(url))
            OnDocumentCompleted(New WebBrowserDocumentCompletedEventArgs(url))
        End Sub

        Private Sub ShowHtml(ByVal html As String)
            _html = html
            Dim title As Match = Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            _title = If(title.Success, WebUtility.HtmlDecode(title.Groups(1).Value).Trim(), String.Empty)
            _view.Text = ToText(html)
        End Sub

        ''' <summary>The document of the page shown, with the members the program calls: Write adds HTML to
        ''' the page, as a browser's document does while it is open; DomDocument and Body (the DOM) are Nothing.</summary>
        Public Class PageDocument
            Private ReadOnly _browser As ExtendedWebBrowser

            Friend Sub New(ByVal browser As ExtendedWebBrowser)
                _browser = browser
            End Sub

            Public Sub Write(ByVal text As String)
                _browser.ShowHtml(_browser._html & text)
            End Sub

            Public ReadOnly Property DomDocument As Object
                Get
                    Return Nothing
                End Get
            End Property

            Public ReadOnly Property Body As HtmlElement
                Get
                    Return Nothing
                End Get
            End Property
        End Class

        ''' <summary>The HTML of a page: a web archive's first text/html part, or the bytes as they are.</summary>
        Private Shared Function Decode(ByVal data As Byte()) As String
            Dim text As String = Encoding.UTF8.GetString(data)
            Dim boundary As Match = Regex.Match(text, "^Content-Type:\s*multipart/related;[\s\S]*?boundary=""?([^""\r\n]+)""?", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            If Not boundary.Success Then Return text
            For Each part As String In text.Split({"--" & boundary.Groups(1).Value}, StringSplitOptions.None).Skip(1)
                Dim split As Integer = part.IndexOf(vbCrLf & vbCrLf)
                If split < 0 Then split = part.IndexOf(vbLf & vbLf)
                If split < 0 OrElse Not Regex.IsMatch(part.Substring(0, split), "Content-Type:\s*text/html", RegexOptions.IgnoreCase) Then Continue For
                Dim headers As String = part.Substring(0, split), body As String = part.Substring(split).Trim()
                If Regex.IsMatch(headers, "Content-Transfer-Encoding:\s*base64", RegexOptions.IgnoreCase) Then Return Encoding.UTF8.GetString(Convert.FromBase64String(body))
                If Not Regex.IsMatch(headers, "Content-Transfer-Encoding:\s*quoted-printable", RegexOptions.IgnoreCase) Then Return body
                Dim bytes As New List(Of Byte)
                Dim raw As Byte() = Encoding.ASCII.GetBytes(Regex.Replace(body, "=\r?\n", ""))
                Dim i As Integer
                While i < raw.Length
                    If raw(i) = 61 AndAlso i + 2 < raw.Length Then
                        bytes.Add(Convert.ToByte(Encoding.ASCII.GetString(raw, i + 1, 2), 16))
                        i += 3
                    Else
                        bytes.Add(raw(i))
                        i += 1
                    End If
                End While
                Return Encoding.UTF8.GetString(bytes.ToArray())
            Next
            Return text
        End Function

        ''' <summary>The text a reader sees: scripts, styles and tags left out, one line per block.</summary>
        Private Shared Function ToText(ByVal html As String) As String
            Dim s As String = Regex.Replace(html, "<(script|style|head)[^>]*>[\s\S]*?</\1>", "", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\s+", " ")
            s = Regex.Replace(s, "<(br|/p|/div|/li|/tr|/h\d|/title)[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
            s = WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            Return String.Join(vbCrLf, s.Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Trim()).Where(Function(l) l.Length > 0))
        End Function

        ''' <summary>Draws the page as shown (its text on white) into the bitmap.</summary>
        Public Shadows Sub DrawToBitmap(ByVal bitmap As Bitmap, ByVal targetBounds As Rectangle)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.FillRectangle(Brushes.White, targetBounds)
                g.DrawString(_view.Text, _view.Font, Brushes.Black, New RectangleF(targetBounds.X + 4, targetBounds.Y + 4, targetBounds.Width - 8, targetBounds.Height - 8))
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _client.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace SolroRa.SHDocVw

    ''' <summary>Stands in for the Internet Explorer automation object, which is COM: the program keeps a field of it and calls nothing.</summary>
    Public Class InternetExplorer
    End Class

End Namespace
