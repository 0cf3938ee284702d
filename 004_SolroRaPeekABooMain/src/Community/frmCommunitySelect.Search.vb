' Drives the community selection dialog in one of three modes held in _searchMode. On load, the
' mode decides which page of PageNavigator is shown, the form title, and which tree, menu or grid
' is filled. The confirm button then runs the sync routine for that mode and closes the dialog
' with DialogResult.OK. Library searches run asynchronously through _communityProxy: it is created
' on load, raises LibrarySearchCompleted to fill ResultGrid, and is aborted when the form closes.
' DetailGrid keeps a total of its CommentColumn values, and SecondaryHeader shows that total again
' after every add or remove.
Imports System.IO
Imports System.Text

Imports CK = ComponentFactory.Krypton.Toolkit

Imports SolroRa.Controls
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports SolroRa.PeekABoo.Main.WSCommunity

Namespace Community

   Partial Public Class frmCommunitySelect
      Inherits CK.KryptonForm

      ''' <summary>
      ''' Each mode runs the same way: show a wait cursor, call OpeningLongForm on the owner, run
      ''' its sync routine, call ClosingLongForm, then report the returned count. The owner must be
      ''' a frmMain, or the DirectCast throws. If _searchMode matches none of the three modes,
      ''' control falls through to Exit_Routine and the dialog closes with OK without syncing
      ''' anything.
      ''' </summary>
      Private Sub OnConfirmClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
         Dim intItems As Integer
         If _searchMode = Defaults.CommunitySelection.Members_for_Selected_Groups Then

            SearchBox.Visible = False
            StatusLabel.Text = LocalizedResources.GetText1215()
            StatusLabel.Visible = True
            LoadProgress.Visible = True
            Me.Cursor = Cursors.WaitCursor
            DirectCast(Me.Owner, frmMain).OpeningLongForm(Me)

            ' While SyncCheckedBookmarksToAccount runs, every header button, Cancel and Refresh
            ' are disabled, so none of them can reload the tree or close the dialog partway
            ' through. The same controls are enabled again in the same order afterwards.
            SelectHeader.Enabled = CK.ButtonEnabled.False
            ImportHeader.Enabled = CK.ButtonEnabled.False
            ActionHeader.Enabled = CK.ButtonEnabled.False
            ExportHeader.Enabled = CK.ButtonEnabled.False

            CancelButton.Enabled = False
            RefreshButton.Enabled = False
            ClearHeader.Enabled = CK.ButtonEnabled.False

            OkButton.Visible = True
            intItems = SyncCheckedBookmarksToAccount()

            SelectHeader.Enabled = CK.ButtonEnabled.True
            ImportHeader.Enabled = CK.ButtonEnabled.True
            ActionHeader.Enabled = CK.ButtonEnabled.True
            ExportHeader.Enabled = CK.ButtonEnabled.True

            CancelButton.Enabled = True
            RefreshButton.Enabled = True
            ClearHeader.Enabled = CK.ButtonEnabled.True

            OkButton.Visible = False

            ' In this mode SearchBox.Text was set during Load to the summary of the preselected
            ' node, so the sync summary is recorded under that text.
            AddSyncSummary(SearchBox.Text, intItems)

            Me.Cursor = Cursors.Default
            DirectCast(Me.Owner, frmMain).ClosingLongForm()
            StatusLabel.Visible = False
            LoadProgress.Visible = False
            CK.KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText180(), intItems, Environment.NewLine), _
               LocalizedResources.GetText1093(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            GoTo Exit_Routine

         ElseIf _searchMode = Defaults.CommunitySelection.Users_for_Public_Studies Then

            Me.Cursor = Cursors.WaitCursor
            DirectCast(Me.Owner, frmMain).OpeningLongForm(Me)

            intItems = SyncCheckedBookmarks()

            Me.Cursor = Cursors.Default
            DirectCast(Me.Owner, frmMain).ClosingLongForm()

            ' A count of zero closes the dialog without any message.
            If intItems > 0 Then
               ' DoEvents processes pending window messages, such as the cursor change and the
               ' owner's closing work, before the modal message box blocks.
               Application.DoEvents()
               CK.KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1331(), intItems), LocalizedResources.GetText943(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            GoTo Exit_Routine

         ElseIf _searchMode = Defaults.CommunitySelection.Groups_for_My_Users Then

            Me.Cursor = Cursors.WaitCursor
            DirectCast(Me.Owner, frmMain).OpeningLongForm(Me)

            intItems = SyncLibrarySearchResults()

            Me.Cursor = Cursors.Default
            DirectCast(Me.Owner, frmMain).ClosingLongForm()
            If intItems > 0 Then
               CK.KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1330(), intItems), LocalizedResources.GetText942(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            GoTo Exit_Routine
         End If

Exit_Routine:
         Me.DialogResult = DialogResult.OK
         Me.Close()
      End Sub

      ''' <summary>
      ''' The three header buttons act as a group. All are set to Checked and then the clicked one
      ''' is set to Unchecked, so only the active one looks different. Its UniqueName then picks
      ''' which loader refills the tree.
      ''' </summary>
      Private Sub OnGroupButtonClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportHeader.Click, SelectHeader.Click, ClearHeader.Click
         Dim clickedButton As CK.ButtonSpecHeaderGroup = DirectCast(sender, CK.ButtonSpecHeaderGroup)
         ImportHeader.Checked = CK.ButtonCheckState.Checked
         SelectHeader.Checked = CK.ButtonCheckState.Checked
         ClearHeader.Checked = CK.ButtonCheckState.Checked
         clickedButton.Checked = CK.ButtonCheckState.Unchecked

         Select Case clickedButton.UniqueName
            Case ImportHeader.UniqueName
               LoadFolderTree()
            Case SelectHeader.UniqueName
               LoadBookmarkTree()
            Case ClearHeader.UniqueName
               LoadWebSiteNodes()
         End Select
      End Sub

      ''' <summary>
      ''' ActionHeader checks every top-level node and ExportHeader unchecks them.
      ''' CountBookmarkNodes runs on each node, but its return value is ignored here.
      ''' </summary>
      Private Sub OnCheckAllNodesClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionHeader.Click, ExportHeader.Click
         Dim clickedButton As CK.ButtonSpecHeaderGroup = DirectCast(sender, CK.ButtonSpecHeaderGroup)
         Dim node As SolroRa.EntrySet.Lists.Node

         Select Case clickedButton.UniqueName
            Case ActionHeader.UniqueName
               For Each node In CategoryTree.Nodes
                  node.Checked = True
                  CountBookmarkNodes(node)
               Next
            Case ExportHeader.UniqueName
               For Each node In CategoryTree.Nodes
                  node.Checked = False
                  CountBookmarkNodes(node)
               Next
         End Select
      End Sub

      ''' <summary>
      ''' Stops a search that is still in flight when the dialog closes for any reason, including
      ''' after confirm. The null check covers a close that happens before Load has created the
      ''' proxy.
      ''' </summary>
      Private Sub AbortSearchOnClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
         If _communityProxy IsNot Nothing Then
            _communityProxy.Abort()
         End If
      End Sub

      ''' <summary>
      ''' The proxy is created for _selectedCategory and its completed handler is attached before
      ''' any control can start a search. ClosingLongForm is called on the owner once the page for
      ''' the mode has been filled.
      ''' </summary>
      Private Sub LoadFormForSearchMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
         Dim strParent As String = String.Empty
         Dim intItem As Integer
         Dim strList As String
         Dim node As SolroRa.EntrySet.Lists.Node

         Cursor.Current = Cursors.WaitCursor
         _communityProxy = New WSCommunityProxy(_selectedCategory)
         AddHandler _communityProxy.LibrarySearchCompleted, AddressOf OnLibrarySearchCompleted

         ApplyCommunityImages()
         Select Case _searchMode
            Case Defaults.CommunitySelection.Members_for_Selected_Groups
               DetailPage.Visible = True
               PageNavigator.SelectedPage = DetailPage
               DefaultPage.Visible = False
               ListPage.Visible = False
               SearchBox.Visible = True
               StatusLabel.Visible = True
               Text = LocalizedResources.GetText948()
               LoadFolderTree()
               ' Keys in SelectedList that are not in CategoryTree are skipped. Each matched node
               ' is checked, expanded and scrolled into view. Afterwards strParent holds the text
               ' of the last matched node and intItem holds the value CountBookmarkNodes returned
               ' for it. For example, with keys A and B both found, the summary uses B's text and
               ' B's count.
               If SelectedList.Count > 0 Then
                  For Each strList In SelectedList
                     node = CategoryTree.GetNodeByKey(strList)
                     If node IsNot Nothing Then
                        strParent = node.Text
                        intItem += 1
                        node.Checked = True
                        node.EnsureVisible()
                        node.ExpandAll()
                        intItem = CountBookmarkNodes(node)
                     End If
                  Next
               End If
               ' The summary is written only when that last count is positive. Otherwise SearchBox
               ' keeps its existing text.
               If intItem > 0 Then
                  SearchBox.Text = String.Format(ResourceStrings.DecodeString(118736858), strParent, intItem)
               End If

            Case Defaults.CommunitySelection.Users_for_Public_Studies
               ListPage.Visible = True
               PageNavigator.SelectedPage = ListPage
               DefaultPage.Visible = False
               DetailPage.Visible = False
               Text = LocalizedResources.GetText944()
               RefreshButton.Text = LocalizedResources.GetText679()
               LoadCountryColumns()
               RefreshCommunityRows()

            Case Defaults.CommunitySelection.Groups_for_My_Users
               DefaultPage.Visible = True
               PageNavigator.SelectedPage = DefaultPage
               ListPage.Visible = False
               DetailPage.Visible = False
               RefreshButton.Text = LocalizedResources.GetText679()
               Text = LocalizedResources.GetText947()
               LoadCountryMenu()
               UpdateBookmarkCountHeading()
         End Select
         DirectCast(Me.Owner, frmMain).ClosingLongForm()
         Cursor.Current = Cursors.Default
      End Sub

      ''' <summary>
      ''' One pass over DetailGrid both totals CommentColumn and detects a row whose KeyColumn
      ''' equals strEntry. A duplicate shows a warning and adds nothing. A new row gets a display
      ''' label numbered Rows.Count + 1 with the entry in proper case, the raw key, a fixed weight
      ''' of 10, and the current filter string. Example: two rows weighing 10 each give 20, and
      ''' adding a third row makes 30. The heading is refreshed in both branches. CInt throws if a
      ''' CommentColumn value is not numeric.
      ''' </summary>
      Private Sub AddEntryToGrid(ByVal strEntry As String)
         Dim intTotal As Integer
         Dim blnExists As Boolean
         Dim strFilters As String = GetCheckedFilters()
         Dim dgvr As DataGridViewRow

         For Each dgvr In DetailGrid.Rows
            intTotal += CInt(dgvr.Cells(CommentColumn.Name).Value)
            If CStr(dgvr.Cells(KeyColumn.Name).Value) = strEntry Then
               blnExists = True
            End If
         Next

         If blnExists Then
            CK.KryptonMessageBox.Show(LocalizedResources.GetText1323(), LocalizedResources.GetText013(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Else
            DetailGrid.Rows.Add(New Object() {String.Format(ResourceStrings.DecodeString(118736842), DetailGrid.Rows.Count + 1, StrConv(strEntry, VbStrConv.ProperCase)), strEntry, 10, strFilters})
            intTotal += 10
         End If
         SecondaryHeader.ValuesSecondary.Heading = String.Format(LocalizedResources.GetText1170(), intTotal)
      End Sub

      ''' <summary>
      ''' First collects the ValueColumn text of every row that has a selected cell in columns 0 to
      ''' 2, one per line, and shows it in a Yes/No prompt. The heading is set after the prompt,
      ''' whichever answer is given.
      ''' </summary>
      Private Sub RemoveSelectedRows()
         Dim intTotal As Integer
         Dim sb As New StringBuilder

         For Each dgvr As DataGridViewRow In DetailGrid.Rows
            If dgvr.Cells(0).Selected OrElse dgvr.Cells(1).Selected OrElse dgvr.Cells(2).Selected Then
               sb.Append(dgvr.Cells(ValueColumn.Name).Value.ToString().Trim())
               sb.AppendLine()
            End If
         Next

         If CK.KryptonMessageBox.Show(String.Format(LocalizedResources.GetText059(), Environment.NewLine, sb.ToString), LocalizedResources.GetText858(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Rows are walked from last to first so that RemoveAt does not shift rows not yet
            ' visited. A row is removed when the text built from its first cell and a line break
            ' is found in the collected list. Each kept row adds its CommentColumn weight to the
            ' new total.
            For intRow As Integer = DetailGrid.Rows.Count - 1 To 0 Step -1
               If sb.ToString.IndexOf(String.Format(ResourceStrings.DecodeString(118736891), DetailGrid.Rows(intRow).Cells(0).Value, Environment.NewLine)) > -1 Then
                  ' Every peek_bookmarks row matching the grid row's key is deleted along with its
                  ' HTML image page and MHT file on disk. The row is then removed from the
                  ' dataset, and the grid row follows.
                  Dim bookmarkRows As Bookmarks.peek_bookmarksRow() = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118736878), CInt(DetailGrid.Rows(intRow).Cells(KeyColumn.Name).Value))), Bookmarks.peek_bookmarksRow())
                  For Each bookmarkRow As Bookmarks.peek_bookmarksRow In bookmarkRows
                     If File.Exists(bookmarkRow.HTMLImagePage(False)) Then
                        File.Delete(bookmarkRow.HTMLImagePage(False))
                     End If
                     If File.Exists(bookmarkRow.MHTLMFilename(False)) Then
                        File.Delete(bookmarkRow.MHTLMFilename(False))
                     End If
                     BookmarkDB.ds.peek_bookmarks.Removepeek_bookmarksRow(bookmarkRow)
                  Next
                  DetailGrid.Rows.RemoveAt(intRow)
               Else
                  intTotal += CInt(DetailGrid.Rows(intRow).Cells(CommentColumn.Name).Value)
               End If
            Next
            ' CloseButton is what calls this method, so it stays disabled after a confirmed
            ' removal.
            CloseButton.Enabled = False
         End If
         SecondaryHeader.ValuesSecondary.Heading = String.Format(LocalizedResources.GetText1169(), intTotal)
      End Sub

      ''' <summary>
      ''' Shows the busy indicator and disables Run, Export and Print until OnLibrarySearchCompleted
      ''' restores them. The result grid is cleared first, so an earlier result never stays visible.
      ''' LibrarySearchAsync returns at once, and the search text, filter string and Number go to
      ''' the proxy unchanged.
      ''' </summary>
      Private Sub StartLibrarySearch(ByVal SearchText As String, ByVal Number As Integer)
         BusyMenuItem.LoadingCircleControl.Active = True
         BusyMenuItem.Visible = True
         RunButton.Enabled = False
         ExportSplitButton.Enabled = False
         PrintButton.Enabled = False

         Dim strTimeRange As String = GetCheckedFilters()

         ResultGrid.Rows.Clear()
         If ResultGrid.Columns.Count <> 0 Then ResultGrid.Columns(0).HeaderText = LocalizedResources.GetText1292()

         _communityProxy.LibrarySearchAsync(SearchText, strTimeRange, Number)
      End Sub

      ''' <summary>
      ''' Builds the filter string used for both the search time range and the detail grid's filter
      ''' column. When ExportMenuItem is checked, the string is empty. Otherwise the text of each
      ''' checked submenu item under a top-level item that has a Tag is appended in turn, and
      ''' top-level items without a Tag are skipped.
      ''' </summary>
      Private Function GetCheckedFilters() As String
         Dim sb As New StringBuilder
         Dim mnu, mnuSub As ToolStripMenuItem
         If ExportMenuItem.Checked Then
            sb.Append(String.Empty)
         Else
            For Each mnu In ExportSplitButton.DropDownItems
               If mnu.Tag IsNot Nothing Then
                  For Each mnuSub In mnu.DropDownItems
                     If mnuSub.Checked Then
                        sb.AppendFormat(ResourceStrings.DecodeString(118736646), mnuSub.Text)
                     End If
                  Next
               End If
            Next
         End If
         Return sb.ToString
      End Function

      ''' <summary>
      ''' A null result leaves the grid empty but still restores the buttons below. If binding
      ''' yields no columns, three empty placeholder columns are added so that the formatting of
      ''' columns 0 to 2 can still run, and Print stays disabled. The header of column 0 shows the
      ''' row count of the first result table.
      ''' </summary>
      Private Sub OnLibrarySearchCompleted(ByVal sender As Object, ByVal e As LibrarySearchCompletedEventArgs)

         If e.Result IsNot Nothing Then
            ResultGrid.BindData(e.Result, ResourceStrings.DecodeString(118736650))
            DirectCast(ResultGrid, DataGridView).AllowUserToResizeColumns = True
            If ResultGrid.Columns.Count = 0 Then
               ResultGrid.Columns.Add(ResourceStrings.DecodeString(118736673), String.Empty)
               ResultGrid.Columns.Add(ResourceStrings.DecodeString(118736733), String.Empty)
               ResultGrid.Columns.Add(ResourceStrings.DecodeString(118736713), String.Empty)
               PrintButton.Enabled = False
            Else
               PrintButton.Enabled = True
            End If
            ResultGrid.Columns(0).HeaderText = String.Format(LocalizedResources.GetText1294(), Environment.NewLine, e.Result.Tables(0).Rows.Count)
            ResultGrid.Columns(0).Width = 140
            ResultGrid.Columns(0).Frozen = True
            ResultGrid.Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            ResultGrid.Columns(1).HeaderText = String.Format(LocalizedResources.GetText1293(), Environment.NewLine)
            ResultGrid.Columns(1).Width = 70
            ResultGrid.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ResultGrid.Columns(2).HeaderText = LocalizedResources.GetText233()
            ResultGrid.Columns(2).Width = 400
            ResultGrid.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

         End If

         ' Runs whether or not a result came back. Print is left as set above, so it stays
         ' disabled after a null result.
         RunButton.Enabled = True
         ExportSplitButton.Enabled = True
         BusyMenuItem.LoadingCircleControl.Active = False
         BusyMenuItem.Visible = False

      End Sub

      ''' <summary>
      ''' Dispatches by the button's Name. Run searches the filter text with 100 as Number. Print
      ''' adds the trimmed filter text to DetailGrid. Close removes the selected DetailGrid rows.
      ''' </summary>
      Private Sub OnToolbarItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click, PrintButton.Click, CloseButton.Click
         Dim tsb As ToolStripButton = DirectCast(sender, ToolStripButton)

         Select Case tsb.Name
            Case RunButton.Name
               StartLibrarySearch(FilterTextBox.Text, 100)
            Case PrintButton.Name
               AddEntryToGrid(FilterTextBox.Text.Trim)
            Case CloseButton.Name
               RemoveSelectedRows()
         End Select
      End Sub

      ''' <summary>
      ''' Enter works like the Run button. Setting Handled stops further processing of the key.
      ''' </summary>
      Private Sub OnEnterKeyPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FilterTextBox.KeyDown
         If e.KeyCode = Keys.Enter Then
            e.Handled = True
            StartLibrarySearch(FilterTextBox.Text, 100)
         End If
      End Sub

   End Class
End Namespace
