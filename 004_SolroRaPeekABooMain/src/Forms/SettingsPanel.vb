Imports ComponentFactory.Krypton.Toolkit

Namespace Forms

    ''' <summary>
    ''' The panel of the tray popup: a search box, buttons that open the program, the bookmark lists
    ''' and the settings, and a row of community buttons. Each choice is raised as SettingChanged,
    ''' named by its command; frmMain.HandleMenuAction carries it out.
    ''' </summary>
    Public Class SettingsPanel
        Inherits UserControl

        Public Event SettingChanged(ByVal sender As Object, ByVal e As NamedValue)

        Private ReadOnly _searchBox As New KryptonTextBox()
        Private ReadOnly _bookmarksMenu As New ContextMenuStrip()
        Private ReadOnly _settingsMenu As New KryptonContextMenu()
        Private ReadOnly _communityPanel As New KryptonPanel()
        Private ReadOnly _accountButton As New KryptonButton()
        Private ReadOnly _shareButton As New KryptonButton()
        Private ReadOnly _syncButton As New KryptonButton()
        Private ReadOnly _recentItems As ToolStripMenuItem()
        Private ReadOnly _recentMenus As ToolStripDropDownMenu()
        Private ReadOnly _themeItems As New KryptonContextMenuItem("Theme")
        Private ReadOnly _thumbnailItems As New KryptonContextMenuItem("Thumbnail size")
        Private ReadOnly _browserItems As New KryptonContextMenuItem("Browsers")
        Private ReadOnly _sortItems As New KryptonContextMenuItem("Sort by")
        Private ReadOnly _previewUpdateItem As New KryptonContextMenuItem("Update previews")
        Private ReadOnly _previewStopItem As New KryptonContextMenuItem("Stop updating")
        Private ReadOnly _workOfflineItem As New KryptonContextMenuItem("Work offline") With {.CheckOnClick = True}

        Public Sub New()
            ' Each list is a drop-down that frmMain fills when the command for its item comes in,
            ' just before the list opens.
            _recentItems = {New ToolStripMenuItem("Popular"), New ToolStripMenuItem("Updated"), New ToolStripMenuItem("Changed"), New ToolStripMenuItem("This week"), New ToolStripMenuItem("Service library"), New ToolStripMenuItem("Top web sites"), New ToolStripMenuItem("By computer")}
            _recentMenus = New ToolStripDropDownMenu(_recentItems.Length - 1) {}
            For i As Integer = 0 To _recentItems.Length - 1
                _recentMenus(i) = New ToolStripDropDownMenu()
                _recentItems(i).DropDown = _recentMenus(i)
                AddHandler _recentItems(i).DropDownOpening, Sub(s, e) Raise(118737660, DirectCast(s, ToolStripMenuItem).Text)
            Next
            _bookmarksMenu.Items.AddRange(_recentItems)

            ' The captions and their order are those of the options dialog; the command carries the
            ' index, the size name or the caption that frmMain compares with.
            For Each text As String In {LocalizedResources.GetText673(), LocalizedResources.GetText674(), LocalizedResources.GetText672(), LocalizedResources.GetText669(), LocalizedResources.GetText670(), LocalizedResources.GetText668(), LocalizedResources.GetText1275(), LocalizedResources.GetText1276(), LocalizedResources.GetText1277(), LocalizedResources.GetText667(), LocalizedResources.GetText814()}
                AddRadio(_themeItems, text, 118737840, Function(r) _themeItems.Items.IndexOf(r))
            Next
            For Each text As String In {LocalizedResources.GetText468(), LocalizedResources.GetText1142(), LocalizedResources.GetText825()}
                AddRadio(_thumbnailItems, text, 118737828, Function(r) {ResourceStrings.DecodeString(118745140), ResourceStrings.DecodeString(118735734), r.Text}(_thumbnailItems.Items.IndexOf(r)))
            Next
            For Each text As String In {LocalizedResources.GetText240(), LocalizedResources.GetText1295(), LocalizedResources.GetText065(), LocalizedResources.GetText110()}
                AddRadio(_sortItems, text, 118737794, Function(r) r.Text)
            Next
            For Each code As Integer In {118705055, 118705079, 118705061}
                Dim browser As New KryptonContextMenuCheckBox(ResourceStrings.DecodeString(code)) With {.Checked = True}
                AddHandler browser.Click, Sub(s, e) Raise(118737876, s)
                _browserItems.Items.Add(browser)
            Next
            Dim optionsItem As New KryptonContextMenuItem("Options...")
            Dim helpItem As New KryptonContextMenuItem("Help")
            AddHandler _previewUpdateItem.Click, Sub() Raise(118737531, String.Empty)
            AddHandler _previewStopItem.Click, Sub() Raise(118737486, String.Empty)
            AddHandler _workOfflineItem.Click, Sub() Raise(118737862, _workOfflineItem.Checked)
            AddHandler optionsItem.Click, Sub() Raise(118737496, String.Empty)
            AddHandler helpItem.Click, Sub() Raise(118737492, String.Empty)
            _settingsMenu.Items.AddRange(New KryptonContextMenuItemBase() {_themeItems, _thumbnailItems, _browserItems, _sortItems, New KryptonContextMenuSeparator(), _previewUpdateItem, _previewStopItem, _workOfflineItem, New KryptonContextMenuSeparator(), optionsItem, helpItem})

            AddHandler _searchBox.KeyDown, AddressOf OnSearchKeyDown
            Dim y As Integer = 8
            _searchBox.SetBounds(8, y, 185, 22)
            Controls.Add(_searchBox)
            For Each b As KeyValuePair(Of String, EventHandler) In New Dictionary(Of String, EventHandler) From {
                    {"Open", Sub() Raise(118737434, String.Empty)},
                    {"Bookmarks", Sub(s, e) _bookmarksMenu.Show(PointToScreen(DirectCast(s, Control).Location + New Size(DirectCast(s, Control).Width, 0)))},
                    {"Settings", Sub(s, e) _settingsMenu.Show(s, PointToScreen(DirectCast(s, Control).Location + New Size(DirectCast(s, Control).Width, 0)))},
                    {"Exit", Sub() Raise(118737419, String.Empty)}}
                y += 30
                Dim button As New KryptonButton() With {.Text = b.Key}
                button.Values.Text = b.Key
                button.SetBounds(8, y, 185, 26)
                AddHandler button.Click, b.Value
                Controls.Add(button)
            Next
            _communityPanel.SetBounds(0, 162, 201, 46)
            For Each b As KryptonButton In {_accountButton, _shareButton, _syncButton}
                b.SetBounds(8 + 62 * _communityPanel.Controls.Count, 10, 58, 26)
                _communityPanel.Controls.Add(b)
            Next
            _accountButton.Values.Text = "Account"
            _shareButton.Values.Text = "Share"
            _syncButton.Values.Text = "Sync"
            Controls.Add(_communityPanel)
            Size = New Size(201, 209)
        End Sub

        Private Sub AddRadio(ByVal parent As KryptonContextMenuItem, ByVal text As String, ByVal command As Integer, ByVal value As Func(Of KryptonContextMenuRadioButton, Object))
            Dim radio As New KryptonContextMenuRadioButton(text)
            AddHandler radio.Click, Sub(s, e) Raise(command, value(DirectCast(s, KryptonContextMenuRadioButton)))
            parent.Items.Add(radio)
        End Sub

        Private Sub Raise(ByVal command As Integer, ByVal value As Object)
            RaiseEvent SettingChanged(Me, New NamedValue(ResourceStrings.DecodeString(command), value))
        End Sub

        Private Sub OnSearchKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso _searchBox.Text.Trim().Length > 0 Then
                e.Handled = True
                Raise(118737431, _searchBox.Text.Trim())
            End If
        End Sub

        Private Shared Sub CheckRadio(ByVal parent As KryptonContextMenuItem, ByVal index As Integer)
            For Each radio As KryptonContextMenuRadioButton In parent.Items
                radio.Checked = parent.Items.IndexOf(radio) = index
            Next
        End Sub

        Friend Sub SetSortByIndex(ByVal index As Integer)
            CheckRadio(_sortItems, index)
        End Sub

        Friend Sub SetThemeIndex(ByVal index As Integer)
            CheckRadio(_themeItems, index)
        End Sub

        ''' <summary>
        ''' Ticks the browser boxes whose bit (Internet Explorer 1, Firefox 2, Chrome 4) the filter holds.
        ''' </summary>
        Friend Sub SetBrowserFilter(ByVal filter As Integer)
            For Each browser As KryptonContextMenuCheckBox In _browserItems.Items
                browser.Checked = (filter And (1 << _browserItems.Items.IndexOf(browser))) <> 0
            Next
        End Sub

        Friend Sub SetThumbnailSizeIndex(ByVal index As Integer)
            CheckRadio(_thumbnailItems, index)
        End Sub

        Friend Sub SetWorkOffline(ByVal value As Boolean)
            _workOfflineItem.Checked = value
        End Sub

        Friend Sub SetPreviewUpdateEnabled(ByVal value As Boolean)
            _previewUpdateItem.Enabled = value
        End Sub

        Friend Sub SetPreviewStopEnabled(ByVal value As Boolean)
            _previewStopItem.Enabled = value
        End Sub

        Friend Function BookmarksMenu() As ContextMenuStrip
            Return _bookmarksMenu
        End Function

        Friend Function SettingsMenu() As KryptonContextMenu
            Return _settingsMenu
        End Function

        Friend Function PopularBookmarksItem() As ToolStripMenuItem
            Return _recentItems(0)
        End Function

        Friend Function UpdatedBookmarkItem() As ToolStripMenuItem
            Return _recentItems(1)
        End Function

        Friend Function ChangedBookmarksItem() As ToolStripMenuItem
            Return _recentItems(2)
        End Function

        Friend Function HistoryBookmarksItem() As ToolStripMenuItem
            Return _recentItems(3)
        End Function

        Friend Function ServiceLibraryItem() As ToolStripMenuItem
            Return _recentItems(4)
        End Function

        Friend Function TopWebSitesItem() As ToolStripMenuItem
            Return _recentItems(5)
        End Function

        Friend Function ComputerTypesItem() As ToolStripMenuItem
            Return _recentItems(6)
        End Function

        Friend Function GetRecentVisitedMenu() As ToolStripDropDownMenu
            Return _recentMenus(0)
        End Function

        Friend Function GetRecentUpdatedMenu() As ToolStripDropDownMenu
            Return _recentMenus(1)
        End Function

        Friend Function GetRecentDocumentsMenu() As ToolStripDropDownMenu
            Return _recentMenus(2)
        End Function

        Friend Function GetRecentByDayMenu() As ToolStripDropDownMenu
            Return _recentMenus(3)
        End Function

        Friend Function GetCommunityTypeMenu() As ToolStripDropDownMenu
            Return _recentMenus(4)
        End Function

        Friend Function GetTopWebSitesMenu() As ToolStripDropDownMenu
            Return _recentMenus(5)
        End Function

        Friend Function GetComputerTypeMenu() As ToolStripDropDownMenu
            Return _recentMenus(6)
        End Function

        Friend Function WorkOfflineItem() As KryptonContextMenuItem
            Return _workOfflineItem
        End Function

        Friend Function PreviewUpdateItem() As KryptonContextMenuItem
            Return _previewUpdateItem
        End Function

        Friend Function GetCommunityPanel() As KryptonPanel
            Return _communityPanel
        End Function

        Friend Function GetAccountButton() As KryptonButton
            Return _accountButton
        End Function

        Friend Function GetShareButton() As KryptonButton
            Return _shareButton
        End Function

        Friend Function GetSyncButton() As KryptonButton
            Return _syncButton
        End Function

    End Class

End Namespace
