Imports System.Reflection
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

''' <summary>
''' The main window's view controls and its Details panel, on a started window over a Favorites
''' folder with two bookmarks in one folder.
''' </summary>
Public Class MainViewTests
    Inherits DataTestBase

    Public Sub New()
        For Each name In {"Daily", "Weekly"}
            AddFavorite("News", name, "http://example.com/" & name)
        Next
    End Sub

    <Fact>
    Public Sub DetailsButtonShowsTheListAndKeepsTheView()
        WithMainWindow(Sub(form)
                              CType(Member(form, "_favoriteViewDetailsButton"), KryptonRibbonGroupButton).PerformClick()
                              Assert.True(CType(Member(form, "_gridListPanel"), Control).Visible)
                              Assert.False(CType(Member(form, "_thumbnailViewerPanel"), Control).Visible)
                              Dim settings = GetType(frmMain).Assembly.GetType("SolroRa.PeekABoo.Main.My.MySettings").GetProperty("Default").GetValue(Nothing, Nothing)
                              Assert.Equal(2, CInt(CType(settings, System.Configuration.ApplicationSettingsBase)("Option_Display_ViewBy")))
                          End Sub)
    End Sub

    ' Print after a print preview in the Details display: the preview, painted (which prints into it) and closed,
    ' leaves the list's print document the controller it found, not its own, which would take the next Print.
    <Fact>
    Public Sub ClosedPreviewLeavesThePrintDocumentItsController()
        WithMainWindow(Sub(form)
                              CType(Member(form, "_favoriteViewDetailsButton"), KryptonRibbonGroupButton).PerformClick()
                              ListFolder(form, "News")
                              Dim document = CType(Member(form, "_printDocument"), Printing.PrintDocument)
                              Dim before = document.PrintController
                              WhenShown(Of PrintPreviewDialog)(Sub(preview)
                                                                   preview.PrintPreviewControl.Refresh()
                                                                   preview.Close()
                                                               End Sub)
                              ' Without a printer the preview's error message is answered OK.
                              AcceptingDialogs(Sub() CType(Member(form, "_favoritePreviewButton"), KryptonRibbonGroupButton).PerformClick())
                              Assert.Same(before, document.PrintController)
                          End Sub)
    End Sub

    <Fact>
    Public Sub SelectedBookmarkFillsTheDetails()
        ' An address wider than the pane still leaves the notes (and their buttons) within it.
        Dim address As String = "http://example.com/Weekly/" & New String("w"c, 400)
        AddFavorite("News", "Weekly", address)
        WithMainWindow(Sub(form)
                              ListFolder(form, "News")
                              Dim list = CType(Member(form, "_linksDataGridView"), DataGridView)
                              Dim weekly = list.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(2).Value.ToString() = "Weekly")
                              list.CurrentCell = weekly.Cells(2)
                              Assert.Equal(address, CType(Member(form, "_urlHeaderLabel"), KryptonLabel).Values.ExtraText)
                              Assert.Equal("News", CType(Member(form, "_folderHeaderLabel"), KryptonLabel).Values.ExtraText)
                              Assert.InRange(CType(Member(form, "_notesTableLayoutPanel"), Control).Right, 0, CType(Member(form, "_flowPanel"), Control).ClientSize.Width)
                          End Sub)
    End Sub

    <Fact>
    Public Sub TagButtonListsExactlyTheBookmarksWithThatTag()
        AddFavorite("", "Sports", "http://example.com/Sports")
        WithMainWindow(Sub(form)
                              For Each pair In {"Daily news", "Weekly news", "Weekly world", "Sports world"}
                                  BookmarkDB.ds.peek_tags.Addpeek_tagsRow(BookmarkDB.ds.peek_bookmarks.First(Function(b) b.bookmark_name = pair.Split(" "c)(0)), pair.Split(" "c)(1))
                              Next
                              BookmarkDB.UpdateDS(False)
                              CType(Member(form, "_viewByTagsButton"), ToolStripButton).PerformClick()
                              Dim world = CType(Member(Member(form, "_cloudTags"), "flpMain"), Control).Controls.Cast(Of Control)().First(Function(b) b.Text = "world")
                              GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(world, {EventArgs.Empty})
                              Assert.Equal({"Sports", "Weekly"}, ListedNames(form))
                          End Sub)
    End Sub

    <Fact>
    Public Sub AtoZGroupsComeInAlphabeticalOrder()
        For Each name In {"Zeta", "Mango", "Alpha"}
            AddFavorite("", name, "http://example.com/" & name)
        Next
        WithMainWindow(Sub(form)
                              CType(Member(form, "_viewByAtoZButton"), ToolStripButton).PerformClick()
                              Dim tree = CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView)
                              Assert.Equal({"A", "D", "M", "W", "Z"}, tree.Nodes.Cast(Of SolroRa.EntrySet.Lists.Node)().Select(Function(n) n.Text))
                          End Sub)
    End Sub

    ' In the A to Z view a group's node, clicked, lists the bookmarks under it; a bookmark's node the bookmarks
    ' of its folder, with that bookmark's row selected.
    <Fact>
    Public Sub ClickedGroupOrBookmarkNodeListsItsBookmarks()
        WithMainWindow(Sub(form)
                              CType(Member(form, "_viewByAtoZButton"), ToolStripButton).PerformClick()
                              Dim tree = CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView)
                              Dim listed = Function(node As SolroRa.EntrySet.Lists.Node)
                                               tree.SelectedNode = node
                                               GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tree, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                                               Return ListedNames(form)
                                           End Function
                              Assert.Equal({"Weekly"}, listed(tree.Nodes.Cast(Of SolroRa.EntrySet.Lists.Node)().First(Function(n) n.Text = "W")))
                              Assert.Equal({"Daily", "Weekly"}, listed(tree.GetNodeByKey(BookmarkDB.ds.peek_bookmarks.First(Function(b) b.bookmark_name = "Weekly").Key)))
                              Assert.Equal("Weekly", CType(Member(form, "_linksDataGridView"), DataGridView).SelectedRows.Cast(Of DataGridViewRow)().Single().Cells(2).Value)
                          End Sub)
    End Sub

    ' The tray popup's settings menu shows the saved sort and thumbnail size when it opens.
    <Fact>
    Public Sub TrayPopupSettingsShowTheSavedSortAndThumbnailSize()
        WithMainWindow(Sub(form)
                              CType(Member(form, "_viewByAtoZButton"), ToolStripButton).PerformClick()
                              CType(Member(form, "_viewThumbnailQuarterButton"), KryptonRibbonGroupButton).PerformClick()
                              Dim panel = CType(Member(Member(form, "_menuPopup"), "MenuControl"), SettingsPanel)
                              GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel.Controls.Cast(Of Control)().First(Function(c) c.Text = "Settings"), {EventArgs.Empty})
                              CType(Member(panel, "_settingsMenu"), KryptonContextMenu).Close()
                              For Each name In {"_sortItems", "_thumbnailItems"}
                                  Assert.Equal(2, CType(Member(panel, name), KryptonContextMenuItem).Items.Cast(Of KryptonContextMenuRadioButton)().ToList().FindIndex(Function(r) r.Checked))
                              Next
                          End Sub)
    End Sub
End Class
