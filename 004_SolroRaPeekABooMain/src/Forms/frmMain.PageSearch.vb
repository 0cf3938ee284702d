' Searches the pages in the form's two embedded browsers for words from the search boxes and marks
' each hit through MSHTML text ranges. It also drives the toolbar buttons that navigate, zoom,
' print and step between hits. HighlightTerms and ApplySearchTerm find matches, save each hit's
' prior formatting and a bookmark in _pendingItems under keys built from the browser name, a match
' index and the term, and then apply new formatting. ClearHighlights walks the page again, writes
' the saved values back and removes those keys. ScrollToMatch reads the bookmarks for
' next/previous stepping, and the document-completed handlers start marking once a page has
' loaded.
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.WebBrowserEx.Controls
Imports SolroRa.PeekABoo.Data.BLL
Imports mshtml

Namespace Forms
Partial Public Class frmMain
    Inherits KryptonForm

#Region "WINAPI Declarations "

#End Region

#Region "Local Variables "

    'current search string
    Private _highlightedTerms() As String

#End Region

#Region "Search Sutff"

    ''' <summary>
    ''' Highlights every term in the space-separated text in the browser and records what is needed to
    ''' undo it. Returns the number of matches handled.
    ''' </summary>
    Private Function HighlightTerms(ByVal text As String, ByVal browser As ExtendedWebBrowser) As Integer
        ' Picks which entry of options marks the current term; it advances once per term and
        ' wraps, so a fifth term gets the same value as the first.
        Dim counter As Integer
        Dim docText As IHTMLTxtRange
        Dim matchCount As Integer
        Dim searchString() As String = Nothing

        ' Four decoded formatting values used in rotation per term: with terms a b c d e, a and e
        ' both get options(0).
        Dim options() As String = {ResourceStrings.DecodeString(118694021), ResourceStrings.DecodeString(118694024), ResourceStrings.DecodeString(118694072), ResourceStrings.DecodeString(118694059)}
        ' MSHTML findText flags: 2 asks for whole words and 4 for matching case, so both check
        ' boxes checked give 6 and neither gives 0.
        Dim countOption As Integer = 0
        Try
            ' Trim removes only the outer spaces, so two spaces between words leave an empty entry
            ' in the array.
            searchString = text.Trim.Split(" "c)
            ' Old marks are undone with the old terms before they are replaced, because the saved
            ' keys contain the term text and could not be rebuilt from the new ones.
            If _highlightedTerms IsNot Nothing Then
                ClearHighlights(_highlightedTerms, browser)
            End If

            ' Stored before the length check, so even an empty search becomes the term list that
            ' later clears use.
            _highlightedTerms = searchString

            If _searchCaseCheckBox.Checked Then countOption += 4
            If _searchWholeWordCheckBox.Checked Then countOption += 2

            ' Runs after the clear above has read its saved values; it drops every entry,
            ' including those stored for the other browser and by ApplySearchTerm.
            _pendingItems.Clear()
            matchCount = 0
            If (text.Length > 0) _
                        AndAlso (browser.Document IsNot Nothing) _
                        AndAlso (browser.Document.DomDocument IsNot Nothing) _
                        AndAlso (CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get) IsNot Nothing) Then
                ' Two late-bound property reads on the DOM document yield the range to search; if
                ' the result is not an IHTMLTxtRange the cast throws and the Catch ends the
                ' method.
                docText = CType(CallByName(CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get), ResourceStrings.DecodeString(118694089), CallType.Get), IHTMLTxtRange)
                For Each str As String In searchString
                    ' A successful findText shrinks docText onto the hit; the count argument
                    ' limits each call to 500 characters forward from the range's start.
                    While docText.findText(str, 500, countOption)
                        ' A hit whose text equals this decoded value ends the loop for the current
                        ' term.
                        If (docText.text = ResourceStrings.DecodeString(118694014)) Then Exit While
                        With _pendingItems
                            ' Two queryCommandValue results are saved per hit under name, match
                            ' index and term, so ClearHighlights can put them back; the Contains
                            ' checks keep an existing key from being added again.
                            If Not .Contains(String.Format(ResourceStrings.DecodeString(118694119), browser.Name(), matchCount, str)) Then
                                .Add(docText.queryCommandValue(ResourceStrings.DecodeString(118693915)), _
                                        String.Format(ResourceStrings.DecodeString(118694119), browser.Name(), matchCount, str), Nothing, Nothing)
                            End If
                            If Not .Contains(String.Format(ResourceStrings.DecodeString(118693899), browser.Name(), matchCount, str)) Then
                                .Add(docText.queryCommandValue(ResourceStrings.DecodeString(118693935)), _
                                        String.Format(ResourceStrings.DecodeString(118693899), browser.Name(), matchCount, str), Nothing, Nothing)
                            End If
                            ' The bookmark key has no term in it; since matchCount is shared by
                            ' all terms, each hit still gets its own index for ScrollToMatch.
                            If Not .Contains(String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), matchCount)) Then
                                .Add(docText.getBookmark, String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), matchCount), Nothing, Nothing)
                            End If
                        End With
                        With docText
                            ' Applies the rotating value with the first command and a fixed
                            ' decoded value with the second; these are the two commands whose
                            ' earlier values were just saved.
                            .execCommand(ResourceStrings.DecodeString(118693915), False, options(counter))
                            .execCommand(ResourceStrings.DecodeString(118693935), False, ResourceStrings.DecodeString(118694004))
                            .collapse(False)  '  False collapses the text insertion point at the end of the text range
                            .moveToBookmark(docText.getBookmark)
                            .scrollIntoView(True) '  Set to True to scroll the start or anchor of the element or text range into view
                            .select()
                        End With
                        matchCount += 1
                        ' Lets the form repaint and handle input between hits, so a page with many
                        ' hits does not freeze the window.
                        System.Windows.Forms.Application.DoEvents()
                        ' matchCount counts across all terms, so once it passes 500 every later term
                        ' gets at most one more match before this exit.
                        If matchCount > 500 Then Exit While
                    End While
                    ' Advances the rotation after each term: with four options counter runs 0, 1,
                    ' 2, 3, 0.
                    If counter = options.Length - 1 Then
                        counter = 0
                    Else : counter += 1
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

        ' The hit count is also the number of bookmark keys, numbered 0 to count-1; if an
        ' exception stops the search, the count reached so far is returned.
        Return matchCount
    End Function

    ''' <summary>
    ''' Moves a fresh whole-document range to the bookmark saved for this browser and index, then
    ''' scrolls it into view and selects it; an index with no saved bookmark leaves the page
    ''' unchanged.
    ''' </summary>
    Private Sub ScrollToMatch(ByVal matchIndex As Integer, ByVal browser As ExtendedWebBrowser)
        Dim docText As IHTMLTxtRange
        Try
            If (browser.Document IsNot Nothing) _
            AndAlso (browser.Document.DomDocument IsNot Nothing) _
            AndAlso (CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get) IsNot Nothing) Then
                ' Only bookmarks still in _pendingItems can be reached, and HighlightTerms empties
                ' it on every run, so stepping follows the most recent marking.
                If _pendingItems.Contains(String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), matchIndex)) Then
                    docText = CType(CallByName(CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get), ResourceStrings.DecodeString(118694089), CallType.Get), IHTMLTxtRange)
                    With docText
                        .moveToBookmark(CStr(_pendingItems(String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), matchIndex))))
                        .scrollIntoView(True)
                        .select()
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks every occurrence of each term and, where values were saved for that occurrence, writes
    ''' the two saved command values back and forgets the three keys.
    ''' </summary>
    Private Sub ClearHighlights(ByVal searchString() As String, ByVal browser As ExtendedWebBrowser)
        Dim docText As IHTMLTxtRange
        ' Starts at 0 and runs on across all terms, mirroring matchCount in HighlightTerms so the
        ' rebuilt keys line up.
        Dim matchIndex As Integer

        Try
            If (searchString.Length > 0) _
                        AndAlso (browser.Document IsNot Nothing) _
                        AndAlso (browser.Document.DomDocument IsNot Nothing) _
                        AndAlso (CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get) IsNot Nothing) Then
                docText = CType(CallByName(CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get), ResourceStrings.DecodeString(118694089), CallType.Get), IHTMLTxtRange)
                For Each str As String In searchString
                    ' Empty terms, such as those left by doubled spaces, are skipped rather than
                    ' searched for.
                    If str.Length > 0 Then

                        ' Restoring depends on this walk finding matches in the same order that
                        ' HighlightTerms stored them, because matchIndex must equal the saved
                        ' match index for the keys to match. A match with no saved keys is only
                        ' skipped.
                        While docText.findText(str, 1073741823, 0)

                            ' This walk passes flags 0, so it finds text case-insensitively and
                            ' inside words, whatever flags were used when marking.
                            If _pendingItems.Contains(String.Format(ResourceStrings.DecodeString(118694119), browser.Name(), matchIndex, str)) Then
                                docText.execCommand(ResourceStrings.DecodeString(118693915), False, _
                                                         _pendingItems(String.Format(ResourceStrings.DecodeString(118694119), _
                                                                             browser.Name(), matchIndex, str)))
                                docText.execCommand(ResourceStrings.DecodeString(118693935), False, _
                                                         _pendingItems(String.Format(ResourceStrings.DecodeString(118693899), _
                                                                             browser.Name, matchIndex, str)))
                                With _pendingItems
                                    ' Dropping the keys once restored means a second clear of the
                                    ' same terms finds nothing to restore, and later runs can
                                    ' store fresh values under the same keys.
                                    .Remove(String.Format(ResourceStrings.DecodeString(118694119), browser.Name, matchIndex, str))
                                    .Remove(String.Format(ResourceStrings.DecodeString(118693899), browser.Name, matchIndex, str))
                                    .Remove(String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), matchIndex))
                                End With
                            End If

                            ' Collapsing to the end makes the next findText start after this hit,
                            ' so each occurrence is visited once and counted whether or not it had
                            ' saved keys.
                            docText.collapse(False)
                            matchIndex += 1

                        End While
                    End If
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    '''<summary>
    '''  ZOOM OF THE DOC
    '''</summary>
    Private Sub OnToolbarClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' One handler serves every toolbar button of both browsers; each Select Case True runs the
        ' branch whose button is the sender, and since sender is a single button at most one
        ' branch acts.
        Dim zoomCValue As Integer
        ' None of the current-browser buttons, Back, Forward and Find included, do anything until
        ' the page has a body.
        If (CType(_currentWebBrowser, WebBrowser).Document IsNot Nothing) _
            AndAlso (CType(_currentWebBrowser, WebBrowser).Document.Body IsNot Nothing) Then
            Select Case True
                Case sender Is _currentWebBackButton : CType(_currentWebBrowser, WebBrowser).GoBack()
                Case sender Is _currentWebForwardButton : CType(_currentWebBrowser, WebBrowser).GoForward()
                Case sender Is _currentWebFitHeightButton : CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                    ' Resets the style to the 100 value, then sets ceiling(control height /
                    ' decoded body attribute * 100); a 600-pixel control and an attribute of 800
                    ' give 75.
                    zoomCValue = CInt(Math.Ceiling(CType(_currentWebBrowser, WebBrowser).Height / (CDbl(CType(_currentWebBrowser, WebBrowser).Document.Body.GetAttribute(ResourceStrings.DecodeString(118694287))) / 1) * 100))
                    CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), zoomCValue)
                Case sender Is _currentWebFitWidthButton : CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                    ' Same fit for width: a 900-pixel control and an attribute of 1200 give
                    ' ceiling(75.0) = 75.
                    zoomCValue = CInt(Math.Ceiling(CType(_currentWebBrowser, WebBrowser).Width / CDbl(CType(_currentWebBrowser, WebBrowser).Document.Body.GetAttribute(ResourceStrings.DecodeString(118694328))) * 100))
                    CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), zoomCValue)
                Case sender Is _currentWebNormalButton : CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                Case sender Is _currentWebPrintButton : CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Print()
                Case sender Is _currentWebPrintPreviewButton : CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).ShowPrintPreviewDialog()

                Case sender Is _currentWebZoomInButton
                    ' Zoom rises in steps of 5 while below 500, so 495 becomes 500 and further
                    ' clicks do nothing.
                    If (_primaryZoomPercent < 500) Then
                        _primaryZoomPercent += 5
                        TryCast(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), _primaryZoomPercent)
                    End If
                Case sender Is _currentWebZoomOutButton
                    ' Zoom falls in steps of 5 while above 10, so 15 becomes 10 and stops there.
                    If (_primaryZoomPercent > 10) Then
                        _primaryZoomPercent -= 5
                        TryCast(_currentWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), _primaryZoomPercent)
                    End If
                Case sender Is _currentWebBookmarkPreviousButton
                    ' Steps back only while the index is above 1 and not past the count, and the
                    ' button is disabled once the index reaches 1.
                    If _currentMatchCount >= _currentMatchIndex AndAlso _currentMatchIndex > 1 Then
                        _currentMatchIndex -= 1
                        ScrollToMatch(_currentMatchIndex, _currentWebBrowser)
                    End If
                    _currentWebBookmarkPreviousButton.Enabled = _currentMatchIndex <> 1
                    _currentWebBookmarkNextButton.Enabled = True

                Case sender Is _currentWebBookmarkNextButton
                    ' With 3 hits and index 2, Next moves to 3 and then disables itself because
                    ' the index equals the count.
                    If _currentMatchCount > _currentMatchIndex Then
                        _currentMatchIndex += 1
                        ScrollToMatch(_currentMatchIndex, _currentWebBrowser)
                    End If

                    _currentWebBookmarkNextButton.Enabled = _currentMatchIndex <> _currentMatchCount
                    _currentWebBookmarkPreviousButton.Enabled = _currentMatchIndex > 0

                Case sender Is _currentWebFindButton
                    ' The typed text joins the drop-down history before it is searched, so it
                    ' stays listed even when nothing is found.
                    If _currentWebSearchComboBox.Items.Contains(_currentWebSearchComboBox.Text) = False Then
                        _currentWebSearchComboBox.Items.Add(_currentWebSearchComboBox.Text)
                    End If
                    If _currentWebSearchComboBox.Text.Length > 0 Then
                        ' A False result from ListPageFind shows a warning box; an empty box shows
                        ' a different warning instead.
                        If ListPageFind(_currentWebSearchComboBox.Text, True, True, False) = False Then
                            KryptonMessageBox.Show(Me, ResourceStrings.DecodeString(118694314), ResourceStrings.DecodeString(118694385), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        KryptonMessageBox.Show(Me, ResourceStrings.DecodeString(118694380), ResourceStrings.DecodeString(118694192), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
            End Select
        End If

        '-----------------------------------------------------------------------
        If (_previousWebBrowser.Document IsNot Nothing) _
            AndAlso (_previousWebBrowser.Document.Body IsNot Nothing) Then
            ' The previous-browser block is checked on its own, has no navigation, stepping or
            ' find buttons, and keeps its zoom in _secondaryZoomPercent so the two pages zoom
            ' independently.
            Select Case True
                Case sender Is _previousWebFitHeightButton
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                    zoomCValue = CInt(Math.Ceiling(CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Height / (CDbl(CType(_previousWebBrowser, WebBrowser).Document.Body.GetAttribute(ResourceStrings.DecodeString(118694287))) / 1) * 100))
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), zoomCValue)
                Case sender Is _previousWebFitWidthButton
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                    zoomCValue = CInt(Math.Ceiling(CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Width / CDbl(CType(_previousWebBrowser, WebBrowser).Document.Body.GetAttribute(ResourceStrings.DecodeString(118694328))) * 100))
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), zoomCValue)
                Case sender Is _previousWebNormalButton
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), 100)
                Case sender Is _previousWebPrintButton
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).Print()
                Case sender Is _previousWebPrintPreviewButton
                    CType(_previousWebBrowser, System.Windows.Forms.WebBrowser).ShowPrintPreviewDialog()

                Case sender Is _previousWebZoomInButton
                    If (_secondaryZoomPercent < 500) Then
                        _secondaryZoomPercent += 5
                        TryCast(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), _secondaryZoomPercent)
                    End If
                Case sender Is _previousWebZoomOutButton
                    If (_secondaryZoomPercent > 10) Then
                        _secondaryZoomPercent -= 5
                        TryCast(_previousWebBrowser, System.Windows.Forms.WebBrowser).Document.Body.Style = String.Format(ResourceStrings.DecodeString(118694303), _secondaryZoomPercent)
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Marks the first occurrence of each '|'-separated term, after undoing the terms last applied
    ''' to this browser, whose text is kept in _pendingItems under a per-browser key.
    ''' </summary>
    Private Sub ApplySearchTerm(ByVal strSearch As String, ByVal browser As ExtendedWebBrowser)
        Dim countOption As Integer = 0
        Dim searchString() As String
        Dim counter As Integer
        Dim docText As IHTMLTxtRange

        If _pendingItems.Contains(String.Format(ResourceStrings.DecodeString(118694186), browser.Name)) Then
            ' The stored search string becomes an array of terms through two late-bound calls
            ' whose member names and arguments are decoded at runtime.
            searchString = CType(CallByName(CallByName(_pendingItems(String.Format(ResourceStrings.DecodeString(118694186), browser.Name)), _
                                    ResourceStrings.DecodeString(118694209), CallType.Get, ResourceStrings.DecodeString(118717699), ResourceStrings.DecodeString(118739889)), _
                                ResourceStrings.DecodeString(118694263), CallType.Get, ResourceStrings.DecodeString(118739889)), String())
            ClearHighlights(searchString, browser)
            _pendingItems.Remove(String.Format(ResourceStrings.DecodeString(118694186), browser.Name))
        End If

        ' Saving the new search under the browser key lets the next call find and clear it.
        _pendingItems.Add(strSearch, String.Format(ResourceStrings.DecodeString(118694186), browser.Name), Nothing, Nothing)
        ' After a decoded replacement the text is split on '|': "red|car" gives {"red", "car"}.
        searchString = strSearch.Replace(ResourceStrings.DecodeString(118717699), ResourceStrings.DecodeString(118739889)).Split("|"c)

        ' Both flags are always set, so this marking matches whole words with case, unlike
        ' HighlightTerms, which follows the check boxes.
        countOption += 4
        countOption += 2

        If (browser.Document IsNot Nothing) _
                                AndAlso (browser.Document.DomDocument IsNot Nothing) _
                                AndAlso (CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get) IsNot Nothing) Then
            docText = CType(CallByName(CallByName(browser.Document.DomDocument, ResourceStrings.DecodeString(118694084), CallType.Get), ResourceStrings.DecodeString(118694089), CallType.Get), IHTMLTxtRange)
            For Each str As String In searchString
                If str.Length > 0 Then
                    ' A single findText call per term marks only its first hit.
                    If (docText.findText(str, 1, countOption)) Then
                        Try
                            With _pendingItems
                                ' Keys use counter, the position among terms that were found; if
                                ' storing or marking throws, the hit stays unmarked but counter
                                ' still advances.
                                .Add(docText.queryCommandValue(ResourceStrings.DecodeString(118693915)), String.Format(ResourceStrings.DecodeString(118694119), browser.Name(), counter, str), Nothing, Nothing)
                                .Add(docText.queryCommandValue(ResourceStrings.DecodeString(118693935)), String.Format(ResourceStrings.DecodeString(118693899), browser.Name(), counter, str), Nothing, Nothing)
                                If .Contains(String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), counter)) = False Then
                                    .Add(docText.getBookmark, String.Format(ResourceStrings.DecodeString(118693983), browser.Name(), counter), Nothing, Nothing)
                                End If

                            End With
                            With docText
                                ' Every term gets the first decoded option value here, with no
                                ' rotation.
                                .execCommand(ResourceStrings.DecodeString(118693915), False, ResourceStrings.DecodeString(118694021))
                                .execCommand(ResourceStrings.DecodeString(118693935), False, ResourceStrings.DecodeString(118694004))
                                .collapse(False)  '  False collapses the text insertion point at the end of the text range
                                .moveToBookmark(docText.getBookmark)
                                .scrollIntoView(True) '  Set to True to scroll the start or anchor of the element or text range into view
                                .select()
                            End With
                        Catch
                        End Try
                        ' Advancing only on a found term keeps key indices consecutive: with terms
                        ' a, b, c and b absent, a gets 0 and c gets 1.
                        counter += 1
                    End If
                End If
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Marks the words of the search box in the current page, or in the previous one, once it has
    ''' loaded; without highlight, or without words, the marks of that page are taken off.
    ''' </summary>
    Private Sub HighlightSearchResults(ByVal highlight As Boolean, ByVal current As Boolean)
        ' Chooses the current browser or the previous one.
        Dim browser As ExtendedWebBrowser = If(current, _currentWebBrowser, _previousWebBrowser)
        ' Spaces become '|' for ApplySearchTerm: "a  b" gives "a||b", whose empty middle term
        ' ApplySearchTerm skips.
        If highlight AndAlso _searchComboBox.Text.Trim().Length > 0 Then
            ApplySearchTerm(_searchComboBox.Text.Trim().Replace(" "c, "|"c), browser)
        ElseIf _highlightedTerms IsNot Nothing Then
            ' Clearing uses the terms recorded by the last HighlightTerms run, not the text now in
            ' the search box.
            ClearHighlights(_highlightedTerms, browser)
        End If
    End Sub

    Private Sub OnBackEnabledUpdate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Mirrors the browser's CanGoBack onto the Back button.
        _currentWebBackButton.Enabled = CType(_currentWebBrowser, WebBrowser).CanGoBack
    End Sub

    Private Sub OnForwardEnabledUpdate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Mirrors the browser's CanGoForward onto the Forward button.
        _currentWebForwardButton.Enabled = CType(_currentWebBrowser, WebBrowser).CanGoForward

    End Sub

    Private Sub OnPageDocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        ' Marks the search words first; HighlightTerms below, when it runs, then empties
        ' _pendingItems, dropping the keys this call saved.
        HighlightSearchResults(True, True)
        Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        ' The bookmark row is looked up by the browser's Tag rendered as text.
        bookmark = BookmarkDB.GetBookmarkByKey(MessageBoxHelper.ToText(_currentWebBrowser.Tag))
        If (Me._mainNavigator.SelectedPage Is Me._searchPage) AndAlso (CType(_currentWebBrowser, System.Windows.Forms.WebBrowser).Url.AbsoluteUri = bookmark.url) Then
            ' Full hit marking and stepping run only when the search page is selected and the
            ' loaded URL equals the bookmark's URL; Next is enabled only if at least one hit was
            ' found.
            _currentMatchCount = HighlightTerms(Me._searchComboBox.Text, _currentWebBrowser)
            _currentWebBookmarkPreviousButton.Enabled = False
            _currentWebBookmarkNextButton.Enabled = _currentMatchCount > 0
        End If

    End Sub

    Private Sub OnFirstCancelClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Setting Cancel to True refuses every close request routed to this handler.
        e.Cancel = True
    End Sub

    Private Sub OnRefreshDocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        ' Once the previous browser's page loads, it gets the first-hit marking of the search
        ' words.
        HighlightSearchResults(True, False)
    End Sub

    Private Sub OnSecondCancelClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True
    End Sub

End Class
End Namespace
