' Builds the bookmark tree view and the tray bookmark menu side by side from the rows of
' BLL.BookmarkDB.ds, in several groupings: browser folders, web site, first letter, and a tag page
' list. BuildBookmarkNode turns a bookmark row into a styled tree node, the sorted-insert helpers
' place nodes among their siblings, and CreateChildFolder, AddChildMenu and AddMenu create or find
' folder nodes and submenus by the same key, so each tree folder has a matching submenu. Each
' Reset method first creates folders and then places bookmarks into them. It then selects the
' requested node and calls RebuildBookmarkTree, which adds the suggested-site and guide-library
' bookmarks on top of the built view. Node keys are stored lower-cased, so every lookup through
' GetNodeByKey must pass a lower-cased key to find them.
Imports System.Runtime.InteropServices
Imports SolroRa.Controls.PopupControl
Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.ControlsV
Imports SolroRa.PeekABoo.Common.Enumerations
Imports SolroRa.PeekABoo.Data
Imports ResourceFiles = SolroRa.PeekABoo.Main.My.Resources.Resources

Namespace Forms
    Partial Public Class frmMain
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Module Variables"

#End Region ' Module Variables

#Region "Reading Bookmarks"

        ''' <summary>
        ''' Restyles a node to match a bookmark row's state. When ParentNode is Nothing a new node
        ''' is created. Otherwise the passed node is itself restyled in place, which is how
        ''' SetTreeNodeColor reapplies theme colours to nodes already in the tree. Tag, tooltip,
        ''' style, image, flag and text are set each time.
        ''' </summary>
        Private Function BuildBookmarkNode(ByRef peek_bookmark As Bookmarks.peek_bookmarksRow, ByRef _
                                           ParentNode As EntrySet.Lists.Node) As EntrySet.Lists.Node
            Dim node As EntrySet.Lists.Node
            If ParentNode Is Nothing Then
                node = New EntrySet.Lists.Node(peek_bookmark.bookmark_name)
            Else
                node = ParentNode
            End If


            ' Each node gets its own style because NodeOverridesStyle makes the node draw with it.
            ' A shared style object would carry one bookmark's colour and font to every other
            ' node. The checkbox style is copied so checkboxes still match the tree.
            Dim style As New EntrySet.Lists.NodeStyle()
            style.CheckBoxStyle = _bookmarksTreeView.Style.NodeStyle.CheckBoxStyle
            With node
                .Tag = peek_bookmark.Key
                .Tooltip = MakeTooltip(peek_bookmark)
                .NodeStyle = style
                .NodeStyleSource = EntrySet.Lists.NodeStyleSource.NodeOverridesStyle

                ' The status checks have a fixed precedence. A dead page or a null or empty url
                ' comes first, then a page that needs security, then a soft error, then an updated
                ' page, and otherwise the normal style. For example, an updated bookmark that also
                ' needs a password is shown locked and italic, not bold.
                If Not peek_bookmark.page_is_dead AndAlso Not (IsDBNull(peek_bookmark.url)) AndAlso Not (String.IsNullOrEmpty(peek_bookmark.url)) Then
                    If peek_bookmark.page_req_security Then
                        .NodeStyle.ForeColor = ThemeBackColor
                        .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
                        .Image = ResourceFiles.Favorite_Password_Needed_16
                        .Flag = New EntrySet.Lists.NodeFlag(ThemeBackColor, EntrySet.Lists.NodeFlagStyle.Lock)
                        .FlagVisible = True
                    ElseIf peek_bookmark.page_soft_error Then
                        .NodeStyle.ForeColor = CriticalColor
                        .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
                        .Image = ResourceFiles.Favorite_SoftError_16
                        .Flag = New EntrySet.Lists.NodeFlag(CriticalColor, EntrySet.Lists.NodeFlagStyle.Info)
                        .FlagVisible = True
                    ElseIf peek_bookmark.is_updated Then
                        .NodeStyle.ForeColor = HighlightColor2
                        .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)
                        .Flag = New EntrySet.Lists.NodeFlag(HighlightColor2, EntrySet.Lists.NodeFlagStyle.Flag)
                        .FlagVisible = True
                    Else
                        .NodeStyle.ForeColor = TextColor
                        .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Regular)
                        .FlagVisible = False
                    End If
                Else
                    .NodeStyle.ForeColor = ErrorColor
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Strikeout)
                    .Image = ResourceFiles.Favorite_BrokenLink_16
                    .Flag = New EntrySet.Lists.NodeFlag(ErrorColor, EntrySet.Lists.NodeFlagStyle.Warning)
                    .FlagVisible = True
                End If

                ' The image chosen here replaces the status image set above whenever a type case
                ' matches or a site icon exists. For example, a dead Chrome bookmark with no icon
                ' ends with the Chrome page image. Only a type that matches none of these cases
                ' keeps the status image.
                If peek_bookmark.WebSiteIcon Is Nothing Then
                    Select Case peek_bookmark.bookmark_type
                        Case BookMarkTypes.IE
                            .Image = ResourceFiles.App_Page_IE_16
                        Case BookMarkTypes.Firefox
                            .Image = ResourceFiles.App_Page_Firefox_16
                        Case BookMarkTypes.Chrome
                            .Image = ResourceFiles.App_Page_Chrome_16
                        Case BookMarkTypes.ExternalApps
                            .Image = ResourceFiles.App_Page_IE_16
                        Case BookMarkTypes.SuggestedSite
                            .Image = ResourceFiles.Community_TopSites_16
                        Case BookMarkTypes.GuideLibrary, BookMarkTypes.GuideLibraryCompany
                            .Image = ResourceFiles.Community_Library_16
                    End Select
                Else
                    ' The stored site icon is scaled to 16 by 16. If the scaling throws, the same
                    ' type-based image as in the branch above is used instead.
                    Try
                        .Image = peek_bookmark.WebSiteIcon.GetThumbnailImage(16, 16, Nothing, IntPtr.Zero)
                    Catch ex As Exception
                        Select Case peek_bookmark.bookmark_type
                            Case BookMarkTypes.IE
                                .Image = ResourceFiles.App_Page_IE_16
                            Case BookMarkTypes.Firefox
                                .Image = ResourceFiles.App_Page_Firefox_16
                            Case BookMarkTypes.Chrome
                                .Image = ResourceFiles.App_Page_Chrome_16
                            Case BookMarkTypes.ExternalApps
                                .Image = ResourceFiles.App_Page_IE_16
                            Case BookMarkTypes.SuggestedSite
                                .Image = ResourceFiles.Community_TopSites_16
                            Case BookMarkTypes.GuideLibrary, BookMarkTypes.GuideLibraryCompany
                                .Image = ResourceFiles.Community_Library_16
                        End Select
                    End Try
                End If
                ' The text is set last. InsertNodeSorted compares against the new node's
                ' FormattedText, so callers insert only after this returns.
                .Text = peek_bookmark.bookmark_name
            End With
            Return node
        End Function 'BuildBookmarkNode


        ''' <summary>
        ''' Linear scan for the insert index. Position counts every child, but only bookmark-tagged
        ''' children are compared, case-insensitively, by Text. For example, with children [folder
        ''' X, Alpha, Delta] and a new Charlie: X is skipped but counted (1), Alpha sorts before
        ''' Charlie (2), and Delta sorts after it, so Charlie goes in at 2. If no child sorts after
        ''' the new node, it is appended.
        ''' </summary>
        Private Sub InsertNodeSorted(ByRef nodes As EntrySet.Lists.NodeCollection, ByRef Node As EntrySet.Lists.Node, ByVal key As String)
            Dim Position As Integer = 0
            Dim Inserted As Boolean = False
            Dim Child As EntrySet.Lists.Node
            Dim dataControl As EntrySet.Lists.NodeEnumerator = nodes.GetEnumerator
            While dataControl.MoveNext
                Child = dataControl.Current
                ' The description of the child's Tag must start with the decoded prefix for that
                ' child to take part in the comparison. The same prefix marks bookmark items in
                ' AddFolderMenuItems.
                If MessageBoxHelper.Describe(Child.Tag).StartsWith(ResourceStrings.DecodeString(118743483)) Then
                    If String.Compare(Child.Text, Node.FormattedText, True) > 0 Then
                        Inserted = True
                        Exit While
                    End If
                End If
                Position += 1
            End While
            If Inserted Then
                nodes.Insert(Position, Node)
            Else
                nodes.Add(Node)
            End If
            ' The key is set after the node is in the collection, and lower-cased so that
            ' ShowFolderNode, which lower-cases its key, can find the node.
            Node.Key = key.ToLower()
        End Sub

        ''' <summary>
        ''' Finds the insert index for a folder node. It is compared only with folder-tagged
        ''' children, using each child's text before the decoded marker. When the new key also has
        ''' the folder prefix, the first child without that prefix stops the scan. For example, with
        ''' children [Apps, News, bookmark Zed] and a new folder Travel, the node goes in at 2,
        ''' before Zed, so folders stay ahead of bookmarks.
        ''' </summary>
        Private Sub InsertFolderNodeSorted(ByVal nodes As EntrySet.Lists.NodeCollection, ByVal Node As EntrySet.Lists.Node, ByVal key As String)
            Dim Position As Integer = 0
            Dim Inserted As Boolean = False
            Dim Child As EntrySet.Lists.Node
            Dim dataControl As EntrySet.Lists.NodeEnumerator = nodes.GetEnumerator
            While dataControl.MoveNext
                Child = dataControl.Current
                If MessageBoxHelper.Describe(Child.Tag).StartsWith(ResourceStrings.DecodeString(118735197)) Then
                    Dim s As String
                    Dim i As Integer = Child.Text.IndexOf(ResourceStrings.DecodeString(118735181))
                    ' The test is i > 0, not i >= 0. A marker at the very start leaves the whole
                    ' text as the sort name rather than an empty string.
                    If i > 0 Then
                        s = Child.Text.Substring(0, i)
                    Else
                        s = Child.Text
                    End If
                    If String.Compare(s, Node.FormattedText, True) > 0 Then
                        Inserted = True
                        Exit While
                    End If
                ElseIf key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                    Inserted = True
                    Exit While
                End If
                Position += 1
            End While
            If Inserted Then
                nodes.Insert(Position, Node)
            Else
                nodes.Add(Node)
            End If
            Node.Key = key.ToLower()
        End Sub


        ''' <summary>
        ''' Adds a folder node under parent, or at the top of the tree when parent is Nothing,
        ''' sorted among its folder siblings or appended.
        ''' </summary>
        Private Function CreateChildFolder(ByVal key As String, ByVal text As String, ByVal image As Image, ByVal sorted As Boolean, ByVal parent As EntrySet.Lists.Node) As EntrySet.Lists.Node
            ' Tag keeps the key as given, while Key is lower-cased by the insert helpers or the
            ' unsorted branch. Lookups by Tag and by Key therefore differ in case.
            Dim node As New EntrySet.Lists.Node(text)
            node.Tag = key
            node.Image = image
            Dim nodes As EntrySet.Lists.NodeCollection = If(parent Is Nothing, _bookmarksTreeView.Nodes, parent.Nodes)
            If sorted Then
                InsertFolderNodeSorted(nodes, node, key)
            Else
                nodes.Add(node)
                ' The unsorted branch appends in call order and sets the lower-cased key itself,
                ' as the sorted helper would.
                node.Key = key.ToLower()
            End If
            Return node
        End Function

        ''' <summary>
        ''' Adds a submenu named by key to the tray bookmark menu and returns its items.
        ''' </summary>
        Private Function AddChildMenu(ByVal items As ToolStripItemCollection, ByVal text As String, ByVal image As Image, ByVal key As String, ByVal sorted As Boolean) As ToolStripItemCollection
            Dim menu As New ToolStripMenuItemEx(text)
            menu.Name = key
            menu.Tag = key
            menu.Image = image
            ' By default the submenu is appended at the end of items.
            Dim position As Integer = items.Count
            If sorted Then
                ' Submenus stay in alphabetical order ahead of the bookmark items.
                position = 0
                ' The scan walks past items that already have drop-down children and sort before
                ' text, and stops at the first plain item or later name. A submenu that is still
                ' empty does not count as a submenu here. For example, with [Books(sub),
                ' News(sub), item] and a new Music, the scan stops at News, so Music goes in at 1.
                While position < items.Count AndAlso TypeOf items(position) Is ToolStripMenuItem AndAlso CType(items(position), ToolStripMenuItem).DropDownItems.Count > 0 _
                    AndAlso String.Compare(items(position).Text, text, True) < 0
                    position += 1
                End While
            End If
            items.Insert(position, menu)
            ' The caller fills the returned drop-down collection with bookmark items or deeper
            ' submenus.
            Return menu.DropDownItems
        End Function

        ''' <summary>
        ''' The items of the submenu named by key, or items itself when there is none.
        ''' </summary>
        Private Function AddMenu(ByVal items As ToolStripItemCollection, ByVal key As String) As ToolStripItemCollection
            ' When no submenu has this key, the outer collection is returned, so the caller's
            ' items land one level up. RebuildBookmarkTree tests that identity to decide whether
            ' to create a submenu.
            Dim menu As ToolStripMenuItem = FindMenuItem(items, key)
            Return If(menu Is Nothing, items, menu.DropDownItems)
        End Function

        Private Function FindMenuItem(ByVal items As ToolStripItemCollection, ByVal key As String) As ToolStripMenuItem
            ' Find with True searches nested drop-downs by Name as well. The first match that is a
            ' ToolStripMenuItem is returned, and separators or other item kinds are passed over.
            For Each item As ToolStripItem In items.Find(key, True)
                If TypeOf item Is ToolStripMenuItem Then Return CType(item, ToolStripMenuItem)
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Adds a menu item for the bookmark: a click opens it, pointing at it shows its tooltip.
        ''' </summary>
        Private Function AddToolStripMenuItemEx(ByVal items As ToolStripItemCollection, ByVal bookmark As Bookmarks.peek_bookmarksRow, ByVal showIcon As Boolean, ByVal showNotes As Boolean) As ToolStripMenuItemEx
            ' The item's Name and Tag both hold the bookmark key, so FindMenuItem, RemoveMenuItem
            ' and AddFolderMenuItems can locate it later.
            Dim item As New ToolStripMenuItemEx(bookmark.MenuName(_menuNameWidth))
            item.Name = bookmark.Key
            item.Tag = bookmark.Key
            ' If(a, b) falls back to the IE page image when the row has no site icon. Unlike the
            ' tree node, the icon is not resized here.
            If showIcon Then item.Image = If(bookmark.WebSiteIcon, ResourceFiles.App_Page_IE_16)
            If showNotes AndAlso Not bookmark.IsnotesNull() Then item.ToolTipText = bookmark.notes
            ' The menu item shows only two states: a dead page takes precedence over an updated
            ' one. The tree node also marks security and soft-error states.
            If bookmark.page_is_dead Then
                item.ForeColor = ErrorColor
            ElseIf bookmark.is_updated Then
                item.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)
            End If
            ' MouseUp handles the click that opens the bookmark, and MouseEnter drives the tooltip
            ' popup. The handlers are attached to each new item.
            AddHandler item.MouseUp, AddressOf OnItemMouseUp
            AddHandler item.MouseEnter, AddressOf OnMenuItemMouseEnter
            items.Add(item)
            Return item
        End Function

        Private Function MakeTooltip(ByVal bookmark As Bookmarks.peek_bookmarksRow) As String
            ' The tooltip is the name and the url on separate lines, with the notes on a third
            ' line when they are non-null and non-empty.
            Dim text As String = String.Format("{0}{1}{2}", bookmark.bookmark_name, Environment.NewLine, bookmark.url)
            If Not bookmark.IsnotesNull() AndAlso bookmark.notes.Length > 0 Then text &= Environment.NewLine & bookmark.notes
            Return text
        End Function

        Private Function MakeTooltip(ByVal folder As Bookmarks.peek_foldersRow) As String
            ' A folder tooltip is its menu name, and on a second line the number of bookmark rows
            ' related to that folder row.
            Return String.Format("{0}{1}{2}", folder.MenuName(0), Environment.NewLine, folder.Getpeek_bookmarksRows().Length)
        End Function

        ''' <summary>
        ''' True when the browser filter shows bookmarks of this type; types past Chrome always show.
        ''' </summary>
        Private Function IsTypeShown(ByVal bookmarkType As Long) As Boolean
            ' Bit n of Option_Browser_Filter controls bookmark type n. For example, type 1 tests
            ' mask 2, so a filter value of 5 (bits 0 and 2) hides type 1 and shows types 0 and 2.
            Return bookmarkType > BookMarkTypes.Chrome OrElse (SettingsAccessor.GetSettings().Option_Browser_Filter And (1 << CInt(bookmarkType))) <> 0
        End Function

        ''' <summary>
        ''' Folder view: each shown browser with its folders under their parents and every bookmark
        ''' in its folder; the tray menu gets the same folders.
        ''' </summary>
        Private Sub ResetDirectory(ByVal key As String, ByVal expand As Boolean)
            ' Both arrays are indexed by folder_type and used only for top-level folders
            ' (parent_id 0). Those folders take the browser name and image instead of their own
            ' folder name.
            Dim names() As String = {ResourceStrings.DecodeString(118705055), ResourceStrings.DecodeString(118705079), ResourceStrings.DecodeString(118705061)}
            Dim images() As Image = {ResourceFiles.App_IE_16, ResourceFiles.App_Firefox_16, ResourceFiles.App_Chrome_16}
            ' Ordered by id, so a parent is in the tree before the folders made in it.
            For Each folder As Bookmarks.peek_foldersRow In BLL.BookmarkDB.ds.peek_folders.Select("folder_type <= 2", "folder_id")
                If Not IsTypeShown(folder.folder_type) Then Continue For
                Dim parent As EntrySet.Lists.Node = Nothing
                ' A nested folder whose parent node is absent, because its browser is filtered out
                ' or its parent was skipped, is itself skipped. Its own children then find no
                ' parent either.
                If folder.parent_id <> 0 Then
                    parent = _bookmarksTreeView.GetNodeByKey(folder.KeyParent)
                    If parent Is Nothing Then Continue For
                End If
                ' Top-level folders are appended in id order, while nested folders are inserted
                ' sorted among their sibling folders.
                Dim node As EntrySet.Lists.Node = CreateChildFolder(folder.Key, If(parent Is Nothing, names(CInt(folder.folder_type)), folder.folder_name), _
                    If(parent Is Nothing, images(CInt(folder.folder_type)), ResourceFiles.App_Folder_16), parent IsNot Nothing, parent)
                node.Tooltip = MakeTooltip(folder)
                ' The submenu mirrors the tree. A top-level folder goes on the root menu, and a
                ' nested folder goes under its parent's submenu, found by the parent key. If that
                ' submenu is missing, AddMenu returns the root items.
                AddChildMenu(If(parent Is Nothing, _bookmarkMenu.Items, AddMenu(_bookmarkMenu.Items, folder.KeyParent)), node.Text, ResourceFiles.App_Folder_Dir_16, folder.Key, True)
            Next
            ' Bookmark types are not filtered here. A bookmark of a hidden browser is dropped
            ' because its folder node was never created.
            For Each bookmark As Bookmarks.peek_bookmarksRow In BLL.BookmarkDB.ds.peek_bookmarks.Select("bookmark_type <= 2")
                Dim folder As EntrySet.Lists.Node = _bookmarksTreeView.GetNodeByKey(bookmark.KeyFolder)
                If folder Is Nothing Then Continue For
                InsertNodeSorted(folder.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                ' The bookmark's menu item goes into its folder's submenu, or onto the root menu
                ' when no submenu has that key.
                AddToolStripMenuItemEx(AddMenu(_bookmarkMenu.Items, bookmark.KeyFolder), bookmark, True, False)
            Next
            ' Only the top-level nodes are expanded. Nested folders keep the state given at
            ' creation.
            For Each root As EntrySet.Lists.Node In _bookmarksTreeView.Nodes
                root.Expand()
            Next
            ' Selection happens before RebuildBookmarkTree. A key naming a folder that only the
            ' rebuild creates is therefore not selected here.
            ShowFolderNode(key, expand)
            RebuildBookmarkTree()
        End Sub

        ''' <summary>
        ''' Groups the shown bookmarks under a folder named by the group each belongs to; the groups
        ''' come in alphabetical order.
        ''' </summary>
        Private Sub ResetGrouped(ByVal groupOf As Func(Of Bookmarks.peek_bookmarksRow, String), ByVal image As Image, ByVal key As String)
            ' The rows are ordered by group, so all bookmarks of one group arrive together. Groups
            ' are also inserted sorted, so their order in the tree and menu does not depend on
            ' this ordering.
            For Each bookmark As Bookmarks.peek_bookmarksRow In BLL.BookmarkDB.ds.peek_bookmarks.Select("bookmark_type <= 2").Cast(Of Bookmarks.peek_bookmarksRow)().OrderBy(groupOf)
                If Not IsTypeShown(bookmark.bookmark_type) Then Continue For
                Dim group As String = groupOf(bookmark)
                ' The group key includes the computer name. The same web site bookmarked on two
                ' computers makes two folders with the same text.
                Dim groupKey As String = String.Format("folderid:{0}:{1}", bookmark.computer_name, group).ToLower()
                Dim folder As EntrySet.Lists.Node = _bookmarksTreeView.GetNodeByKey(groupKey)
                ' The first bookmark of a group creates its folder and submenu, and later
                ' bookmarks find them by the lower-cased key.
                If folder Is Nothing Then
                    folder = CreateChildFolder(groupKey, group, image, True, Nothing)
                    AddChildMenu(_bookmarkMenu.Items, group, image, groupKey, True)
                End If
                InsertNodeSorted(folder.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                ' AddMenu finds the group's submenu by the same key, so the menu item lands next
                ' to the matching tree folder.
                AddToolStripMenuItemEx(AddMenu(_bookmarkMenu.Items, groupKey), bookmark, True, False)
            Next
            ShowFolderNode(key, False)
            RebuildBookmarkTree()
        End Sub

        Private Sub ResetTree(ByVal key As String)
            ' Groups by web_site. A null or empty web_site puts the bookmark in the "?" folder.
            ResetGrouped(Function(b) If(b.Isweb_siteNull() OrElse b.web_site.Length = 0, "?", b.web_site), ResourceFiles.App_Folder_WebSite_16, key)
        End Sub

        ''' <summary>
        ''' A to Z view: each bookmark under the first letter A to Z of its name, others under "#".
        ''' </summary>
        Private Sub ResetAlphabetic(ByVal key As String)
            ResetGrouped(Function(b)
                             ' Takes the first upper-cased character in A to Z. FirstOrDefault
                             ' yields the default Char when there is none, which maps to "#". For
                             ' example, "3D Printing" goes under "D" and "123" goes under "#".
                             ' Accented letters fall outside the range.
                             Dim letter As Char = b.bookmark_name.ToUpper().FirstOrDefault(Function(c) c >= "A"c AndAlso c <= "Z"c)
                             Return If(letter = Nothing, "#", CStr(letter))
                         End Function, ResourceFiles.App_Folder_AToZ_16, key)
        End Sub

        ''' <summary>
        ''' Tag view: one page button per tag, each listing the bookmarks with that tag.
        ''' </summary>
        Private Sub ResetTags(ByVal key As String)
            _cloudTags.ClearPages()
            ' Tags are lower-cased before Distinct, so "News" and "news" make a single button,
            ' sorted by name. Rows with a null tag are left out.
            For Each tag As String In (From t As Bookmarks.peek_tagsRow In BLL.BookmarkDB.ds.peek_tags Where Not t.IstagNull() Select name = t.tag.ToLower() Distinct Order By name)
                ' Each page's key is "tag:" followed by the lower-cased tag, and a key passed to
                ' ResetTags is expected in that form.
                _cloudTags.AddPageButton(tag, tag, String.Format("tag:{0}", tag))
            Next
            ' A given key selects that page. An empty key selects the first one.
            If Not String.IsNullOrEmpty(key) Then _cloudTags.SetSelectedPage(key) Else _cloudTags.SelectFirstPage()
        End Sub

        ''' <summary>
        ''' Selects the node of key, if it is in the tree, and brings it into view.
        ''' </summary>
        Private Sub ShowFolderNode(ByVal key As String, ByVal expand As Boolean)
            If String.IsNullOrEmpty(key) Then Exit Sub
            ' The key is lower-cased here because node keys are stored that way. Callers may pass
            ' a key in its original case.
            Dim node As EntrySet.Lists.Node = _bookmarksTreeView.GetNodeByKey(key.ToLower())
            If node Is Nothing Then Exit Sub
            _bookmarksTreeView.SelectedNode = node
            node.EnsureVisible()
            ' The node is selected and scrolled into view first, and expanded only on request, so
            ' a caller can reveal a folder without opening it.
            If expand Then node.Expand()
        End Sub

        ''' <summary>
        ''' Rebuilds the current view after a change and shows the item of key in it; the list, which
        ''' the rebuild empties (with its Tags), shows the selected node's bookmarks again, as a click
        ''' on it does.
        ''' </summary>
        Private Sub ShowFolderPrimary(ByVal key As String, Optional ByVal expand As Boolean = False)
            ' The folder view setting is cast to FolderGrouping and the tree and menu are rebuilt
            ' for it before the node is looked up. The order matters because the rebuild replaces
            ' the nodes the key would name.
            RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
            ShowFolderNode(key, expand)
            ' The selection handler is called directly with a Nothing sender so the list is
            ' refilled even though no click occurred.
            OnTreeSelection(Nothing, EventArgs.Empty)
        End Sub

        Private Sub ReloadRootFolder(ByVal key As String, ByVal expand As Boolean)
            ' The dataset is reloaded before the rebuild, so the tree and menu are built from the
            ' fresh rows.
            BLL.BookmarkDB.UpdateDS(True)
            ShowFolderPrimary(key, expand)
        End Sub

        Private Sub CollapseAllFolders()
            ' Only the top-level nodes are collapsed. Their descendants are hidden with them but
            ' keep their own expanded state.
            For Each node As EntrySet.Lists.Node In _bookmarksTreeView.Nodes
                node.Collapse()
            Next
        End Sub

        Private Enum NodeColorMode
            All
        End Enum

        ''' <summary>
        ''' Gives every bookmark node below nodes the colours of the current theme again.
        ''' </summary>
        Private Sub SetTreeNodeColor(ByVal mode As NodeColorMode, ByVal nodes As EntrySet.Lists.NodeCollection)
            For Each node As EntrySet.Lists.Node In nodes
                ' A node's Tag is looked up as a bookmark key. Bookmark nodes are restyled in
                ' place through BuildBookmarkNode. Every other node, such as a folder, goes back
                ' to the tree's shared style.
                Dim bookmark As Bookmarks.peek_bookmarksRow = BLL.BookmarkDB.GetBookmarkByKey(MessageBoxHelper.ToSafeString(node.Tag))
                If bookmark IsNot Nothing Then
                    BuildBookmarkNode(bookmark, node)
                Else
                    node.NodeStyle = _bookmarksTreeView.Style.NodeStyle
                End If
                ' The recursion reaches every descendant, so one call on the root collection
                ' recolours the whole tree.
                SetTreeNodeColor(mode, node.Nodes)
            Next
        End Sub

#End Region ' Reading Bookmarks

#Region "Show Dialogs"
        Private Sub ShowConfirmDialog()
            Dim dlg As New VDialog.VDialog
            Dim result As VDialog.VDialogResult

            ' The popups are closed before the dialog opens so they do not stay above it or take
            ' its input.
            _menuPopup.Hide()
            Me._contextPopup.Close()
            Me._activePopup.Hide()
            With dlg
                ' There are two custom buttons with localized texts, plus Cancel. The Select below
                ' maps each result to an action.
                .Buttons = New VDialogButton() {New VDialogButton(VDialog.VDialogResult.Custom1, LocalizedResources.GetText389()), New VDialogButton(VDialog.VDialogResult.Custom2, LocalizedResources.GetText474()), _
                                                 New VDialogButton(VDialog.VDialogResult.Cancel)}
                .WindowTitle = LocalizedResources.GetText166()
                .MainInstruction = LocalizedResources.GetText054()
                .MainIcon = VDialog.VDialogIcon.Information
                .Content = String.Format(LocalizedResources.GetText1326(), Environment.NewLine)
                ' The form becomes the owner only while it is visible and not minimized. Otherwise
                ' the dialog is shown without an owner.
                If Me.Visible AndAlso Not WindowState = FormWindowState.Minimized Then
                    .Owner = Me
                End If
                result = .Show()
                ' Custom1 shuts the application down, Custom2 saves the window state, and Cancel
                ' reactivates the form. Any other result does nothing.
                Select Case result
                    Case VDialog.VDialogResult.Custom1
                        Shutdown()
                    Case VDialog.VDialogResult.Custom2
                        SaveWindowState()
                    Case VDialog.VDialogResult.Cancel
                        Activate()
                End Select
            End With
        End Sub 'ShowConfirmDialog

#End Region ' Show Dialogs

        ''' <summary>
        ''' Adds the suggested-site, guide-library and company guide-library bookmarks to the tree
        ''' and menu on top of the view built by the Reset methods. Folders and submenus are created
        ''' on demand by key and reused by later rows. Any exception is handed to
        ''' MessageBoxHelper.Describe, and the rows after it are not added.
        ''' </summary>
        Private Sub RebuildBookmarkTree()
            Try
                Dim bookmark_list As Bookmarks.peek_bookmarksRow()
                Dim folderNode As EntrySet.Lists.Node
                Dim folders As Bookmarks.peek_foldersRow()
                Dim menu_name As String
                Dim in_items2, in_items3, in_items4, in_items5 As ToolStripItemCollection
                Dim in_items6 As ToolStripItemCollection
                Dim folder As EntrySet.Lists.Node
                Dim node_parent As EntrySet.Lists.Node
                Dim record_id As Integer
                Dim node_child As EntrySet.Lists.Node
                Dim Node As EntrySet.Lists.Node
                Dim folder_key As String

                in_items6 = Nothing
                in_items5 = Nothing
                in_items4 = Nothing
                in_items3 = Nothing
                in_items2 = Nothing
                folders = Nothing
                ' The row filter is a decoded format string with 2 substituted into it.
                bookmark_list = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118717517), 2)), Bookmarks.peek_bookmarksRow())
                With _bookmarksTreeView
                    For Each bookmark As Bookmarks.peek_bookmarksRow In bookmark_list
                        Select Case bookmark.bookmark_type
                            Case BookMarkTypes.SuggestedSite
                                ' Suggested sites get two levels: a root folder named by the
                                ' folder row's parent key, then a child folder per folder row
                                ' titled with type_name. Neither folder can be dragged.
                                node_parent = .GetNodeByKey(bookmark.peek_foldersRow.KeyParent)
                                If node_parent Is Nothing Then
                                    node_parent = CreateChildFolder(bookmark.peek_foldersRow.KeyParent, bookmark.peek_foldersRow.MenuName(0), ResourceFiles.Community_TopSites_16, False, Nothing)
                                    ' in_items5 is set only when the root folder is created in
                                    ' this call. It is then kept for the later rows of the same
                                    ' call.
                                    in_items5 = AddChildMenu(_bookmarkMenu.Items, bookmark.peek_foldersRow.MenuName(0), ResourceFiles.Community_TopSites_16, bookmark.peek_foldersRow.KeyParent, True)
                                    node_parent.AllowDrag = False
                                End If
                                Node = .GetNodeByKey(bookmark.peek_foldersRow.Key)
                                If Node Is Nothing Then
                                    Node = CreateChildFolder(bookmark.peek_foldersRow.Key, bookmark.type_name, ResourceFiles.App_Folder_16, False, node_parent)
                                    Node.AllowDrag = False
                                    ' PadRight(45) widens the submenu text to a fixed width.
                                    in_items6 = AddChildMenu(in_items5, bookmark.type_name.PadRight(45, " "c), ResourceFiles.App_Folder_WebSite_B16, bookmark.peek_foldersRow.Key, True)
                                End If
                                ' The submenu is looked up again by key, so rows after the first
                                ' reuse the submenu created for their folder.
                                in_items6 = AddMenu(in_items5, bookmark.peek_foldersRow.Key)
                                AddToolStripMenuItemEx(in_items6, bookmark, True, True)
                                InsertNodeSorted(Node.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                            ' Guide-library rows follow the same two-level shape. The root title
                            ' is a localized text, and the child folder text is padded to 45 in
                            ' the tree as well as in the menu.
                            Case BookMarkTypes.GuideLibrary
                                node_parent = .GetNodeByKey(bookmark.peek_foldersRow.KeyParent)
                                If node_parent Is Nothing Then
                                    node_parent = CreateChildFolder(bookmark.peek_foldersRow.KeyParent, LocalizedResources.GetText171(), ResourceFiles.Community_Library_16, False, Nothing)
                                    node_parent.AllowDrag = False
                                    in_items4 = AddChildMenu(_bookmarkMenu.Items, LocalizedResources.GetText171(), ResourceFiles.App_Folder_Dir_16, bookmark.peek_foldersRow.KeyParent, True)
                                End If
                                menu_name = bookmark.peek_foldersRow.Key
                                Node = .GetNodeByKey(menu_name)
                                If Node Is Nothing Then
                                    Node = CreateChildFolder(menu_name, bookmark.type_name.PadRight(45, " "c), _
                                                             ResourceFiles.App_Folder_16, False, node_parent)
                                    in_items6 = AddChildMenu(in_items4, bookmark.type_name.PadRight(45, " "c), ResourceFiles.App_Folder_Dir_16, menu_name, True)
                                End If
                                in_items6 = AddMenu(in_items4, menu_name)
                                AddToolStripMenuItemEx(in_items6, bookmark, True, True)
                                InsertNodeSorted(Node.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                            Case BookMarkTypes.GuideLibraryCompany
                                ' Company guide-library rows first look up a record id using three
                                ' decoded column names matched against a localized text, this
                                ' machine's lower-cased name and the company type number. That id
                                ' and the bookmark's computer name form the top-level folder key.
                                record_id = DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), _
                                                          New String() {ResourceStrings.DecodeString(118735556), _
                                                                        ResourceStrings.DecodeString(118735611), _
                                                                        ResourceStrings.DecodeString(118735369)}, _
                                                          New String() {LocalizedResources.GetText850(), _
                                                                        AppServices.GetComputer().Name.ToLower(), _
                                                                        CStr(BookMarkTypes.GuideLibraryCompany)}, _
                                                          String.Empty)
                                folder_key = String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, record_id)
                                node_child = .GetNodeByKey(folder_key)
                                ' AddMenu runs before the creation check. If the submenu is
                                ' missing it returns the root items, which are then replaced by
                                ' the new submenu's items.
                                in_items3 = AddMenu(_bookmarkMenu.Items, folder_key)
                                If node_child Is Nothing Then
                                    node_child = CreateChildFolder(folder_key, LocalizedResources.GetText850(), ResourceFiles.Favorite_WebSite_16, False, Nothing)
                                    node_child.AllowDrag = False
                                    in_items3 = AddChildMenu(_bookmarkMenu.Items, LocalizedResources.GetText850(), ResourceFiles.Favorite_WebSite_16, folder_key, True)
                                End If
                                ' The second lookup uses the bookmark's computer name for both of
                                ' its first two values. The resulting id gives each computer its
                                ' own folder key under the top-level folder.
                                record_id = DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), _
                                                          New String() {ResourceStrings.DecodeString(118735556), _
                                                                        ResourceStrings.DecodeString(118735611), _
                                                                        ResourceStrings.DecodeString(118735369)}, _
                                                          New String() {bookmark.computer_name, _
                                                                        bookmark.computer_name.ToLower(), _
                                                                        CStr(BookMarkTypes.GuideLibraryCompany)}, _
                                                          String.Empty)
                                folder_key = String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, record_id)
                                Node = .GetNodeByKey(folder_key)
                                in_items2 = AddMenu(in_items3, folder_key)
                                If Node Is Nothing Then
                                    Node = CreateChildFolder(folder_key, bookmark.computer_name, ResourceFiles.App_Folder_Dir_16, False, node_child)
                                    Node.AllowDrag = False
                                    in_items2 = AddChildMenu(in_items3, StrConv(bookmark.computer_name.PadRight(_menuNameWidth, " "c), vbProperCase), ResourceFiles.App_Folder_Computer_16, folder_key, True)
                                    ' The per-computer subfolders are built once, when the
                                    ' computer folder is first created, in the shape chosen by the
                                    ' checked view button.
                                    If _viewByFolderButton.Checked Then
                                        ' The selected folder rows are those of this computer and
                                        ' the company type.
                                        folders = CType(BLL.BookmarkDB.ds.peek_folders.Select(String.Format(ResourceStrings.DecodeString(118717829), bookmark.computer_name.ToLower(), CInt(BookMarkTypes.GuideLibraryCompany))), Bookmarks.peek_foldersRow())
                                        For Each folder_row As Bookmarks.peek_foldersRow In folders
                                            node_child = .GetNodeByKey(folder_row.Key)
                                            ' Only folders not yet in the tree are added. Their
                                            ' submenus are appended unsorted.
                                            If node_child Is Nothing Then
                                                AddChildMenu(in_items2, folder_row.MenuName(0).PadRight(_menuNameWidth, " "c), ResourceFiles.App_Folder_Dir_16, _
                                                             folder_row.Key, False)
                                                folder = New EntrySet.Lists.Node(folder_row.folder_name)
                                                With folder
                                                    .Tag = folder_row.Key
                                                    .Text = folder_row.folder_name
                                                    .Image = ResourceFiles.App_Folder_16
                                                    .NodeStyle = _bookmarksTreeView.Style.NodeStyle
                                                    .Tooltip = MakeTooltip(folder_row)
                                                End With
                                                ' A folder goes under its parent folder's node when
                                                ' that node is in the tree, and otherwise directly
                                                ' under the computer node. Whether a parent is found
                                                ' depends on the order of the selected rows.
                                                node_child = .GetNodeByKey(folder_row.KeyParent)
                                                If node_child Is Nothing Then
                                                    InsertFolderNodeSorted(Node.Nodes, folder, folder_row.Key)
                                                Else
                                                    InsertFolderNodeSorted(node_child.Nodes, folder, folder_row.Key)
                                                End If
                                            End If
                                        Next
                                    ElseIf _viewByAtoZButton.Checked Then
                                        ' 65 to 90 are the ASCII codes of A to Z, so 26 letter
                                        ' folders are appended in alphabetical order. Each key is
                                        ' lower-cased, so the lookup at 577 lower-cases its key
                                        ' too.
                                        Dim value As Integer = 65
                                        Dim FolderName As String
                                        Do
                                            FolderName = String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, Chr(value)).ToLower()

                                            ' The letter is padded to 60 characters for the
                                            ' submenu text.
                                            AddChildMenu(in_items2, Chr(value).ToString.PadRight(60, " "c), ResourceFiles.App_Folder_AToZ_16, FolderName, True)
                                            folder = New EntrySet.Lists.Node(Chr(value))
                                            With folder
                                                .Text = Chr(value)
                                                .Tag = FolderName
                                                .Image = ResourceFiles.App_Folder_16
                                            End With
                                            Node.Nodes.Add(folder)
                                            folder.Key = FolderName
                                            value += 1
                                        Loop While (value <= 90)
                                    End If
                                End If
                                ' node_child is reset to the computer node before the checks below
                                ' reuse it for the target folder.
                                node_child = Node
                                ' The first checked button wins. If none is checked, the bookmark
                                ' is not placed under this computer.
                                If _viewByAtoZButton.Checked Then
                                    'sort into secondary menu by first letter in bookmark
                                    Dim value As Integer = 0
                                    Dim key As String = ResourceStrings.DecodeString(118743513)
                                    ' This loop runs until key holds a letter A to Z, scanning the
                                    ' upper-cased bookmark name one character at a time. For "3D
                                    ' Printing" it skips "3" and stops on "D". Accented or
                                    ' non-Latin letters fall outside 65 to 90 and are skipped. A
                                    ' name with no such letter ends the scan at its end; its key
                                    ' matches no letter folder, so the bookmark gets no node and
                                    ' its menu item stays on the computer's menu.
                                    While Not ((Asc(key) >= 65) And (Asc(key) <= 90)) AndAlso value < bookmark.bookmark_name.Length
                                        ' skip characters until we are at an alphabetical letter
                                        key = bookmark.bookmark_name.Substring(value, 1).ToUpper()
                                        value += 1
                                    End While
                                    ' The menu lookup uses the key without lower-casing, while the
                                    ' tree lookup below lower-cases it.
                                    in_items6 = AddMenu(in_items2, String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, key))
                                    AddToolStripMenuItemEx(in_items6, bookmark, True, False)
                                    node_child = .GetNodeByKey(String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, key).ToLower())
                                    If Not node_child Is Nothing Then
                                        InsertNodeSorted(node_child.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                                        ' The folder text is rewritten with the letter and the
                                        ' current child count after each bookmark, so it ends with
                                        ' the final count.
                                        node_child.Text = String.Format(ResourceStrings.DecodeString(118734917), key, node_child.Nodes.Count)
                                    End If
                                ElseIf _viewByWebSiteButton.Checked Then
                                    'sub folders to main parent folder
                                    in_items6 = AddMenu(in_items2, String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, bookmark.web_site))
                                    ' AddMenu returns in_items2 itself when no submenu exists.
                                    ' This identity test is how a missing web-site submenu is
                                    ' detected and created.
                                    If in_items6 Is in_items2 Then
                                        in_items6 = AddChildMenu(in_items2, bookmark.web_site.PadRight(_menuNameWidth, " "c), ResourceFiles.App_Folder_WebSite_16, String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, bookmark.web_site), True)
                                    End If
                                    AddToolStripMenuItemEx(in_items6, bookmark, True, False)
                                    node_child = _bookmarksTreeView.GetNodeByKey(String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, bookmark.web_site))
                                    If node_child Is Nothing Then
                                        ' The web-site folder is inserted sorted among the folders
                                        ' under the computer node.
                                        node_child = CreateChildFolder(String.Format(ResourceStrings.DecodeString(118717543), bookmark.computer_name, bookmark.web_site), bookmark.web_site, ResourceFiles.App_Folder_Dir_16, True, Node)
                                    End If
                                    InsertNodeSorted(node_child.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                                    ' As with the letter folders, the text is rewritten with the
                                    ' web site and its current child count after each insert.
                                    node_child.Text = String.Format(ResourceStrings.DecodeString(118734917), bookmark.web_site, node_child.Nodes.Count)
                                ElseIf _viewByFolderButton.Checked Then
                                    ' The folder node is found by the bookmark's folder key,
                                    ' falling back to its folder row's key. If neither is in the
                                    ' tree, the bookmark gets a menu item but no node.
                                    folderNode = _bookmarksTreeView.GetNodeByKey(bookmark.KeyFolder)
                                    in_items6 = AddMenu(in_items2, bookmark.KeyFolder)
                                    If folderNode Is Nothing Then
                                        folderNode = _bookmarksTreeView.GetNodeByKey(bookmark.peek_foldersRow.Key)
                                    End If
                                    If Not folderNode Is Nothing Then
                                        InsertNodeSorted(folderNode.Nodes, BuildBookmarkNode(bookmark, Nothing), bookmark.Key)
                                    End If
                                    AddToolStripMenuItemEx(in_items6, bookmark, True, False)
                                End If
                        End Select
                        ' DoEvents runs once per row, so the window keeps painting and handling
                        ' input during a long rebuild. Other event handlers can also run partway
                        ' through the loop.
                        Application.DoEvents()
                    Next
                End With
            Catch ex As Exception
                MessageBoxHelper.Describe(ex)
            End Try
        End Sub

        Private Sub RemoveImageViewer(ByVal Key As String)
            Dim preview As ImageViewer
            preview = Nothing
            ' The panel's controls are scanned for the first viewer whose Tag description equals
            ' Key.
            For Each ctl As ImageViewer In _thumbnailFlowPanel.Controls
                If MessageBoxHelper.Describe(ctl.Tag) = Key Then
                    preview = ctl
                    Exit For
                End If
            Next
            If Not preview Is Nothing Then
                ' The form's handlers are detached before removal, so the removed viewer no longer
                ' calls back into the form.
                RemoveHandler preview.MouseClick, AddressOf Preview_MouseClick
                RemoveHandler preview.MouseDoubleClick, AddressOf Preview_MouseDoubleClick
                RemoveHandler preview.DragEnter, AddressOf Preview_DragEnter
                RemoveHandler preview.MouseMove, AddressOf Preview_MouseMove
                RemoveHandler preview.MouseDown, AddressOf Preview_MouseDown
                RemoveHandler preview.MouseUp, AddressOf Preview_MouseUp
                _thumbnailFlowPanel.Controls.Remove(preview)
            End If
        End Sub

        Private Sub RemoveMenuItem(ByVal items As ToolStripItemCollection, ByVal key As String)
            ' Find searches nested drop-downs. The first match is cast to ToolStripMenuItem and
            ' removed from items.
            If items.Find(key, True).Length > 0 Then
                Dim menu As ToolStripMenuItem
                menu = CType(items.Find(key, True)(0), ToolStripMenuItem)
                items.Remove(menu)
            End If
        End Sub

        ''' <summary>
        ''' Walks the menu recursively, and each submenu with children is visited with top_most set
        ''' to True. last_bookmark ends as the last bookmark-tagged item of this collection that
        ''' resolves to a row. For example, a submenu holding bookmarks A then B gets a separator
        ''' and a localized item whose Tag is B's folder key, handled by OnRecentItemClick.
        ''' </summary>
        Private Sub AddFolderMenuItems(ByVal in_items As ToolStripItemCollection, ByVal top_most As Boolean)
            Dim last_bookmark As Bookmarks.peek_bookmarksRow = Nothing
            Dim menu As ToolStripMenuItem
            Dim folder As ToolStripMenuItem
            Dim p_menu As ToolStripMenuItemEx
            Dim separator As ToolStripSeparator

            ' The loop bound is fixed before the loop. The recursion adds only to child
            ' collections, so the count of this collection does not change while the loop runs.
            For i As Integer = 0 To in_items.Count - 1
                folder = TryCast(in_items.Item(i), ToolStripMenuItem)
                If folder IsNot Nothing Then
                    menu = folder
                    If menu.DropDownItems.Count > 0 Then
                        AddFolderMenuItems(menu.DropDownItems, True)
                    End If
                    If MessageBoxHelper.Describe(menu.Tag).StartsWith(ResourceStrings.DecodeString(118743483)) Then
                        last_bookmark = BLL.BookmarkDB.GetBookmarkByKey(MessageBoxHelper.Describe(menu.Tag))
                    End If
                End If
            Next i
            ' Only a collection with at least one resolved bookmark item gets the extra entries,
            ' and the root collection gets them only when the first call passes True.
            If Not last_bookmark Is Nothing Then
                If top_most Then
                    separator = New ToolStripSeparator
                    in_items.Add(separator)
                    p_menu = New ToolStripMenuItemEx(LocalizedResources.GetText414())
                    p_menu.Tag = last_bookmark.KeyFolder
                    in_items.Add(p_menu)
                    AddHandler p_menu.Click, AddressOf OnRecentItemClick
                    AddHandler p_menu.MouseEnter, AddressOf OnMenuItemMouseEnter
                End If
            End If
        End Sub

    End Class
End Namespace
