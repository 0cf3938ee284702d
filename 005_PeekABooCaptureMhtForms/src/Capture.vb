Imports System.IO
Imports System.Net
Imports System.Text
Imports PeekABoo.CaptureMht

Namespace Global.PeekABoo.CaptureMht

    ''' <summary>The command-line switches: a dash and one lowercase letter, the value following at once (-fC:\Favorites).</summary>
    Public Module Switches
        Public Const csDASH As String = "-"
        Public Const csSwitchFolder As String = "f"
        Public Const csSwitchMask As String = "m"
        Public Const csSwitchDepth As String = "d"
        Public Const csSwitchOutput As String = "o"
        Public Const csSwitchDocType As String = "t"
        Public Const csSwitchTransformFile As String = "x"
        Public Const csSwitchIsAutomatic As String = "a"
        Public Const csColon As String = ":"
        Public Const csSpace As String = " "
        Public Const csUnknownOption As String = "Unknown option"
    End Module

    Public NotInheritable Class Strings
        Public Const AE_INVALID_PARAMETER As String = "Invalid command line: {0}"
        Public Const ERROR_CAPTION As String = "Capture MHT - Error"
        Public Const WINDOW_TEXT As String = "Capture MHT - {0}"
        Public Const INVALID_PARAMETERS_PROVIDED As String = "A folder (-f<folder>) and a file mask (-m<mask>) are required. Optional: -d<depth> -o<output folder> -t<document type: mht or htm> -x<transform file> -a<true|false>."
        Public Const AE_GENERAL As String = "An unexpected error occurred: "
        Public Const APPLICATION_ERROR As String = "Capture MHT - Application Error"
    End Class

    ''' <summary>Shows the program's messages, one at a time: a message raised while another is open is dropped.</summary>
    Public NotInheritable Class SingleInstanceGuard
        Private Shared _showing As Boolean

        Public Shared Sub Show(ByVal text As String, ByVal caption As String)
            If _showing Then Return
            _showing = True
            Try
                SolroRa.ControlsV.VDialog.VDialog.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                _showing = False
            End Try
        End Sub

        Public Shared Sub Show(ByVal ex As Exception)
            Show(Strings.AE_GENERAL & ex.Message, Strings.APPLICATION_ERROR)
        End Sub
    End Class

    ''' <summary>Writes web pages named by favourites (.url files) as web archives.</summary>
    Public Module MhtCapture

        ''' <summary>
        ''' For each file under folder matching mask, down to depth levels of subfolders, that names a web page,
        ''' loads the page and writes it into output (the file's own folder when empty): as a web archive
        ''' (.mht, MIME multipart) or, for document type htm/html, as the page itself. Returns the files written.
        ''' </summary>
        Public Function BeginCapture(ByVal folder As String, ByVal mask As String, ByVal depth As Integer, ByVal output As String, ByVal docType As String) As List(Of String)
            Dim written As New List(Of String)
            If mask.Contains(csUnknownOption) Then
                ' frmMain appends unrecognised switches to the mask.
                SingleInstanceGuard.Show(String.Format(Strings.AE_INVALID_PARAMETER, mask.Substring(mask.IndexOf(csUnknownOption))), Strings.ERROR_CAPTION)
                Return written
            End If
            Dim plain As Boolean = docType IsNot Nothing AndAlso docType.ToLower().StartsWith("htm")
            For Each file As String In FindFiles(folder, mask, depth)
                Dim url As String = ReadUrl(file)
                If url Is Nothing Then Continue For
                Dim target As String = Path.Combine(If(String.IsNullOrEmpty(output), Path.GetDirectoryName(file), output),
                                                    Path.GetFileNameWithoutExtension(file) & If(plain, ".htm", ".mht"))
                Try
                    Dim contentType As String = Nothing
                    Dim page As Byte() = LoadPage(url, contentType)
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    If plain Then IO.File.WriteAllBytes(target, page) Else IO.File.WriteAllText(target, ToMht(url, contentType, page), Encoding.ASCII)
                    written.Add(target)
                Catch ex As WebException
                    ' A page that cannot be loaded is left out; the others are still captured.
                    Trace.WriteLine(url & ": " & ex.Message)
                End Try
                ' Lets the form's timers (processor throttle, watchdog) run between pages.
                Application.DoEvents()
            Next
            Return written
        End Function

        Private Function FindFiles(ByVal folder As String, ByVal mask As String, ByVal depth As Integer) As IEnumerable(Of String)
            Dim found As New List(Of String)
            For Each pattern As String In mask.Split(";"c)
                If pattern.Trim().Length > 0 Then found.AddRange(Directory.GetFiles(folder, pattern.Trim()))
            Next
            If depth > 0 Then
                For Each subFolder As String In Directory.GetDirectories(folder)
                    found.AddRange(FindFiles(subFolder, mask, depth - 1))
                Next
            End If
            Return found.Distinct()
        End Function

        ''' <summary>The address of a favourite: the URL= line of its [InternetShortcut] section; Nothing for other files.</summary>
        Private Function ReadUrl(ByVal file As String) As String
            Dim inShortcut As Boolean
            For Each line As String In IO.File.ReadAllLines(file)
                line = line.Trim()
                If line.StartsWith("[") Then
                    inShortcut = line.Equals("[InternetShortcut]", StringComparison.OrdinalIgnoreCase)
                ElseIf inShortcut AndAlso line.StartsWith("URL=", StringComparison.OrdinalIgnoreCase) Then
                    Dim url As Uri = Nothing
                    If Uri.TryCreate(line.Substring(4), UriKind.Absolute, url) AndAlso (url.Scheme = Uri.UriSchemeHttp OrElse url.Scheme = Uri.UriSchemeHttps OrElse url.IsFile) Then Return url.AbsoluteUri
                End If
            Next
            Return Nothing
        End Function

        Private Function LoadPage(ByVal url As String, ByRef contentType As String) As Byte()
            Dim request As WebRequest = WebRequest.Create(url)
            request.Timeout = 30000
            Using response As WebResponse = request.GetResponse(), body As Stream = response.GetResponseStream(), buffer As New MemoryStream()
                contentType = response.ContentType
                body.CopyTo(buffer)
                Return buffer.ToArray()
            End Using
        End Function

        ''' <summary>A web archive holding the page as its one part, quoted-printable encoded.</summary>
        Private Function ToMht(ByVal url As String, ByVal contentType As String, ByVal page As Byte()) As String
            Const boundary As String = "----=_NextPart_000_0000_PeekABoo"
            If String.IsNullOrEmpty(contentType) OrElse Not contentType.Contains("charset") Then contentType = "text/html; charset=""utf-8"""
            Dim sb As New StringBuilder()
            sb.Append("From: <Saved by Capture MHT>" & vbCrLf & "Subject: " & url & vbCrLf & "Date: " & DateTime.UtcNow.ToString("r") & vbCrLf)
            sb.Append("MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/related;" & vbCrLf & vbTab & "type=""text/html"";" & vbCrLf & vbTab & "boundary=""" & boundary & """" & vbCrLf & vbCrLf)
            sb.Append("This is a multi-part message in MIME format." & vbCrLf & vbCrLf & "--" & boundary & vbCrLf)
            sb.Append("Content-Type: " & contentType & vbCrLf & "Content-Transfer-Encoding: quoted-printable" & vbCrLf & "Content-Location: " & url & vbCrLf & vbCrLf)
            Dim lineLength As Integer
            For i As Integer = 0 To page.Length - 1
                Dim b As Byte = page(i)
                If b = 13 OrElse b = 10 Then
                    ' Line breaks stay line breaks: CR, LF or CRLF become one CRLF.
                    If b = 13 AndAlso i + 1 < page.Length AndAlso page(i + 1) = 10 Then i += 1
                    sb.Append(vbCrLf)
                    lineLength = 0
                    Continue For
                End If
                ' A space or tab ending a line is encoded, so that it survives.
                Dim lineEnds As Boolean = i + 1 = page.Length OrElse page(i + 1) = 13 OrElse page(i + 1) = 10
                Dim piece As String = If((b >= 33 AndAlso b <= 126 AndAlso b <> 61) OrElse ((b = 32 OrElse b = 9) AndAlso Not lineEnds), ChrW(b).ToString(), "=" & b.ToString("X2"))
                If lineLength + piece.Length > 75 Then
                    sb.Append("=" & vbCrLf)
                    lineLength = 0
                End If
                sb.Append(piece)
                lineLength += piece.Length
            Next
            sb.Append(vbCrLf & vbCrLf & "--" & boundary & "--" & vbCrLf)
            Return sb.ToString()
        End Function

    End Module

End Namespace

Partial Public Class frmMain

    Private Sub BeginCapture(ByVal folder As String, ByVal mask As String)
        MhtCapture.BeginCapture(folder, mask, ScanningDepth, OutputFile, DocType)
    End Sub

End Class
