' Builds suggested notes for a bookmark from its web page, holds simple title/value pairs, and
' prints bookmarks through two PrintDocument subclasses: one page for a single bookmark, or a
' paged list. In each printer, BeginPrint creates the fonts and pens before the framework raises
' PrintPage, and the PrintPage handlers draw with them. The list printer keeps m_LastItem across
' PrintPage calls, so each new page resumes after the last row drawn. It asks for another page by
' setting HasMorePages. BeginPrint resets m_LastItem so each print run starts again from the first
' row.
Imports System.Runtime.InteropServices
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.Bookmarks

''' <summary>
''' Fetches page text to suggest bookmark notes, and declares the native wininet option call with
''' its two-field buffer.
''' </summary>
Public NotInheritable Class InternetOptionsHelper
    Private m_Callback As SettingChangedHandler
    Private m_Text As String
    Private m_Title As String
    Private m_Indeterminate As Boolean
    Private m_Enabled As Boolean
    Friend WithEvents m_Tracert As SolroRa.ControlsV.Tracert
    Private m_Busy As Boolean

    ''' <summary>
    ''' ProxyOptionBuffer is a class, so it is marshalled as a pointer to its two Integers rather
    ''' than copied by value.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="InternetSetOption")>
    Private Shared Function InternetSetOption(ByVal hInternet As IntPtr, ByVal dwOption As Integer, ByVal lpBuffer As ProxyOptionBuffer, ByVal dwBufferLength As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Sequential layout keeps the fields in declaration order, flags first and then the value, as
    ''' the native side reads them.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Private NotInheritable Class ProxyOptionBuffer
        Public ProxyFlags As Integer
        Public ProxyValue As Integer
    End Class

    Public Delegate Sub SettingChangedHandler(ByVal text As String, ByVal title As String, ByVal indeterminate As Boolean)

    ''' <summary>
    ''' Suggested notes for a page: its meta description, else its title, else the name given. The
    ''' page is read within the web-site time-out; a relative address throws to the caller.
    ''' </summary>
    Friend Function GetDescription(ByVal url As String, ByVal name As String) As String
        Dim page As String = String.Empty
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(New Uri(url))
        ' The setting is in seconds and Timeout takes milliseconds, so a setting of 30 gives
        ' 30000.
        request.Timeout = SettingsAccessor.GetSettings().Option_Web_Site_TimeOut * 1000
        ' A failed or timed-out request leaves page empty, so neither pattern matches and the name
        ' is returned. Exceptions other than WebException still reach the caller.
        Try
            Using response As System.Net.WebResponse = request.GetResponse(), reader As New System.IO.StreamReader(response.GetResponseStream())
                page = reader.ReadToEnd()
            End Using
        Catch ex As System.Net.WebException
        End Try
        ' Matches only a meta tag whose name attribute comes before content, in either quote
        ' style. The capture stops at the first single or double quote, so content="Bob's page"
        ' yields "Bob".
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(page, "<meta\s+name\s*=\s*[""']description[""']\s+content\s*=\s*[""']([^""']*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' The title is the fallback: the text after the opening title tag, up to the next "<".
        If Not m.Success Then m = System.Text.RegularExpressions.Regex.Match(page, "<title[^>]*>([^<]*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' Entities are decoded and the text trimmed, so " Tom &amp; Jerry " becomes "Tom & Jerry".
        Return If(m.Success, System.Net.WebUtility.HtmlDecode(m.Groups(1).Value).Trim(), name)
    End Function

    ''' <summary>
    ''' The bookmark's suggested notes; with fetch False, the notes it already has.
    ''' </summary>
    Friend Function GetNotes(ByVal bookmark As peek_bookmarksRow, Optional ByVal fetch As Boolean = True) As String
        ' Fetching runs a synchronous web request, so the caller waits up to the web-site
        ' time-out.
        Return If(fetch, GetDescription(bookmark.url, bookmark.bookmark_name), bookmark.notes)
    End Function
End Class

''' <summary>
''' Pairs a display title with a value. The overload chosen sets the value's type.
''' </summary>
Public NotInheritable Class NamedValue
    ''' <summary>
    ''' With only a title, GetValue returns Nothing.
    ''' </summary>
    Friend Sub New(ByVal title As String)
        _Title = title
    End Sub
    Friend Sub New(ByVal title As String, ByVal message As Object)
        _Title = title
        _Message = message
    End Sub
    ''' <summary>
    ''' A Boolean argument binds here rather than to the Object overload, so the stored value is the
    ''' string "True" or "False", not a boxed Boolean.
    ''' </summary>
    Friend Sub New(ByVal title As String, ByVal message As Boolean)
        _Title = title
        _Message = message.ToString
    End Sub
    Friend Sub New(ByVal title As String, ByVal message As String)
        _Title = title
        _Message = message.ToString
    End Sub
    Private _Title As String
    Dim _Message As Object

    Friend Function GetName() As String
        Return _Title
    End Function

    Friend Function GetValue() As Object
        Return _Message
    End Function
End Class

Partial Public NotInheritable Class SingleBookmarkPrinter
    Inherits System.Drawing.Printing.PrintDocument
    Public Sub New()
    End Sub
    ''' <summary>
    ''' PrintHeader selects the framed, banded layout. Without it, only the name, picture and fields
    ''' are drawn.
    ''' </summary>
    Public Sub New(ByVal Bookmark As peek_bookmarksRow, ByVal PrintHeader As Boolean)
        m_Bookmark = Bookmark
        m_PrintHeader = PrintHeader
    End Sub
    Private m_Bookmark As peek_bookmarksRow
    Private m_FontHeader As Font
    Private m_FontBody As Font
    Private PenHeader2 As Pen
    Private PenHeader As Pen
    Private PenRect As Pen
    Private m_PrintHeader As Boolean
    Private m_rowPrinter As Defaults.CommunitySelectMode

    ''' <summary>
    ''' Sets the default page settings' margins. PrintPage places everything from PageBounds with
    ''' fixed offsets.
    ''' </summary>
    Public Sub SetMargins(ByVal margins As System.Drawing.Printing.Margins)
        DefaultPageSettings.Margins = margins
    End Sub

    ''' <summary>
    ''' Fonts and pens are made anew at the start of each print run, before any PrintPage.
    ''' </summary>
    Private Sub SingleBookmarkPrinter_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeginPrint
        m_FontHeader = New Font(ResourceStrings.DecodeString(118743077), 12.0F, FontStyle.Bold, GraphicsUnit.Point)
        m_FontBody = New Font(ResourceStrings.DecodeString(118743077), 9.0F, FontStyle.Regular, GraphicsUnit.Point)
        ' The 18-wide pens are centred on the outline, so a rectangle 10 or 18 high comes out as a
        ' solid band behind the text.
        PenHeader2 = New Pen(Color.FromArgb(255, 170, 212, 255), 18.0F)
        PenHeader = New Pen(Color.FromArgb(255, 255, 255, 212), 18.0F)
        PenRect = New Pen(Color.FromArgb(255, 51, 153, 255), 2.0F)
    End Sub

    ''' <summary>
    ''' One page: the name, the page picture, then address, dates and notes beside their labels,
    ''' with the same labels and formats as the list's detailed rows. PrintHeader frames it.
    ''' </summary>
    Private Sub SingleBookmarkPrinter_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyBase.PrintPage
        ' This leaves a 50-unit margin on each side. On a page 850 wide, iWidth is 750 and the
        ' value column is 630 wide.
        Dim iLeft As Integer = 50, iTop As Integer = 50, iWidth As Integer = e.PageBounds.Width - 100
        Dim never As String = LocalizedResources.GetText1184()
        ' Each row pairs a label with its value. Date.MinValue marks a date that never happened
        ' and prints the "never" text.
        Dim fields As String(,) = {{LocalizedResources.GetText1216(), m_Bookmark.url},
            {LocalizedResources.GetText538(), If(m_Bookmark.date_last_updated.Equals(Date.MinValue), never, m_Bookmark.date_last_updated.ToString(ResourceStrings.DecodeString(118743162)))},
            {LocalizedResources.GetText539(), If(m_Bookmark.date_last_visited.Equals(Date.MinValue), never, m_Bookmark.date_last_visited.ToString(ResourceStrings.DecodeString(118743162)))},
            {LocalizedResources.GetText641(), m_Bookmark.notes}}
        With e.Graphics
            If m_PrintHeader Then .DrawRectangle(PenHeader2, iLeft, iTop, iWidth, 18)
            .DrawString(m_Bookmark.MenuName(70), m_FontHeader, Brushes.DimGray, iLeft, iTop)
            iTop += 40
            ' The picture is drawn at 512 by 384 starting 40 below the name. The fields begin 400
            ' below it, leaving a 16-unit gap.
            .DrawImage(New Bitmap(m_Bookmark.GetHTMLImage(512, 384, Nothing, True)), iLeft, iTop, 512, 384)
            iTop += 400
            For i As Integer = 0 To fields.GetUpperBound(0)
                If m_PrintHeader Then .DrawRectangle(PenHeader, iLeft + 120, iTop + 1, iWidth - 120, 10)
                .DrawString(fields(i, 0), m_FontBody, Brushes.DimGray, iLeft, iTop)
                ' Each value is laid out in a box up to 60 high, so long notes wrap inside it.
                .DrawString(fields(i, 1), m_FontBody, Brushes.DimGray, New RectangleF(iLeft + 120, iTop, iWidth - 120, 60))
                ' Rows step 20 apart, and the last row (the notes) takes 60 to make room for
                ' wrapped text.
                iTop += If(i = fields.GetUpperBound(0), 60, 20)
            Next
            ' The frame starts 12 outside the content on each side. With four rows, iTop ends at
            ' 490+20+20+20+60=610, so the height 584 reaches 12 below that.
            If m_PrintHeader Then .DrawRectangle(PenRect, iLeft - 12, 38, iWidth + 24, iTop - 26)
        End With
    End Sub
End Class

''' <summary>
''' Prints a list of bookmarks, either as framed detail blocks six to a page or as a three-column
''' picture grid twelve to a page.
''' </summary>
Public NotInheritable Class BookmarkListPrinter
    Inherits System.Drawing.Printing.PrintDocument
    Public Sub New()
    End Sub
    Public Sub New(ByVal Bookmarks() As peek_bookmarksRow, ByVal PrintHeader As Boolean)
        m_Bookmarks = Bookmarks
        m_PrintHeader = PrintHeader
    End Sub
    Private m_Bookmarks() As peek_bookmarksRow
    Private m_PrintHeader As Boolean
    Private m_FontHeader As Font
    Private m_FontFooter As Font
    Private m_FontBody As Font
    Private PenHeader2 As Pen
    Private PenHeader As Pen
    Private PenRect As Pen
    ''' <summary>
    ''' Count of rows already printed in this run. Rows up to this number are skipped when the next
    ''' page is drawn.
    ''' </summary>
    Private m_LastItem As Integer
    ''' <summary>
    ''' Read and written only through GetCurrentPage and SetCurrentPage. Printing itself does not
    ''' touch it.
    ''' </summary>
    Private m_LastPage As Integer

    Private Sub BookmarkListPrinter_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeginPrint
        ' Each print, the preview's and a later one of the same document, starts at the first row.
        m_LastItem = 0
        m_FontHeader = New Font(ResourceStrings.DecodeString(118743077), 12.0F, FontStyle.Bold, GraphicsUnit.Point)
        If m_FontHeader Is Nothing Then
            m_FontHeader = New Font(FontFamily.GenericSansSerif, 12.0F, FontStyle.Bold, GraphicsUnit.Point)
        End If
        m_FontFooter = New Font(ResourceStrings.DecodeString(118743077), 9.0F, FontStyle.Regular, GraphicsUnit.Point)
        If m_FontFooter Is Nothing Then
            m_FontFooter = New Font(FontFamily.GenericSansSerif, 9.0F, FontStyle.Regular, GraphicsUnit.Point)
        End If
        m_FontBody = New Font(ResourceStrings.DecodeString(118743077), 8.0F, FontStyle.Regular, GraphicsUnit.Point)
        If m_FontBody Is Nothing Then
            m_FontBody = New Font(FontFamily.GenericSansSerif, 8.0F, FontStyle.Regular, GraphicsUnit.Point)
        End If
        PenHeader2 = New Pen(Color.FromArgb(255, 170, 212, 255), 18.0F)
        PenHeader = New Pen(Color.FromArgb(255, 255, 255, 212), 18.0F)
        PenRect = New Pen(Color.FromArgb(255, 51, 153, 255), 2.0F)
    End Sub

    ''' <summary>
    ''' iItem counts rows from the start of the list on each page, so the row drawn first is
    ''' m_LastItem + 1. Breaking out after a full page with HasMorePages set makes the framework
    ''' call this handler again.
    ''' </summary>
    Private Sub BookmarkListPrinter_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyBase.PrintPage
        Dim iItem As Integer
        Dim sFooter1, sFooter2, sTitle As String
        Dim iLeft As Integer = 50
        Dim iTop As Integer = 50
        sTitle = LocalizedResources.GetText720()
        sFooter1 = LocalizedResources.GetText460()
        sFooter2 = LocalizedResources.GetText447()
        Dim iX As Integer
        Dim rowBookmark As peek_bookmarksRow
        Dim bmpLarge, bmpSmall As Bitmap
        Dim iOffset As Integer
        If m_PrintHeader Then
            With e.Graphics
                .DrawRectangle(PenRect, iLeft - 12, iTop - 12, e.PageBounds.Width - iLeft * 2 + 24, 43)
                .DrawRectangle(PenHeader2, iLeft, iTop, e.PageBounds.Width - iLeft * 2, 18)
                ' Centring measures the text against the width less one margin. On a page 850
                ' wide, a title 200 wide gets iX = (850-50-200)/2 = 300.
                iX = CInt((e.PageBounds.Width - iLeft - CInt(.MeasureString(sTitle, m_FontHeader).Width)) / 2)
                .DrawString(sTitle, m_FontHeader, Brushes.DimGray, iX, iTop)
            End With
            iTop += 20
        End If
        For Each rowBookmark In m_Bookmarks
            iItem += 1
            ' Rows at or below m_LastItem were drawn on earlier pages and are skipped.
            If iItem > m_LastItem Then
                m_LastItem += 1
                With e.Graphics
                    If m_PrintHeader Then
                        ' Each block is 144 high at iTop+36. The labels sit at +185, and the
                        ' values at +300 on lines +50, +82, +114 and +146.
                        .DrawRectangle(PenRect, iLeft - 12, iTop + 36, e.PageBounds.Width - iLeft * 2 + 24, 144)
                        bmpLarge = New Bitmap(rowBookmark.GetHTMLImage(174, 132, Nothing, True))
                        .DrawImage(bmpLarge, iLeft, iTop + 42, 174, 132)
                        .DrawRectangle(PenHeader2, iLeft + 186, iTop + 51, 100, 10)
                        .DrawString(LocalizedResources.GetText615(), m_FontFooter, Brushes.DimGray, iLeft + 185, iTop + 50)
                        .DrawRectangle(PenHeader, iLeft + 310, iTop + 51, e.PageBounds.Width - 410, 10)
                        .DrawString(rowBookmark.MenuName(70), m_FontFooter, Brushes.DimGray, iLeft + 300, iTop + 50)
                        .DrawRectangle(PenHeader2, iLeft + 186, iTop + 83, 100, 10)
                        .DrawString(LocalizedResources.GetText1216(), m_FontFooter, Brushes.DimGray, iLeft + 185, iTop + 82)
                        .DrawRectangle(PenHeader, iLeft + 310, iTop + 83, e.PageBounds.Width - 410, 10)
                        ' Addresses over 70 characters are cut to 70 with a suffix added.
                        .DrawString(If(rowBookmark.url.Length > 70, rowBookmark.url.Substring(0, 70) & ResourceStrings.DecodeString(118743111), rowBookmark.url), m_FontFooter, Brushes.DimGray, iLeft + 300, iTop + 82)
                        .DrawRectangle(PenHeader2, iLeft + 186, iTop + 115, 100, 10)
                        .DrawString(LocalizedResources.GetText538(), m_FontFooter, Brushes.DimGray, iLeft + 185, iTop + 114)
                        .DrawRectangle(PenHeader, iLeft + 310, iTop + 115, 120, 10)
                        .DrawString(If(rowBookmark.date_last_updated.Equals(Date.MinValue), LocalizedResources.GetText1184(), rowBookmark.date_last_updated.ToString(ResourceStrings.DecodeString(118743162))), m_FontFooter, Brushes.DimGray, iLeft + 300, iTop + 114)
                        .DrawRectangle(PenHeader2, iLeft + 455, iTop + 115, 80, 10)
                        .DrawString(LocalizedResources.GetText539(), m_FontFooter, Brushes.DimGray, iLeft + 450, iTop + 114)
                        .DrawRectangle(PenHeader, iLeft + 560, iTop + 115, e.PageBounds.Width - 660, 10)
                        .DrawString(If(rowBookmark.date_last_visited.Equals(Date.MinValue), LocalizedResources.GetText1184(), rowBookmark.date_last_visited.ToString(ResourceStrings.DecodeString(118743162))), m_FontFooter, Brushes.DimGray, iLeft + 565, iTop + 114)
                        .DrawRectangle(PenHeader2, iLeft + 186, iTop + 147, 100, 18)
                        .DrawString(LocalizedResources.GetText641(), m_FontFooter, Brushes.DimGray, iLeft + 185, iTop + 146)
                        .DrawRectangle(PenHeader, iLeft + 310, iTop + 148, e.PageBounds.Width - 410, 18)
                        ' Notes over 82 characters take two lines. The second line holds
                        ' characters 82 to 163, with a suffix when more follow. A 100-character
                        ' note prints 82 and then 18.
                        If rowBookmark.notes IsNot Nothing AndAlso rowBookmark.notes.Length > 82 Then
                            .DrawString(rowBookmark.notes.Substring(0, 82), m_FontBody, Brushes.DimGray, iLeft + 295, iTop + 144)
                            .DrawString(If(rowBookmark.notes.Length > 164, rowBookmark.notes.Substring(82, 82) & ResourceStrings.DecodeString(118743111), rowBookmark.notes.Substring(82)), m_FontBody, Brushes.DimGray, iLeft + 301, iTop + 158)
                        Else
                            .DrawString(rowBookmark.notes, m_FontBody, Brushes.DimGray, iLeft + 295, iTop + 146)
                        End If
                        iTop += 150
                        ' Blocks advance 150 each, so six fit below the header. After rows 6, 12
                        ' and so on, the page ends.
                        If m_LastItem Mod 6 = 0 Then
                            e.HasMorePages = True
                            Exit For
                        End If
                    Else
                        iOffset = 0
                        ' The column follows m_LastItem Mod 3: 1 gives offset 0, 2 gives 245 and 0
                        ' gives 490, so rows 1, 2, 3 fill one line left to right.
                        If m_LastItem Mod 3 = 2 Then
                            iOffset = 245
                        End If
                        If m_LastItem Mod 3 = 0 Then
                            iOffset = 490
                        End If
                        bmpSmall = New Bitmap(rowBookmark.GetHTMLImage(240, 180, Nothing, True))
                        .DrawImage(bmpSmall, iLeft + iOffset, iTop, 240, 180)
                        .DrawString(rowBookmark.MenuName(35), m_FontFooter, Brushes.DimGray, iLeft + iOffset + 10, iTop + 190)
                        ' Only the third item on a line moves down by 240: 180 of picture, the
                        ' name at +190, and spacing.
                        If m_LastItem Mod 3 = 0 Then
                            iTop += 240
                        End If
                        ' Four lines of three make 12 per page before another page is requested.
                        If m_LastItem Mod 12 = 0 Then
                            e.HasMorePages = True
                            Exit For
                        End If
                    End If
                    ' Handles pending window messages between rows, so the interface keeps
                    ' responding while page pictures are produced.
                    Application.DoEvents()
                End With
            End If
        Next
        If m_PrintHeader Then
            With e.Graphics
                ' The footer frame sits 91 above the page bottom, with its two centred text lines
                ' on bands at 77 and 49 above it.
                .DrawRectangle(PenRect, iLeft - 12, e.PageBounds.Height - 91, e.PageBounds.Width - iLeft * 2 + 24, 64)
                .DrawRectangle(PenHeader2, iLeft, e.PageBounds.Height - 77, e.PageBounds.Width - iLeft * 2, 10)
                iX = CInt((e.PageBounds.Width - iLeft - CInt(.MeasureString(sFooter1, m_FontFooter).Width)) / 2)
                .DrawString(sFooter1, m_FontFooter, Brushes.MidnightBlue, iX, e.PageBounds.Height - 81)
                .DrawRectangle(PenHeader2, iLeft, e.PageBounds.Height - 49, e.PageBounds.Width - iLeft * 2, 10)
                iX = CInt((e.PageBounds.Width - iLeft - CInt(.MeasureString(sFooter2, m_FontFooter).Width)) / 2)
                .DrawString(sFooter2, m_FontFooter, Brushes.MidnightBlue, iX, e.PageBounds.Height - 58)
            End With
        End If
    End Sub

    Private Sub BookmarkListPrinter_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles MyBase.QueryPageSettings
    End Sub

    Public Function GetCurrentPage() As Integer
        Return m_LastPage
    End Function

    Public Sub SetCurrentPage(ByVal value As Integer)
        m_LastPage = value
    End Sub
End Class
