' Fills the form's bookmark views from the rows in BookmarkDB.ds and sends checked bookmarks to
' the user's account. LoadBookmarkTree, LoadWebSiteNodes and LoadFolderTree each clear
' CategoryTree and rebuild it in a different grouping: by first letter, by web site, or by browser
' folder hierarchy. All three use BuildBookmarkNode and the sorted-insert helpers. GetCheckedNodes
' and CountCheckedNodes walk that tree for SyncCheckedBookmarksToAccount, which stamps one
' _lastUpdate value on every account call. AddSyncSummary later reuses that same value, so it
' refers to the most recent sync. The grid tally, page-to-mode mapping and country menu fill the
' other parts of the form.
Imports System.Web.Services
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary

Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Docking
Imports SolroRa.EntrySet.Lists
Imports SolroRa.PeekABoo.Data.Bookmarks
Imports SolroRa.PeekABoo.Data.BLL

Namespace Community
Partial Public Class frmCommunitySelect
    Inherits KryptonForm

#Region " Fields "

#End Region

#Region " Form Functions "

	''' <summary>
	''' Tallies bookmarks into DetailGrid and the heading. A bookmark with a non-empty type_filter
	''' adds one to every row whose formatted key/name string equals that filter. If no row matches,
	''' the bookmark becomes a new row whose counter starts at 1. The heading count is the number of
	''' matches plus the number of rows added, so one bookmark can count more than once.
	''' </summary>
	Private Sub UpdateBookmarkCountHeading()
		Dim count As Integer
		Dim found As Boolean
		Dim address As String, comment As String
		Dim bookmark As peek_bookmarksRow
		Dim row As DataGridViewRow

		For Each bookmark In BookmarkDB.ds.peek_bookmarks
			found = False
			If Not String.IsNullOrEmpty(bookmark.type_filter) Then
				For Each row In DetailGrid.Rows
					If bookmark.type_filter = String.Format(ResourceStrings.DecodeString(118735786), row.Cells(KeyColumn.Name).Value, row.Cells(NameColumn.Name).Value) Then
						found = True
						' The counter cell is read back with CInt and incremented in place, so a
						' row's value grows with each matching bookmark.
						row.Cells(CommentColumn.Name).Value = CInt(row.Cells(CommentColumn.Name).Value) + 1
						count += 1
					End If
				Next
				If Not found Then
					' type_filter is split on '|' into two parts, so it needs at least one '|' for
					' index 1 to exist. For example, "a|b" gives address "a" and comment "b".
					address = bookmark.type_filter.Split("|"c)(0)
					comment = bookmark.type_filter.Split("|"c)(1)
					DetailGrid.Rows.Add(bookmark.type_name, address, 1, comment)
					count += 1
				End If
			End If
		Next
		SecondaryHeader.ValuesSecondary.Heading = String.Format(LocalizedResources.GetText1170(), count)
	End Sub

#End Region

#Region " Event Handlers "

	''' <summary>
	''' Maps the selected navigator page to _searchMode. A page that matches none of the three names
	''' leaves the previous mode in place.
	''' </summary>
	Private Sub OnSelectedPageChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PageNavigator.SelectedPageChanged
		Dim tabName As String

		tabName = DirectCast(PageNavigator.SelectedPage, System.Windows.Forms.Control).Name
		If tabName = DefaultPage.Name Then
			_searchMode = Defaults.CommunitySelection.Groups_for_My_Users
		ElseIf tabName = ListPage.Name Then
			_searchMode = Defaults.CommunitySelection.Users_for_Public_Studies
		ElseIf tabName = DetailPage.Name Then
			_searchMode = Defaults.CommunitySelection.Members_for_Selected_Groups
		End If
	End Sub

#End Region

#Region " Methods "

	''' <summary>
	''' Builds a two-level menu under ExportSplitButton from the proxy's country list. A new parent
	''' item starts only when the grouping column differs from the previous row, so rows must come
	''' in grouped order or a group repeats. Each row adds a checked, check-on-click child under the
	''' current parent. If the proxy returns Nothing, the toolstrips are still shown but get no
	''' items.
	''' </summary>
	Private Sub LoadCountryMenu()
		Dim objMenu As ToolStripMenuItem
		Dim objLastMenu As ToolStripMenuItem = Nothing
		Dim countryRow As DataRow

		_countries = _communityProxy.CountryList(-1, -1)

		MainToolStrip.Visible = True
		SecondaryToolStrip.Visible = True

		Dim strLastCountry As String = String.Empty

		If _countries IsNot Nothing Then
			For Each countryRow In _countries.Tables(ResourceStrings.DecodeString(118735863)).Rows
				If countryRow(ResourceStrings.DecodeString(118735059)).ToString() <> strLastCountry Then
					strLastCountry = countryRow(ResourceStrings.DecodeString(118735059)).ToString()
					objLastMenu = New ToolStripMenuItem(strLastCountry)
					objLastMenu.Tag = ResourceStrings.DecodeString(118735841)
					ExportSplitButton.DropDownItems.Add(objLastMenu)
				End If
				objMenu = New ToolStripMenuItem(countryRow(ResourceStrings.DecodeString(118735841)).ToString())
				objMenu.CheckOnClick = True
				objMenu.Checked = True
				' A row seen before any parent exists, such as one whose group value equals the
				' initial empty strLastCountry, gets no menu entry.
				If objLastMenu IsNot Nothing Then
					objLastMenu.DropDownItems.Add(objMenu)
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Counts checked bookmark nodes in the tree. A node with the bookmark key prefix is a leaf and
	''' counts 1 when checked; its own children are never visited. Any other node is entered only if
	''' it has children. For example, a folder holding two checked bookmarks and one unchecked
	''' bookmark gives 2.
	''' </summary>
	Private Function CountCheckedNodes(ByVal nodes As NodeCollection) As Integer
		Dim count As Integer
		Dim node As Node

		For Each node In nodes
			If node.Key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
				If node.Checked Then
					count += 1
				End If
			ElseIf node.Nodes.Count > 0 Then
				count += CountCheckedNodes(node.Nodes)
			End If
		Next
		Return count
	End Function

	''' <summary>
	''' Walks the tree the same way as CountCheckedNodes but collects the nodes in tree order. For
	''' the same tree, its Count therefore equals that function's result.
	''' </summary>
	Private Function GetCheckedNodes(ByVal nodes As NodeCollection) As List(Of Node)
		Dim checkedNodes As New List(Of Node)
		Dim node As Node

		For Each node In nodes
			If node.Key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
				If node.Checked Then
					checkedNodes.Add(node)
				End If
			ElseIf node.Nodes.Count > 0 Then
				checkedNodes.AddRange(GetCheckedNodes(node.Nodes))
			End If
		Next
		Return checkedNodes
	End Function

	''' <summary>
	''' Builds 26 letter nodes, A through Z, then files each bookmark under the letter of the first
	''' A–Z character in its name. Each letter's text shows its child count.
	''' </summary>
	Private Sub LoadBookmarkTree()
		Dim bookmarks As peek_bookmarksRow()
		Dim letter As String, nodeKey As String
		Dim node As Node
		Dim charIndex As Integer, charCode As Integer
		Dim bookmark As peek_bookmarksRow
		Dim parentNode As Node

		Try
			Cursor.Current = Cursors.WaitCursor
			With CategoryTree
				.Nodes.Clear()
				.SuspendLayout()
			End With
			' The filter is formatted with the lowercased computer name and 2, and the matching
			' rows are cast to the typed row array.
			bookmarks = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118735092), AppServices.GetComputer().Name.ToLower(), 2)), peek_bookmarksRow())

			For charCode = 65 To 90
				nodeKey = String.Format(ResourceStrings.DecodeString(118734851), AppServices.GetComputer().Name, Chr(charCode).ToString()).ToLower()
				node = New Node(CStr(Chr(charCode)), nodeKey)
				node.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_16
				CategoryTree.Nodes.Add(node)
				node.Key = nodeKey
			Next

			For Each bookmark In bookmarks
				charIndex = 0
				letter = ResourceStrings.DecodeString(118743513)
				' Scans characters until an uppercase A–Z letter is found or the name runs out.
				' For "3d Models", '3' is skipped and 'D' is chosen. When no letter is found, the
				' last character is used instead.
				Do Until (Asc(letter) >= 65 And Asc(letter) <= 90) OrElse charIndex >= bookmark.bookmark_name.Length
					letter = bookmark.bookmark_name.Substring(charIndex, 1).ToUpper()
					charIndex += 1
				Loop
				nodeKey = String.Format(ResourceStrings.DecodeString(118734886), bookmark.computer_name, letter).ToLower()
				' If no node has the formatted key, the bookmark is built but left out of the
				' tree.
				parentNode = CategoryTree.GetNodeByKey(nodeKey)
				node = BuildBookmarkNode(bookmark, Nothing)
				If parentNode IsNot Nothing Then
					InsertNodeSortedByName(parentNode.Nodes, node, bookmark.Key)
					' The parent text is rewritten after each insert, so it ends up showing the
					' letter and the final child count.
					parentNode.Text = String.Format(ResourceStrings.DecodeString(118734917), letter, parentNode.Nodes.Count)
				End If
			Next

			CategoryTree.SelectedNode = CategoryTree.GetNodeByKey(String.Format(ResourceStrings.DecodeString(118734960), AppServices.GetComputer().Name).ToLower())
			CategoryTree.ResumeLayout()
		Catch ex As Exception
			' Rethrowing keeps the stack trace, and Finally still restores the cursor.
			' ResumeLayout is skipped on failure.
			Throw
		Finally
			Cursor.Current = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Groups bookmarks by web_site. The Select call passes a sort expression, and a site node is
	''' created the first time its key is missing. Bookmarks go under their site node, sorted by
	''' name, and the site text shows the child count.
	''' </summary>
	Friend Sub LoadWebSiteNodes()
		Dim bookmarkKey As String
		Dim bookmarks As peek_bookmarksRow()
		Dim siteKey As String, lastSite As String
		Dim node As Node = Nothing
		lastSite = String.Empty
		Dim siteNode As Node, existingNode As Node
		Dim bookmark As peek_bookmarksRow

		Try
			Cursor.Current = Cursors.WaitCursor
			CategoryTree.Nodes.Clear()
			CategoryTree.SuspendLayout()
			bookmarks = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118735092), AppServices.GetComputer().Name.ToLower(), 2), ResourceStrings.DecodeString(118735253)), peek_bookmarksRow())

			For Each bookmark In bookmarks
				siteKey = String.Format(ResourceStrings.DecodeString(118734851), bookmark.computer_name, bookmark.web_site).ToLower()
				bookmarkKey = String.Format(ResourceStrings.DecodeString(118735263), bookmark.computer_name, bookmark.bookmark_id)
				If lastSite <> bookmark.web_site Then
					lastSite = bookmark.web_site
				End If
				existingNode = CategoryTree.GetNodeByKey(siteKey)
				If existingNode Is Nothing Then
					siteNode = New Node(bookmark.web_site)
					With siteNode
						.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_16
						.Tag = siteKey
					End With
					InsertNodeSortedByFolder(CategoryTree.Nodes, siteNode, siteKey)
				Else
					siteNode = existingNode
				End If
				node = BuildBookmarkNode(bookmark, Nothing)
				InsertNodeSortedByName(siteNode.Nodes, node, bookmarkKey)
				siteNode.Text = String.Format(ResourceStrings.DecodeString(118734917), lastSite, siteNode.Nodes.Count)
			Next

			For Each node In CategoryTree.Nodes
				' IndexOf > 0 only matches text containing the marker after its first character; a
				' match at position 0 is not selected.
				If node.Text.IndexOf(ResourceStrings.DecodeString(118746031)) > 0 Then
					CategoryTree.SelectedNode = node
					Exit For
				End If
			Next
			CategoryTree.ResumeLayout()
		Catch ex As Exception
			Throw
		Finally
			Cursor.Current = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Rebuilds the tree as browser roots holding nested folders and bookmarks. ieNode is always
	''' created; firefoxNode and chromeNode are created only when BookmarkDB reports them installed.
	''' Each root's Tag and Key combine the computer name with a record id looked up for type 0, 1
	''' or 2.
	''' </summary>
	Private Sub LoadFolderTree()
		Dim bookmarks As peek_bookmarksRow() = Nothing
		Dim folderName As String
		Dim folders As peek_foldersRow() = Nothing
		Dim recordId As Integer
		Dim folderNode As Node, parentNode As Node, chromeNode As Node, firefoxNode As Node
		Dim ieNode As Node = Nothing
		firefoxNode = Nothing
		chromeNode = Nothing
		Dim folder As peek_foldersRow
		Dim bookmark As peek_bookmarksRow

		Try
			Cursor.Current = Cursors.WaitCursor
			CategoryTree.SuspendLayout()
			CategoryTree.Nodes.Clear()

			ieNode = New Node(LocalizedResources.GetText489())
			ieNode.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_IE_16
			recordId = SolroRa.PeekABoo.Data.DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), New String() {ResourceStrings.DecodeString(118735292), ResourceStrings.DecodeString(118735369)}, New String() {AppServices.GetComputer().Name.ToLower(), CStr(0)}, String.Empty)
			ieNode.Tag = String.Format(ResourceStrings.DecodeString(118734851), AppServices.GetComputer().Name, recordId)
			CategoryTree.Nodes.Add(ieNode)
			ieNode.Key = CStr(ieNode.Tag)

			If BookmarkDB.FirefoxInstalled Then
				firefoxNode = New Node(LocalizedResources.GetText436())
				firefoxNode.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Firefox_16
				recordId = SolroRa.PeekABoo.Data.DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), New String() {ResourceStrings.DecodeString(118735292), ResourceStrings.DecodeString(118735369)}, New String() {AppServices.GetComputer().Name.ToLower(), CStr(1)}, String.Empty)
				firefoxNode.Tag = String.Format(ResourceStrings.DecodeString(118734851), AppServices.GetComputer().Name, recordId)
				CategoryTree.Nodes.Add(firefoxNode)
				firefoxNode.Key = CStr(firefoxNode.Tag)
			End If

			If BookmarkDB.ChromeInstalled Then
				chromeNode = New Node(LocalizedResources.GetText148())
				chromeNode.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Chrome_16
				recordId = SolroRa.PeekABoo.Data.DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), New String() {ResourceStrings.DecodeString(118735292), ResourceStrings.DecodeString(118735369)}, New String() {AppServices.GetComputer().Name.ToLower(), CStr(2)}, String.Empty)
				chromeNode.Tag = String.Format(ResourceStrings.DecodeString(118734851), AppServices.GetComputer().Name, recordId)
				CategoryTree.Nodes.Add(chromeNode)
				chromeNode.Key = CStr(chromeNode.Tag)
			End If

			bookmarks = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118735359), 2)), peek_bookmarksRow())
			folders = DirectCast(BookmarkDB.ds.peek_folders.Select(String.Format(ResourceStrings.DecodeString(118735120), AppServices.GetComputer().Name.ToLower(), 2)), peek_foldersRow())

			With CategoryTree
				For Each folder In folders
					If folder.folder_name.Length = 0 Then
						folderName = ResourceStrings.DecodeString(118735149)
					Else
						folderName = folder.folder_name
					End If
					' A folder whose key is already in the tree is skipped, so a duplicate key is
					' inserted only once.
					parentNode = .GetNodeByKey(folder.Key)
					If parentNode Is Nothing Then
						folderNode = New Node(folder.folder_name)
						With folderNode
							.Tag = folder.Key
							.Text = folderName
							.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_16
							.NodeStyle = CategoryTree.Style.NodeStyle
						End With
						' The parent lookup only finds folders inserted earlier in this loop. A
						' child listed before its parent therefore lands under its browser root.
						' Folder types other than the three cases are not inserted.
						parentNode = CategoryTree.GetNodeByKey(folder.KeyParent)
						If parentNode Is Nothing Then
							Select Case folder.folder_type
								Case TypeOfBookmark.FireFox
									InsertNodeSortedByFolder(firefoxNode.Nodes, folderNode, folder.Key)
								Case TypeOfBookmark.IE
									InsertNodeSortedByFolder(ieNode.Nodes, folderNode, folder.Key)
								Case TypeOfBookmark.Chrome
									InsertNodeSortedByFolder(chromeNode.Nodes, folderNode, folder.Key)
							End Select
						Else
							InsertNodeSortedByFolder(parentNode.Nodes, folderNode, folder.Key)
						End If
					End If
				Next
			End With

			If bookmarks IsNot Nothing Then
				For Each bookmark In bookmarks
					parentNode = CategoryTree.GetNodeByKey(bookmark.KeyFolder)
					folderNode = BuildBookmarkNode(bookmark, Nothing)
					If parentNode Is Nothing Then
						' A bookmark whose folder key is not in the tree goes to its browser root,
						' and any type other than FireFox or Chrome goes under ieNode.
						Select Case bookmark.bookmark_type
							Case TypeOfBookmark.FireFox
								InsertNodeSortedByName(firefoxNode.Nodes, folderNode, bookmark.Key)
							Case TypeOfBookmark.Chrome
								InsertNodeSortedByName(chromeNode.Nodes, folderNode, bookmark.Key)
							Case Else
								InsertNodeSortedByName(ieNode.Nodes, folderNode, bookmark.Key)
						End Select
					Else
						InsertNodeSortedByName(parentNode.Nodes, folderNode, bookmark.Key)
					End If
				Next
			End If

			CategoryTree.ResumeLayout()
		Catch ex As Exception
			Throw
		Finally
			Cursor.Current = Cursors.Default
		End Try
	End Sub

#End Region

#Region " Update Cloud "

	''' <summary>
	''' Sends every checked bookmark to the account and returns how many were sent. Each row is
	''' copied into a new one-row table, with html_changed_percent zeroed, the computer name
	''' replaced and the icon emptied. The table is written as schema-less XML, encoded as UTF-8
	''' bytes and Base64, and passed to AccountAddFavortie. Limited mode stops after 250 bookmarks.
	''' </summary>
	Private Function SyncCheckedBookmarksToAccount() As Integer
		Dim synced As Integer
		Dim computerName As String = AppServices.GetComputer().Name
		If Debugger.IsAttached Then
			' Under a debugger a suffix is appended to the computer name, so entries are sent
			' under a separate name.
			computerName &= ResourceStrings.DecodeString(118735040)
		End If
		' One timestamp is shared by every add, by the closing removal call and by AddSyncSummary.
		_lastUpdate = Now

		Dim key As String
		Dim checkedNodes As List(Of Node) = GetCheckedNodes(CategoryTree.Nodes)
		Dim total As Integer = CountCheckedNodes(CategoryTree.Nodes)

		For Each node As Node In checkedNodes
			key = node.Key
			If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
				Dim bookmark As peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
				' The flag is cleared first and set again only when the node is checked. Nodes
				' from GetCheckedNodes are checked, so it ends True.
				bookmark.syncd_with_account = False
				Application.DoEvents()
				If node.Checked Then
					bookmark.syncd_with_account = True
					Dim exportRow As peek_bookmarksRow
					Dim writer As StringWriter
					Dim table As New peek_bookmarksDataTable()
					writer = New StringWriter()
					exportRow = table.Newpeek_bookmarksRow()
					' ItemArray copies all column values; both rows come from
					' peek_bookmarksDataTable, so their columns line up.
					exportRow.ItemArray = bookmark.ItemArray
					Dim encoded As String
					Dim data As Byte()
					With exportRow
						.html_changed_percent = 0
						.computer_name = computerName
						.web_site_icon = New Byte() {}
					End With
					table.Rows.Add(exportRow)
					table.AcceptChanges()
					table.WriteXml(writer, XmlWriteMode.IgnoreSchema)
					data = Encoding.UTF8.GetBytes(writer.ToString())
					encoded = Convert.ToBase64String(data)
					_communityProxy.AccountAddFavortie(computerName, bookmark.UrlPathFileName, encoded, Integer.Parse(_accountId), _lastUpdate)
					synced += 1
					' VB "/" divides as floating point, so 50 of 200 gives 25. total equals the
					' list size and the loop body needs at least one node, so total is never zero
					' here.
					LoadProgress.Value = CInt(synced / total * 100)
					LoadProgress.Refresh()
					Application.DoEvents()
					If synced = 250 AndAlso SelectionMode = Defaults.CommunitySelectMode.Limited Then
						KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1333(), Environment.NewLine), LocalizedResources.GetText1176(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
						Exit For
					End If
				End If
			End If
		Next

		' Called after the loop with the same computerName and _lastUpdate that every add in this
		' run used.
		_communityProxy.AccountRemoveOldAsync(Integer.Parse(_accountId), computerName, _lastUpdate)
		Return synced
	End Function

	''' <summary>
	''' Uses the same debugger suffix as the sync, so the summary is filed under the same computer
	''' name. It sends the _lastUpdate set by the most recent SyncCheckedBookmarksToAccount.
	''' </summary>
	Private Sub AddSyncSummary(ByVal summary As String, ByVal count As Integer)
		Dim computerName As String = AppServices.GetComputer().Name
		If Debugger.IsAttached Then
			computerName &= ResourceStrings.DecodeString(118735040)
		End If
		_communityProxy.AccountAddSummary(Integer.Parse(_accountId), computerName, summary, count, _lastUpdate)
	End Sub

#End Region

#Region " Control Functions "

	''' <summary>
	''' Inverse of SerializeObject: the Base64 text is decoded to bytes and read back with
	''' BinaryFormatter.
	''' </summary>
	Private Function DeserializeObject(ByVal data As String) As Object
		Dim bytes As Byte()
		Dim formatter As New BinaryFormatter()
		bytes = Convert.FromBase64String(data)
		Dim stream As New MemoryStream(bytes)
		Return formatter.Deserialize(stream)
	End Function

	''' <summary>
	''' Serializes value with BinaryFormatter into memory and returns the bytes as Base64 text,
	''' which DeserializeObject reads back.
	''' </summary>
	Private Function SerializeObject(ByVal value As Object) As String
		Dim formatter As New BinaryFormatter()
		Dim bytes As Byte()
		Dim stream As New MemoryStream()
		formatter.Serialize(stream, value)
		bytes = stream.ToArray()
		Return Convert.ToBase64String(bytes)
	End Function

#End Region

End Class
End Namespace
