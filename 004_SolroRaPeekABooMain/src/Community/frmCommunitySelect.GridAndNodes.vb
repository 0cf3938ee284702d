' Builds and orders the bookmark tree for the community selection form and wires up its grids,
' headers and menus. BuildBookmarkNode turns a bookmark row into a styled Node and caches site
' icons in the image list that SetIconList shares with CategoryTree. The two insert routines then
' place nodes among their siblings by comparing text, relying on tags that start with "B~" for
' bookmarks and "F~" for folders. Checking a tree node pushes its state down to every descendant.
' The remaining handlers fill grid row defaults, keep the export submenu checks in step and handle
' small UI cases such as header clicks and the Enter key.
#Region " Namespaces "

Imports System.Windows.Forms
Imports System.Drawing
Imports SolroRa.EntrySet
Imports SolroRa.EntrySet.Lists
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.Bookmarks
Imports PeekResources = SolroRa.PeekABoo.Main.My.Resources.Resources

#End Region

Namespace Community
#Region " ** frmCommunitySelect ** "
Partial Public Class frmCommunitySelect
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
#Region " Variables "

#End Region
#Region " Methods "

    ''' <summary>
    ''' Reuses the passed node if there is one, otherwise creates a new one, and restyles it from
    ''' the row; the node's Tag holds the bookmark key.
    ''' </summary>
    Private Function BuildBookmarkNode(ByRef bookmark As peek_bookmarksRow, ByRef node As Node) As Node
      Dim mainForm As Main.Forms.frmMain
      'use any node that might already exist
      Dim n As Node = If(node Is Nothing, New Node(bookmark.bookmark_name), node)

      ' Each node gets its own NodeStyle, and with NodeStyleSource.FromNode its colour and font
      ' changes stay on that node instead of altering the tree-wide style; only the checkbox look
      ' is copied from the tree.
      Dim ns As New NodeStyle()
      mainForm = AppServices.GetInstance().GetMainForm()

      ns.CheckBoxStyle = Me.CategoryTree.Style.NodeStyle.CheckBoxStyle

      With n
        .Tag = bookmark.Key
        .NodeStyle = ns
        .NodeStyleSource = NodeStyleSource.FromNode

        ' The states are tested in priority order, so a dead page or a missing URL wins over
        ' security, soft-error and update flags that are also set.
        If bookmark.page_is_dead OrElse bookmark.url Is Nothing Then
                    .NodeStyle.ForeColor = mainForm.ErrorColor
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Strikeout)
                    .Image = PeekResources.Favorite_BrokenLink_16
                    .Flag = New NodeFlag(mainForm.ErrorColor, NodeFlagStyle.Text)
          .FlagVisible = True
        ElseIf bookmark.page_req_security Then
                    .NodeStyle.ForeColor = mainForm.ThemeBackColor
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
                    .Image = PeekResources.Favorite_Password_Needed_16
                    .Flag = New NodeFlag(mainForm.ThemeBackColor, NodeFlagStyle.Diamond)
          .FlagVisible = True
        ElseIf bookmark.page_soft_error Then
                    .NodeStyle.ForeColor = mainForm.CriticalColor
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
                    .Image = PeekResources.Favorite_SoftError_16
                    .Flag = New NodeFlag(mainForm.CriticalColor, NodeFlagStyle.Square)
          .FlagVisible = True
        ElseIf bookmark.is_updated Then
                    .NodeStyle.ForeColor = mainForm.HighlightColor2
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)
                    .Flag = New NodeFlag(mainForm.HighlightColor2, NodeFlagStyle.Arrow)
          .FlagVisible = True
        Else
                    .NodeStyle.ForeColor = mainForm.TextColor
                    .NodeStyle.Font = New Font(SystemFonts.MenuFont, FontStyle.Regular)
          .FlagVisible = False
        End If

        ' With no stored icon, the browser-type image replaces any status image set above; an
        ' unrecognised type falls to Case Else and keeps the status image.
        If bookmark.Isweb_site_iconNull = True OrElse bookmark.web_site_icon.Length = 0 Then
          Select Case bookmark.bookmark_type
            Case BLL.TypeOfBookmark.IE
              .Image = PeekResources.App_Page_IE_16
            Case BLL.TypeOfBookmark.FireFox
              .Image = PeekResources.App_Page_Firefox_16
            Case BLL.TypeOfBookmark.Chrome
              .Image = PeekResources.App_Page_Chrome_16
            Case BLL.TypeOfBookmark.RemoteComputer
              .Image = PeekResources.App_Page_IE_16
            Case Else
              Exit Select
          End Select
        Else
          ' Icons are cached under the bookmark URL, so bookmarks sharing a URL reuse one
          ' ImageList entry and the ImageIndex below points at it.
          If Me.IconList.Images.ContainsKey(bookmark.url) = False Then
            Me.IconList.Images.Add(bookmark.url, bookmark.WebSiteIcon)
          End If
          .ImageIndex = Me.IconList.Images.IndexOfKey(bookmark.url)
        End If

        .Text = bookmark.bookmark_name
      End With

      Return n
    End Function

    ''' <summary>
    ''' Inserts before the first bookmark sibling whose text is greater, ignoring case, than the new
    ''' node's text; non-bookmark siblings are skipped but still counted in the index. With siblings
    ''' "Apple" and "Cherry", inserting "Banana" gives index 1; if nothing is greater, the node is
    ''' appended. The key is lower-cased after insertion.
    ''' </summary>
    Private Sub InsertNodeSortedByName(ByRef nodes As NodeCollection, ByRef node As Node, ByVal nodeKey As String)
      Dim index As Integer = 0
      Dim found As Boolean = False

      For Each nd As Node In nodes
        If MessageBoxHelper.ToSafeString(nd.Tag).StartsWith("B~") = True AndAlso String.Compare(nd.Text, node.FormattedText, True) > 0 Then
          found = True
          Exit For
        End If

        index += 1
      Next

      If found = True Then
        nodes.Insert(index, node)
      Else
        nodes.Add(node)
      End If

      node.Key = nodeKey.ToLower()
    End Sub

    ''' <summary>
    ''' Folder siblings are compared with any text from ".peek" onward removed, so "Music.peek"
    ''' sorts as "Music"; a ".peek" at position 0 is kept because only p &gt; 0 strips it.
    ''' </summary>
    Private Sub InsertNodeSortedByFolder(ByVal nodes As NodeCollection, ByVal node As Node, ByVal nodeKey As String)
      Dim index As Integer = 0
      Dim found As Boolean = False

      For Each nd As Node In nodes
        If MessageBoxHelper.ToSafeString(nd.Tag).StartsWith("F~") = True Then
          Dim nodeText As String
          Dim p As Integer = nd.Text.IndexOf(".peek")

          If p > 0 Then
            nodeText = nd.Text.Substring(0, p)
          Else
            nodeText = nd.Text
          End If

          If String.Compare(nodeText, node.FormattedText, True) > 0 Then
            found = True
            Exit For
          End If
        ElseIf nodeKey.StartsWith("F~") = True Then
          found = True
          Exit For
        End If

        index += 1
      Next

      If found = True Then
        nodes.Insert(index, node)
      Else
        nodes.Add(node)
      End If

      node.Key = nodeKey.ToLower()
    End Sub

    Private Sub ApplyCommunityImages()
      Me.ResultGrid.StateNormal.Background.Image = PeekResources.Community_Library_128F

      Me.PrimaryHeader.ValuesPrimary.Image = PeekResources.Community_Library_24
      Me.SecondaryHeader.ValuesPrimary.Image = PeekResources.App_Community_Intreset_24
      Me.FilterHeader.ValuesPrimary.Image = PeekResources.App_Community_Up_24
      Me.InfoHeader.ValuesPrimary.Image = PeekResources.Community_TopSites_24

      Me.PrintButton.Image = PeekResources.Web_Back_16

      ' Sets the grid's expand and collapse glyphs from the plus and minus resources.
      Me.ResultGrid.CollapseIcon = PeekResources.plus
      Me.ResultGrid.ExpandIcon = PeekResources.minus
    End Sub

    ''' <summary>
    ''' Copies the ExportMenuItem checked state onto every second-level item under
    ''' ExportSplitButton; top-level items keep their own state.
    ''' </summary>
    Private Sub SyncSubMenuChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.CheckedChanged
      For Each item As ToolStripMenuItem In Me.ExportSplitButton.DropDownItems
        If item.DropDownItems.Count > 0 Then
          For Each subitem As ToolStripMenuItem In item.DropDownItems
            subitem.Checked = Me.ExportMenuItem.Checked
          Next
        End If
      Next
    End Sub

    Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellClick
      ' Header cells report RowIndex -1, so only clicks on data rows enable CloseButton.
      If e.RowIndex >= 0 Then
        Me.CloseButton.Enabled = True
      End If
    End Sub

    Private Sub OnGridScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ResultGrid.Scroll
      ' Only horizontal scrolling forces a full repaint; vertical scrolling is left to the grid's
      ' default drawing.
      If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
        Me.ResultGrid.Invalidate()
      End If
    End Sub

    Private Sub SuppressEnterKey(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FilterTextBox.KeyPress
      ' Chr(13) is the Enter key; marking it handled keeps the text box from processing it.
      If e.KeyChar = Chr(13) Then
        e.Handled = True
      End If
    End Sub

    Private Sub OnGridDataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles SummaryGrid.DataError

    End Sub

    Private Sub OnRowsAddedDefaults(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles SummaryGrid.RowsAdded
      ' Defaults go to the row before the reported index, so an add at index 0 fills nothing. Each
      ' cell is filled only when empty, except SelectColumn, which is always set to True.
      If e.RowIndex > 0 Then
        Dim row As DataGridViewRow = Me.SummaryGrid.Rows(e.RowIndex - 1)

        row.Cells(Me.SelectColumn.Name).Value = True

        If row.Cells(Me.GroupColumn.Name).Value Is Nothing Then
          ' The group default is the first element of the column's first item.
          row.Cells(Me.GroupColumn.Name).Value = Me.GroupColumn.Items(0)(0)
        End If

        If row.Cells(Me.StateColumn.Name).Value Is Nothing Then
          row.Cells(Me.StateColumn.Name).Value = -1
        End If

        If row.Cells(Me.TypeColumn.Name).Value Is Nothing Then
          row.Cells(Me.TypeColumn.Name).Value = ResourceStrings.DecodeString(118735016)
        End If

        row = Nothing
      End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

#Region " ** UpdateNodeCheckedState() ** "

    ''' <summary>
    ''' Pushes a node's checked state down its whole subtree; the bookmark count that
    ''' CountBookmarkNodes returns is not used here.
    ''' </summary>
    Private Sub UpdateNodeCheckedState(ByVal node As Node) Handles CategoryTree.AfterCheck
      CountBookmarkNodes(node)
    End Sub

    ''' <summary>
    ''' Walks the subtree depth-first, setting each descendant's Checked to its parent's and
    ''' counting descendants whose tag starts with "B~". For a folder holding two bookmarks and a
    ''' subfolder with one, it returns 3.
    ''' </summary>
    Private Function CountBookmarkNodes(ByVal node As Node) As Integer
      Dim cnt As Integer = 0

      For Each nd As Node In node.Nodes
        nd.Checked = node.Checked

        If nd.Tag.ToString().StartsWith("B~") = True Then
          cnt += 1
        End If

        If nd.Nodes.Count > 0 Then
          cnt += CountBookmarkNodes(nd)
        End If
      Next

      Return cnt
    End Function

#End Region

#Region " Properties "

    ''' <summary>
    ''' The tree draws its site icons from this list, and BuildBookmarkNode adds new ones to it.
    ''' </summary>
    Friend Sub SetIconList(ByVal value As ImageList)
      ' The field and the tree must share the same list, because the ImageIndex values set in
      ' BuildBookmarkNode are positions in IconList.
      IconList = value
      CategoryTree.ImageList = value
    End Sub

    Public Property SelectedList() As List(Of String)
      Get
        Return _selectedLinks
      End Get
      Set(ByVal value As List(Of String))
        ' Stores the list reference as given.
        _selectedLinks = value
      End Set
    End Property

#End Region
  End Class
#End Region
End Namespace
