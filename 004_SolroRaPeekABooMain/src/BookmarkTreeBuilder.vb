' Fills a tree view with this computer's bookmark folders under one root node per browser. The
' Internet Explorer root is always added, and the Firefox and Chrome roots are added only when
' BookmarkDB reports that browser installed. Each folder node carries its row as Tag and the row's
' Key as node key. A folder is placed under the node whose key equals its KeyParent, or under a
' browser root when no such node exists yet. All root nodes are expanded at the end.
#Region "Imports"
Imports SolroRa.EntrySet
#End Region

Friend Module BookmarkTreeBuilder

    Friend Sub PopulateBookmarkTree(ByVal TV As Lists.TreeView)

        ' Selects only this computer's folders (BookmarkDB keeps them under the computer's name,
        ' lowercased), sorted by name. Apostrophes are doubled so a name containing one does not
        ' break the filter expression.
        Dim foldRows() As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = CType(SolroRa.PeekABoo.Data.BLL.BookmarkDB.ds.peek_folders.Select(String.Format("computer_name = '{0}'", Replace(My.Computer.Name.ToLower, "'", "''")), "folder_name ASC"), SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow())

        Dim fold As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow
        Dim newNode, foundNode As Lists.Node
        Dim roots As Lists.Node = Nothing
        Dim rootsChrome As Lists.Node = Nothing
        Dim rootsFF As Lists.Node = Nothing

        ' A root's key is its RootID from BookmarkDB, and its Tag holds that same ID, so roots can
        ' be told apart from folder nodes, whose Tag holds a row. It is set after Add, as the
        ' folder nodes are.
        roots = New Lists.Node("Internet Explorer")
        roots.Image = My.Resources.Resources.App_IE_16
        roots.Tag = SolroRa.PeekABoo.Data.BLL.BookmarkDB.RootID_IE
        TV.Nodes.Add(roots)
        roots.Key = CType(roots.Tag, String)
        roots.AllowDrag = False

        If SolroRa.PeekABoo.Data.BLL.BookmarkDB.FirefoxInstalled Then
            rootsFF = New Lists.Node("Firefox")
            rootsFF.Image = My.Resources.Resources.App_Firefox_16
            rootsFF.Tag = SolroRa.PeekABoo.Data.BLL.BookmarkDB.RootID_Firefox
            TV.Nodes.Add(rootsFF)
            rootsFF.Key = CType(rootsFF.Tag, String)
            rootsFF.AllowDrag = False
        End If

        If SolroRa.PeekABoo.Data.BLL.BookmarkDB.ChromeInstalled Then
            rootsChrome = New Lists.Node("Chrome")
            rootsChrome.Image = My.Resources.Resources.App_Chrome_16
            rootsChrome.Tag = SolroRa.PeekABoo.Data.BLL.BookmarkDB.RootID_Chrome
            TV.Nodes.Add(rootsChrome)
            rootsChrome.Key = CType(rootsChrome.Tag, String)
            rootsChrome.AllowDrag = False
        End If

        With TV
            For Each fold In foldRows
                ' Folders with an empty name get no node, so any child pointing at them falls to
                ' the browser-root placement below.
                If fold.folder_name.Length > 0 Then
                    newNode = New Lists.Node(fold.folder_name)
                    With newNode
                        .Tag = fold
                        .Text = fold.folder_name
                        .Image = My.Resources.Resources.App_Folder_16
                        .AllowDrag = False
                        .Key = fold.Key
                    End With
                    ' Only nodes added earlier can be found, which means root nodes and folders
                    ' whose names sort before this one. A parent whose name sorts later is not yet
                    ' in the tree.
                    foundNode = .GetNodeByKey(fold.KeyParent)
                    If foundNode Is Nothing Then
                        ' With no parent node, folder_type decides the root. A type matching none
                        ' of the three cases leaves the node out of the tree.
                        Select Case CType(fold.folder_type, SolroRa.PeekABoo.Data.BLL.TreeImageIndex.FolderType)
                            Case SolroRa.PeekABoo.Data.BLL.TreeImageIndex.FolderType.FirefoxRoot
                                rootsFF.Nodes.Add(newNode)
                            Case SolroRa.PeekABoo.Data.BLL.TreeImageIndex.FolderType.IERoot
                                roots.Nodes.Add(newNode)
                            Case SolroRa.PeekABoo.Data.BLL.TreeImageIndex.FolderType.ChromeRoot
                                rootsChrome.Nodes.Add(newNode)
                        End Select
                    Else
                        foundNode.Nodes.Add(newNode)
                    End If
                    newNode.Key = fold.Key
                End If
            Next
        End With

        If roots IsNot Nothing Then
            roots.Expand()
        End If
        If rootsFF IsNot Nothing Then
            rootsFF.Expand()
        End If
        If rootsChrome IsNot Nothing Then
            rootsChrome.Expand()
        End If
    End Sub

End Module
