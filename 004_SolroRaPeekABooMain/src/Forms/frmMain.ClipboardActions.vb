' Moves folders and bookmarks inside and between bookmark types, and opens or previews bookmarks,
' for the main form. MoveItem handles drag-and-drop and cut/paste. It pauses the two file
' watchers, moves folder directories through PasteFile, and updates rows through BookmarkDB and
' the type-specific move and delete calls. When a folder changes type, it relies on MoveFolder to
' retag everything nested in it. ShowBookmarks either loads the current and previous archives into
' the in-window browsers or hands each key to OpenBookmarks, which opens URLs or saved archives
' through OpenDocument. Image and archive file names come from row properties, so old names are
' read before a row changes and the files are then moved to the names the changed row gives.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Runtime.InteropServices
Imports SolroRa.EntrySet.Lists
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL

Namespace Forms
Partial Public Class frmMain
	Inherits KryptonForm

#Region " Declarations "

#End Region

#Region " Cut, Copy, Paste, and Delete events "

	''' <summary>
	''' Recursively gives every bookmark and subfolder under folder the new type. A failed file move
	''' is ignored, and the row is still saved with Add. Subfolders are re-parented to
	''' folder.folder_id and saved before the call recurses into them, so each level's bookmarks are
	''' retyped under their own saved folder.
	''' </summary>
	Private Sub MoveFolder(ByRef folder As Data.Bookmarks.peek_foldersRow, ByVal new_type As TypeOfBookmark)
		For Each bookmark As Data.Bookmarks.peek_bookmarksRow In folder.Getpeek_bookmarksRows
			' The three names are read while the bookmark still has its old type; the same
			' properties read after the type change below give the destination names.
			Dim image_file As String = bookmark.HTMLImagePage(False)
			Dim image_lg As String = bookmark.HTMLImagePage(True)
			Dim archive As String = bookmark.MHTLMFilename(False)

			bookmark.bookmark_type = new_type

			Try
				If IO.File.Exists(image_file) Then
					IO.File.Move(image_file, bookmark.HTMLImagePage(False))
				End If
				If IO.File.Exists(image_lg) Then
					IO.File.Move(image_lg, bookmark.HTMLImagePage(True))
				End If
				If IO.File.Exists(archive) Then
					IO.File.Move(archive, bookmark.MHTLMFilename(False))
				End If
			Catch ex As Exception
			End Try

			bookmark.Add(String.Empty)
		Next
		' Subfolders are looked up by folder.Key, which does not change here, so the lookup still
		' finds them after their rows are updated.
		For Each sub_folder As Data.Bookmarks.peek_foldersRow In BookmarkDB.GetFoldersByKey(folder.Key)
			sub_folder.folder_type = new_type
			sub_folder.parent_id = folder.folder_id

			sub_folder.Add(sub_folder.folder_name)

			MoveFolder(sub_folder, new_type)
		Next
	End Sub

	''' <summary>
	''' Moves a folder or bookmark to the target item.
	''' </summary>
	''' <param name="dragged">Keys to the item being dragged, or cut and pasted.</param>
	''' <param name="target">Key to the target item.</param>
	''' <param name="dragging">If true it's a drag and drop operation and the source file of a bookmark is removed.</param>
	Private Sub MoveItem(ByRef dragged As String, ByVal target As String, ByVal dragging As Boolean)
		' Both watchers are switched off so the file copies, moves and deletes below do not raise
		' watcher events while the move runs. They are switched back on at the bottom of the
		' method, or before a folder error is rethrown.
		_imageFilesWatcher.EnableRaisingEvents = False
		_mhtmlFilesWatcher.EnableRaisingEvents = False

		' A key beginning with this decoded resource string is looked up as a folder; every other
		' key is handled as a bookmark in the Else branch.
		If dragged.StartsWith(ResourceStrings.DecodeString(118735197)) Then
			Try
				Dim from_folder As Data.Bookmarks.peek_foldersRow = BookmarkDB.GetFolderByKey(dragged)
				Dim to_folder As Data.Bookmarks.peek_foldersRow = BookmarkDB.GetFolderByKey(target)

				' Same type means the folder stays in the same bookmark store. Otherwise, the
				' branch below changes its type and removes it from its old store.
				If from_folder.folder_type = to_folder.folder_type Then
					' parentId starts as the target's id. It becomes -1 once the target already
					' has a subfolder with the same name, which means the two folders are merged.
					Dim parentId As Integer = to_folder.folder_id
					' The application-side folder moves first, to a path formatted from the
					' target's application path and the source folder name; PasteFile does nothing
					' if that path is the source itself.
					PasteFile(from_folder.FolderApplicationPath, String.Format(ResourceStrings.DecodeString(118726336), to_folder.FolderApplicationPath, from_folder.folder_name))

					Dim sub_folders As Data.Bookmarks.peek_foldersRow() = BookmarkDB.GetFoldersByKey(to_folder.Key)

					' The name comparison is case-insensitive through ToLower. On a match,
					' to_folder becomes the existing subfolder, so the file move, merge and view
					' refresh below all use it. If several subfolders match, the last one found
					' wins.
					For Each folder As Data.Bookmarks.peek_foldersRow In sub_folders
						If folder.folder_name.ToLower = from_folder.folder_name.ToLower Then
							parentId = -1
							to_folder = folder
						End If
					Next

					Select Case from_folder.folder_type
						Case TypeOfBookmark.IE
							' A moved folder's files go into a folder of its name in the target; a
							' merge's into the folder already there.
							PasteFile(from_folder.PathFull, If(parentId = -1, to_folder.PathFull, String.Format(ResourceStrings.DecodeString(118726336), to_folder.PathFull, from_folder.folder_name)))
							If parentId = -1 Then
								Dim dragged_node As Node = _bookmarksTreeView.GetNodeByKey(dragged)
								Dim newParent As Node = _bookmarksTreeView.GetNodeByKey(to_folder.Key)

								' The loop runs backwards because MoveTo takes each child out of
								' dragged_node.Nodes. With three children it moves indexes 2, 1
								' and 0, and no index is skipped.
								For i As Integer = dragged_node.Nodes.Count - 1 To 0 Step -1
									dragged_node.Nodes(i).MoveTo(newParent)
								Next

								_bookmarksTreeView.Nodes.Remove(dragged_node)

								Application.DoEvents()

								' In a merge, the source row is deleted only after its tree
								' children have been moved under the existing folder's node.
								from_folder.Delete(True)
							Else
								from_folder.parent_id = parentId
							End If
						Case TypeOfBookmark.Firefox
							from_folder.parent_id = parentId
							BookmarkDB.FirefoxItemMove(from_folder.browser_id, to_folder.browser_id)
						Case TypeOfBookmark.Chrome
							BookmarkDB.ChromeFolderMove(from_folder, to_folder)
							from_folder.parent_id = parentId
					End Select

					' Select Case True runs only the first checked view button. Folder view passes
					' True as the extra argument. If no button is checked, the view is not
					' refreshed.
					Select Case True
						Case _viewByFolderButton.Checked
							ShowFolderPrimary(to_folder.Key, True)
						Case _viewByAtoZButton.Checked
							ShowFolderPrimary(to_folder.Key)
						Case _viewByWebSiteButton.Checked
							ShowFolderPrimary(to_folder.Key)
						Case _viewByTagsButton.Checked
							ShowFolderPrimary(to_folder.Key)
					End Select

				Else
					' For a change of type, the application folder is moved the same way. Each
					' target type then removes the source's entry from its old store, saves the
					' folder with the new parent and type, and calls MoveFolder to retype its
					' contents.
					PasteFile(from_folder.FolderApplicationPath, String.Format(ResourceStrings.DecodeString(118726336), to_folder.FolderApplicationPath, from_folder.folder_name))

					Select Case to_folder.folder_type
						Case TypeOfBookmark.IE
							PasteFile(from_folder.PathFull, String.Format(ResourceStrings.DecodeString(118726336), to_folder.PathFull, from_folder.folder_name))

							If from_folder.folder_type = TypeOfBookmark.Firefox Then
								BookmarkDB.FirefoxFolderDelete(from_folder)
							ElseIf from_folder.folder_type = TypeOfBookmark.Chrome Then
								BookmarkDB.ChromeFolderDelete(from_folder)
							End If

							from_folder.parent_id = to_folder.folder_id
							from_folder.folder_type = to_folder.folder_type
							from_folder.Add(from_folder.folder_name)

							Me.MoveFolder(from_folder, TypeOfBookmark.IE)

						Case TypeOfBookmark.Firefox
							If from_folder.folder_type = TypeOfBookmark.IE Then
								' When the folder leaves TypeOfBookmark.IE, its directory is
								' deleted outright rather than moved; its bookmarks remain as rows
								' and MoveFolder retypes them.
								If IO.Directory.Exists(from_folder.PathFull) Then
									IO.Directory.Delete(from_folder.PathFull, True)
								End If
							ElseIf from_folder.folder_type = TypeOfBookmark.Chrome Then
								BookmarkDB.ChromeFolderDelete(from_folder)
							End If

							from_folder.parent_id = to_folder.folder_id
							from_folder.folder_type = to_folder.folder_type
							from_folder.Add(from_folder.folder_name)

							Me.MoveFolder(from_folder, TypeOfBookmark.Firefox)

						Case TypeOfBookmark.Chrome
							If from_folder.folder_type = TypeOfBookmark.IE Then
								If IO.Directory.Exists(from_folder.PathFull) Then
									IO.Directory.Delete(from_folder.PathFull, True)
								End If
							ElseIf from_folder.folder_type = TypeOfBookmark.Firefox Then
								BookmarkDB.FirefoxFolderDelete(from_folder)
							End If

							from_folder.parent_id = to_folder.folder_id
							from_folder.folder_type = to_folder.folder_type
							from_folder.Add(from_folder.folder_name)

							Me.MoveFolder(from_folder, TypeOfBookmark.Chrome)

					End Select
				End If

				' Changes are saved once, at the end of the folder branch; any exception before
				' this point skips the save and is rethrown by the handler below.
				BookmarkDB.UpdateDS(True)
			Catch ex As Exception
				' Folder errors are rethrown to the caller, while bookmark errors below are
				' swallowed. The watchers are switched back on first.
				_imageFilesWatcher.EnableRaisingEvents = True
				_mhtmlFilesWatcher.EnableRaisingEvents = True
				Throw
			End Try
		Else 'if a bookmark
			' copies the bookmark both in the DB and in the file system.
			'if removing and it is a drag/drop operation then must remove the file from the source folder too.  (dragging = true)
			Try
				Dim from_bookmark As Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(dragged)
				' bmR receives a copy of the source row's values taken before any field changes,
				' and the Chrome bookmark move gets it alongside the changed row.
				Dim bmR As Data.Bookmarks.peek_bookmarksRow = BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow

				If Not from_bookmark Is Nothing Then
					bmR.ItemArray = CType(from_bookmark.ItemArray.Clone(), Object())

					Dim to_bookmark As Data.Bookmarks.peek_bookmarksRow = Nothing
					Dim to_folder As Data.Bookmarks.peek_foldersRow = Nothing

					Dim path As String = String.Empty
					' The .url path is read before folder_id changes, so it still points at the
					' source folder.
					Dim old_filename As String = from_bookmark.UrlPathFileName

					' The target can be a folder or a bookmark. Dropping on a bookmark puts the
					' item into that bookmark's folder. A target no longer found moves nothing, and
					' the watchers are switched back on below.
					If target.StartsWith(ResourceStrings.DecodeString(118735197)) Then
						to_folder = BookmarkDB.GetFolderByKey(target)
						If Not to_folder Is Nothing Then
							path = to_folder.PathFull
						Else
							Exit Try
						End If

					Else
						to_bookmark = BookmarkDB.GetBookmarkByKey(target)
						If Not to_bookmark Is Nothing Then
							path = to_bookmark.BookmarkApplicationPath(False)
							to_folder = to_bookmark.peek_foldersRow
						Else
							Exit Try
						End If

					End If

					' These names are also captured before folder_id and bookmark_type change,
					' because the same properties are read again below to get the destination
					' names.
					Dim old_image As String = from_bookmark.HTMLImagePage(False)
					Dim old_image_lg As String = from_bookmark.HTMLImagePage(True)
					Dim archive As String = from_bookmark.MHTLMFilename(False)
					from_bookmark.folder_id = to_folder.folder_id
					Dim targetBrowserId As Integer = to_folder.browser_id

					' The dragged node is removed from the tree only if a node with that key
					' exists.
					CollapseAllFolders()

					Dim tree_node As Node = _bookmarksTreeView.GetNodeByKey(dragged)
					If Not tree_node Is Nothing Then
						tree_node.Remove()

					End If


					If from_bookmark.bookmark_type = to_folder.folder_type Then
						Select Case from_bookmark.bookmark_type
							Case TypeOfBookmark.IE
								If IO.File.Exists(old_filename) Then
									Try
										' The copy overwrites any file of the same name in the
										' target. A cut and paste, where dragging is False, leaves
										' the source .url file in place.
										IO.File.Copy(old_filename, String.Format(ResourceStrings.DecodeString(118717713), path, from_bookmark.bookmark_name), True)
									Catch ex As Exception
									End Try
									Try
										If dragging Then IO.File.Delete(old_filename)
									Catch ex As Exception
									End Try
								End If
							Case TypeOfBookmark.Firefox
								BookmarkDB.FirefoxItemMove(from_bookmark.browser_id, targetBrowserId)
							Case TypeOfBookmark.Chrome
								BookmarkDB.ChromeBookmarkMove(bmR, from_bookmark)
						End Select

						Try
							' The stored image page is cleared before the new names are read, so
							' the moves below use names derived for the row's new folder.
							from_bookmark.HTMLImagePage(False) = Nothing
							If IO.File.Exists(old_image) Then IO.File.Move(old_image, from_bookmark.HTMLImagePage(False))
							If IO.File.Exists(old_image_lg) Then IO.File.Move(old_image_lg, from_bookmark.HTMLImagePage(True))
							If IO.File.Exists(archive) Then IO.File.Move(archive, from_bookmark.MHTLMFilename(False))
						Catch ex As Exception
						End Try

					Else
						' For a change of type, the bookmark is removed from its old store first.
						' Then the type is changed, the image and archive files are moved to the
						' new type's names, and the row is saved.
						Select Case from_bookmark.bookmark_type
							Case TypeOfBookmark.IE
								Try
									If IO.File.Exists(from_bookmark.UrlPathFileName) Then
										IO.File.Delete(from_bookmark.UrlPathFileName)
									End If
								Catch ex As Exception
								End Try
							Case TypeOfBookmark.Firefox
								BookmarkDB.FirefoxBookmarkDelete(from_bookmark)
							Case TypeOfBookmark.Chrome
								BookmarkDB.ChromeBookmarkDelete(from_bookmark)
						End Select

						from_bookmark.bookmark_type = to_folder.folder_type
						Try
							If IO.File.Exists(old_image) Then IO.File.Move(old_image, from_bookmark.HTMLImagePage(False))
							If IO.File.Exists(old_image_lg) Then IO.File.Move(old_image_lg, from_bookmark.HTMLImagePage(True))
							If IO.File.Exists(archive) Then IO.File.Move(archive, from_bookmark.MHTLMFilename(False))
						Catch ex As Exception
						End Try

						from_bookmark.Add(String.Empty)

					End If

					' Grid rows are scanned from the end, so RemoveAt does not shift rows still to
					' be checked. Only the first row whose Tag text equals the dragged key is
					' removed.
					For i As Integer = _linksDataGridView.Rows.Count - 1 To 0 Step -1
						Dim row As DataGridViewRow = _linksDataGridView.Rows(i)

						If Not row.Tag Is Nothing Then
							Dim dgv_fullname As String = MessageBoxHelper.ToText(row.Tag)
							If dgv_fullname = dragged Then
								_linksDataGridView.Rows.RemoveAt(i)
								Exit For
							End If
						End If
					Next

					RemoveImageViewer(dragged)
					RemoveMenuItem(_bookmarkMenu.Items, dragged)

					' After a drag, the image name is cleared and CreateThumbnail saves a fresh
					' image for the bookmark in its new place.
					If dragging Then
						from_bookmark.HTMLImagePage(False) = Nothing
						CreateThumbnail(from_bookmark.Key)
					End If

					BookmarkDB.UpdateDS(False)

				End If
			Catch ex As Exception
			End Try
		End If
		' These Tags are reset after both the folder and the bookmark branches, and also after a
		' swallowed bookmark error; a folder error leaves them unchanged.
		_linksDataGridView.Tag = String.Empty
		_thumbnailFlowPanel.Tag = String.Empty
		_imageFilesWatcher.EnableRaisingEvents = True
		_mhtmlFilesWatcher.EnableRaisingEvents = True
	End Sub

	''' <summary>
	''' Each bookmark contains one or two HTML fragment files that can be displayed by the Details 
	''' General and Advanced tab.
	''' </summary>
	Private Sub ShowBookmarks(ByVal bookmarks As System.Collections.Generic.List(Of String), ByVal show_details As Boolean)
		' Keys that find no bookmark are skipped. With show_details, each key reconfigures the
		' same panes and browsers, so with several keys the last one stays on screen; without it,
		' each key is opened singly.
		For Each bookmark_key As String In bookmarks
			Dim bookmark As Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(bookmark_key)

			If Not bookmark Is Nothing Then
				If show_details Then
					_toolTipTimer.Stop()
					_scheduleUpdateTimer.Start()

					_browserStopTimer.Stop()
					_browserStopTimer.Start()

					ShowDetails(True, True)
					ShowDetails(True, False)
					_favoritePageChangesMenuItem.Checked = False

					ToggleFolderPanelDock()

					_currentWebBackButton.Visible = False
					_currentWebForwardButton.Visible = False
					_webSeparator6.Visible = False
					_webSeparator5.Visible = False
					_currentWebBookmarkNextButton.Visible = False
					_currentWebBookmarkPreviousButton.Visible = False

					_browserMainSplitContainer.Panel2Collapsed = False

					' The browser pane gets three quarters of the height, for example 600 of 800
					' pixels, and the web split below is halved, for example 500 of 1000 pixels.
					_browserMainSplitContainer.SplitterDistance = _browserMainSplitContainer.Height * 0.75

					_webBrowserSplitContainer.Panel2Collapsed = False
					_webBrowserSplitContainer.SplitterDistance = _webBrowserSplitContainer.Width * 0.5

					_bookmarkContentsGroup.HeaderVisiblePrimary = False

					' A checked details-panel button is clicked so that its own Click handler
					' runs.
					If _viewDetailsPanelButton.Checked Then _viewDetailsPanelButton.PerformClick()

					_browserPanel.Visible = True

					_gridListPanel.Visible = False
					_thumbnailViewerPanel.Visible = False
					_previewPanel.Visible = False

					_mainRightPanel.Refresh()

					If Not Me.Visible Then
						ShowFromTray()
						' A window placed left of the screen after restoring from the tray is
						' moved to 120, 120.
						If Me.Location.X < 0 Then Me.Location = New Point(120, 120)
					End If

					ShowBookmarkDiff(bookmark.Key)
					Application.DoEvents()

					' The Tag holds the key of the page already shown, which stops the same
					' archive from being loaded again; the changes filter buttons redraw that
					' page's changes.
					If Not MessageBoxHelper.ToText(_currentWebBrowser.Tag) = bookmark.Key Then
						_currentWebBrowser.Tag = bookmark.Key
						' A missing current archive leaves the browser showing a localized message
						' instead of a page.
						If IO.File.Exists(bookmark.MHTLMFilename(False)) Then
							_currentWebBrowser.Navigate(bookmark.MHTLMFilename(False))

							_browserStopTimer.Start()
						Else
							_currentWebBrowser.DocumentText = String.Empty
							_currentWebBrowser.Document.Write(LocalizedResources.GetText659())
						End If
					End If

					' The previous archive comes from MHTLMFilename(True). Unlike the current
					' browser, this browser is navigated on every call.
					If IO.File.Exists(bookmark.MHTLMFilename(True)) AndAlso IO.File.Exists(bookmark.MHTLMFilename(True)) Then
						_previousWebBrowser.Navigate(bookmark.MHTLMFilename(True))
					Else
						_previousWebBrowser.DocumentText = String.Empty
						_previousWebBrowser.Document.Write(LocalizedResources.GetText638())
					End If


				Else
					' Each key is passed in its own one-item list.
					OpenBookmarks(New List(Of String)(New String() {bookmark_key}))

				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Display all the bookmarks within a folder or display the contents of the dropdown for a bookmark.
	''' </summary>
	Private Sub OpenBookmarks(ByVal keys As System.Collections.Generic.List(Of String))
		For Each key As String In keys
			' An empty or null key ends the whole loop, so keys after it are not opened.
			If String.IsNullOrEmpty(key) Then Exit Sub

			Dim max_in_tabs As Integer = SettingsAccessor.GetSettings().Option_Max_WindowsToOpen
			Dim bookmarks As Data.Bookmarks.peek_bookmarksRow() = Nothing

			' counter starts at 0 for each id, so the tab limit applies to each folder or
			' bookmark id on its own.
			Dim counter As Integer = 0
			_scheduleUpdateTimer.Start()
			_scheduleUpdateTimer.Start()

			Dim folder As Data.Bookmarks.peek_foldersRow = Nothing

			' A folder key opens all of that folder's bookmarks, and a key with the second decoded
			' prefix is looked up through GetBookmarksByKey. A key with neither prefix leaves
			' bookmarks as Nothing, so nothing opens, but SaveWindowState still runs.
			If key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
				folder = BookmarkDB.GetFolderByKey(key)
				If Not folder Is Nothing Then
					bookmarks = folder.Getpeek_bookmarksRows
				End If
			ElseIf key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
				bookmarks = BookmarkDB.GetBookmarksByKey(key)
				' If the first bookmark found has no url, a warning is shown and the method
				' returns, so later keys are not opened either.
				If bookmarks.Length > 0 AndAlso bookmarks(0).url Is Nothing Then
					KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1022(), bookmarks(0).bookmark_name), LocalizedResources.GetText106(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					Exit Sub
				End If
			End If

			SaveWindowState()
			Application.DoEvents()

			If Not bookmarks Is Nothing Then

				For Each bookmark As Data.Bookmarks.peek_bookmarksRow In bookmarks

					counter += 1
					With bookmark
						' Opening clears the updated flag and restores the tree node and menu item
						' to normal text; Firefox and Chrome bookmarks also count a visit here.
						If .is_updated Then
							.is_updated = False

							Dim nodeT As Node = _bookmarksTreeView.GetNodeByKey(.Key)

							If Not nodeT Is Nothing Then
								If nodeT.NodeStyle Is Nothing Then
									nodeT.NodeStyle = New NodeStyle()
								End If
								nodeT.NodeStyle.ForeColor = TextColor
							End If

							Dim item As ToolStripMenuItem = FindMenuItem(_bookmarkMenu.Items, bookmark.Key)

							If Not .page_is_dead AndAlso Not item Is Nothing Then
								With item
									.Tag = bookmark.Key
									.ForeColor = SystemColors.MenuText
									.Font = New Font(SystemFonts.MenuFont, FontStyle.Regular)
								End With
							End If

							Select Case .bookmark_type
								Case TypeOfBookmark.Firefox
									.count_visited += 1
								Case TypeOfBookmark.Chrome
									.count_visited += 1
							End Select

						End If
					End With

					' A grid row matches when the value CallByName reads from its name cell equals
					' the lowercased bookmark name; every matching row gets the visit date and
					' count.
					For Each row As DataGridViewRow In (From rw As DataGridViewRow In _linksDataGridView.Rows Select rw)
						If CallByName(row.Cells(_pageNameColumn.Name).Value, ResourceStrings.DecodeString(118717763), CallType.Get) = bookmark.bookmark_name.ToLower Then
							row.DefaultCellStyle.ForeColor = TextColor
							row.DefaultCellStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Regular)
							row.Cells(_pageLastVisitedColumn.Name).Value = bookmark.date_last_visited
							row.Cells(_pageVisitedCountColumn.Name).Value = bookmark.count_visited
						End If
					Next

					' When unlocked, the live url opens. A url starting with the decoded file
					' prefix has two replacements applied to become a local path, and it opens
					' only if that file exists. When locked, the saved archive opens, and only
					' that path updates the visit count and date.
					If Not _isLocked Then
						If bookmark.url.StartsWith(ResourceStrings.DecodeString(118717809), StringComparison.OrdinalIgnoreCase) Then
							Dim file_path As String = bookmark.url.Replace(ResourceStrings.DecodeString(118717809), String.Empty).Replace(ResourceStrings.DecodeString(118717798), ResourceStrings.DecodeString(118743513))
							If IO.File.Exists(file_path) Then
								OpenDocument(file_path, False)
							Else
								KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1024(), Environment.NewLine, file_path), LocalizedResources.GetText343(), MessageBoxButtons.OK, MessageBoxIcon.Stop)
							End If
						Else
							OpenDocument(bookmark.url, True)
						End If
					ElseIf Not String.IsNullOrEmpty(bookmark.MHTLMFilename(False)) Then
						With bookmark
							.count_visited += 1
							.date_last_visited = Now()
						End With
						OpenDocument(bookmark.MHTLMFilename(False), False)
					Else
						KryptonMessageBox.Show(Me, LocalizedResources.GetText1045(), LocalizedResources.GetText1179(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
					End If

					' A thumbnail is made only when the key yields exactly one bookmark.
					If bookmarks.Length = 1 Then
						CreateThumbnail(bookmark.Key)
					End If

					' For example, a limit of 10 with 25 bookmarks opens 10, shows the warning and
					' moves to the next key. A limit of 0 or less is never matched, because
					' counter is at least 1 when checked.
					If counter = max_in_tabs Then
						KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1332(), max_in_tabs), LocalizedResources.GetText588(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
						Exit For
					End If
				Next
			End If
		Next
	End Sub

	''' <summary>
	''' Moves the files of a folder to its new place, merging into a folder already there.
	''' </summary>
	Private Sub PasteFile(ByVal source As String, ByVal destination As String)
		' Full paths are compared case-insensitively after trailing slashes are trimmed, so
		' "C:\A\" and "c:\a" count as equal and nothing is moved. A missing source is also
		' ignored. MoveDirectory with True overwrites files of the same name, which merges into an
		' existing folder.
		If IO.Directory.Exists(source) AndAlso Not String.Equals(IO.Path.GetFullPath(source).TrimEnd("\"c, "/"c), IO.Path.GetFullPath(destination).TrimEnd("\"c, "/"c), StringComparison.OrdinalIgnoreCase) Then
			My.Computer.FileSystem.MoveDirectory(source, destination, True)
		End If
	End Sub

	''' <summary>
	''' Saves the bookmark's page image when it has none yet and shows it in its thumbnail.
	''' </summary>
	Private Sub CreateThumbnail(ByVal key As String)
		Dim bookmark As Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
		If bookmark Is Nothing Then Exit Sub
		Try
			' A 512 by 384 JPEG is saved only when no image file exists yet. Errors are logged,
			' and the thumbnail viewer is refreshed either way.
			If Not IO.File.Exists(bookmark.HTMLImagePage(False)) Then
				Using image As Image = bookmark.GetHTMLImage(512, 384, Nothing, True)
					If image IsNot Nothing Then image.Save(bookmark.HTMLImagePage(False), Drawing.Imaging.ImageFormat.Jpeg)
				End Using
			End If
		Catch ex As Exception
			MessageBoxHelper.LogEntry(ex)
		End Try
		UpdateThumbViewer(key)
	End Sub

	''' <summary>
	''' Shows or hides a details window: the bookmark's (primary) or the folder's.
	''' </summary>
	Private Sub ShowDetails(ByVal visible As Boolean, ByVal primary As Boolean)
		' True selects the "Favorites" window and False the "Categories" window.
		SetDockedWindowVisible(If(primary, "Favorites", "Categories"), visible)
	End Sub

	''' <summary>
	''' Opens a page in the default browser, or a file with the program it belongs to.
	''' </summary>
	Private Sub OpenDocument(ByVal target As String, ByVal isWebPage As Boolean)
		If String.IsNullOrEmpty(target) Then Exit Sub
		If isWebPage AndAlso Not target.Contains(":") Then target = "http://" & target
		Try
			ShellOpen(target)
		Catch ex As Exception
			' If the shell fails to open the target, a message shows the target and the exception
			' text on separate lines.
			MessageBoxHelper.ShowMessage(String.Format("{0}{1}{2}", target, Environment.NewLine, ex.Message), LocalizedResources.GetText343(), True)
		End Try
	End Sub

#End Region


End Class
End Namespace
