Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls.PopupControl
Imports SolroRa.ControlsV
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data
Imports SolroRa.EntrySet.Lists
Imports SolroRa.Controls.DifferenceEngine

Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Friend Declare Function SetFocus Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Auto Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
    Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hWnd As IntPtr, ByVal hPrinter As IntPtr, ByRef pDeviceName As String, ByVal pDevModeOutput As IntPtr, ByVal pDevModeInput As IntPtr, ByVal fMode As Integer) As Integer

#Region "Diff Engine"

    Private Sub ShowBookmarkDiff(ByVal bkey As String)
        Dim bm As Bookmarks.peek_bookmarksRow
        Dim v As System.Collections.ArrayList
        Dim strOld, strNew As String
        Dim Diffs As DiffEngine
        Dim newDoc As DiffList_TextString
        Dim oldDoc As DiffList_TextString
        Dim iIndex, iPageNum As Integer
        Dim iDeleted, iInserted, iUnchanged, iChanged As Integer
        Dim iLoop As Integer

        bm = BookmarkDB.GetBookmarkByKey(bkey)

        If Not bm Is Nothing Then
            Dim ahis As Bookmarks.peek_update_historyRow()
            ahis = bm.Getpeek_update_historyRows
            strOld = String.Empty
            strNew = String.Empty
            ' The first history row is treated as the newest text and the second as the one before
            ' it. With a single row the old text stays empty, so every line shows as inserted.
            ' With no rows both sides are empty and the grid ends up blank.
            If ahis.Length >= 1 Then strNew = ahis(0).bookmark_text
            If ahis.Length >= 2 Then strOld = ahis(1).bookmark_text
            oldDoc = New DiffList_TextString(strOld)
            newDoc = New DiffList_TextString(strNew)
            Diffs = New DiffEngine
            ' The grid is cleared before the diff runs, so rows from a previously shown bookmark
            ' never mix with this one.
            GetDataGridView().Rows.Clear()
            Diffs.ProcessDiff(oldDoc, newDoc, DiffEngineLevel.SlowPerfect)
            v = Diffs.DiffReport()
            ' The counters and iPageNum advance for every line even when its filter button is
            ' unchecked. The button captions therefore always count all lines, and row numbers
            ' keep their diff position when some kinds are hidden.
            For Each change As DiffResultSpan In v
                Select Case change.Status
                    Case DiffResultSpanStatus.DeleteSource
                        For iLoop = 0 To change.Length - 1
                            If GetToolStripButton().Checked Then
                                ' A deleted line has no counterpart, so the new-text column is
                                ' left empty and only the old-text column is filled.
                                iIndex = GetDataGridView().Rows.Add(iPageNum.ToString(ResourceStrings.DecodeString(118704715)), String.Empty, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With GetDataGridView().Rows(iIndex)
                                    .Cells(GetColumnThree().Name).Style.ForeColor = Color.Red
                                    .Cells(GetColumnTwo().Name).Style.BackColor = Color.LightGray
                                End With
                            End If
                            iPageNum += 1
                            iDeleted += 1
                        Next
                    Case DiffResultSpanStatus.AddDestination
                        For iLoop = 0 To change.Length - 1
                            If GetToolStripButton2().Checked Then
                                iIndex = GetDataGridView().Rows.Add(iPageNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, String.Empty)
                                With GetDataGridView().Rows(iIndex)
                                    .Cells(GetColumnThree().Name).Style.BackColor = Color.LightGray
                                    .Cells(GetColumnTwo().Name).Style.ForeColor = Color.Green
                                End With
                            End If
                            iPageNum += 1
                            iInserted += 1
                        Next
                    Case DiffResultSpanStatus.Replace
                        For iLoop = 0 To change.Length - 1
                            If GetToolStripButton32().Checked Then
                                ' A replaced span pairs line SourceIndex+i with DestIndex+i,
                                ' walking both documents in step for the span's length.
                                iIndex = GetDataGridView().Rows.Add(iPageNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With GetDataGridView().Rows(iIndex)
                                    .Cells(GetColumnThree().Name).Style.ForeColor = Color.Red
                                    .Cells(GetColumnTwo().Name).Style.ForeColor = Color.Green
                                End With
                            End If
                            iPageNum += 1
                            iChanged += 1
                        Next
                    Case DiffResultSpanStatus.NoChange
                        For iLoop = 0 To change.Length - 1
                            If GetToolStripButton42().Checked Then
                                iIndex = GetDataGridView().Rows.Add(iPageNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With GetDataGridView().Rows(iIndex)
                                    .Cells(GetColumnThree().Name).Style.BackColor = Color.White
                                    .Cells(GetColumnTwo().Name).Style.BackColor = Color.White
                                End With
                            End If
                            iPageNum += 1
                            iUnchanged += 1
                        Next
                End Select
            Next
            GetToolStripButton().Text = String.Format(LocalizedResources.GetText224() & ResourceStrings.DecodeString(118704767), iDeleted)
            GetToolStripButton2().Text = String.Format(LocalizedResources.GetText010(), iInserted)
            GetToolStripButton32().Text = String.Format(LocalizedResources.GetText866(), iChanged)
            GetToolStripButton42().Text = String.Format(LocalizedResources.GetText634() & ResourceStrings.DecodeString(118704767), iUnchanged)
            ' The first figure is the line count of the new text: inserted + changed + unchanged.
            ' VB "/" on integers returns a Double, so the ratio is not truncated. For example, 2
            ' inserted, 1 changed, 1 deleted and 7 unchanged gives 10 lines and 4 / 10 * 100 = 40.
            GetToolStripLabel2().Text = String.Format(LocalizedResources.GetText1171(), iInserted + iChanged + iUnchanged, ((iInserted + iChanged + iDeleted) / (iInserted + iChanged + iUnchanged) * 100).ToString(ResourceStrings.DecodeString(118737174)))
        End If
    End Sub

#End Region

#Region "Toggle UI"

#Region "VersionLink"

    ''' <summary>
    ''' v is True for online and False for offline. The ribbon toggle and the popup menu's offline
    ''' item both show Not v.
    ''' </summary>
    Friend Sub SetOnlineState(ByVal v As Boolean)
        Dim bm As Bookmarks.peek_bookmarksRow
        Dim abkey As List(Of String)
        Dim fUpdateAccount As Boolean
        Dim fOnline As Boolean

        abkey = GetActiveBookmarkKeys()
        fOnline = SettingsAccessor.GetSettings().Community_UserName.Length > 0
        fUpdateAccount = Me.GetKeepAccountSummary() = Defaults.CommunitySelectMode.KeepBoth Or Me.GetKeepAccountSummary() = Defaults.CommunitySelectMode.KeepSummary
        bm = Nothing
        If abkey.Count > 0 Then
            ' A bookmark row is loaded only when the first active key has the bookmark prefix. Any
            ' other key leaves bm Nothing, which disables the compare buttons further down.
            If abkey(0).StartsWith(ResourceStrings.DecodeString(118743483)) Then bm = BookmarkDB.GetBookmarkByKey(abkey(0))
        End If
        Me.GetRibbonButton28().Checked = Not v
        Me._menuPopup.MenuControl().WorkOfflineItem().Checked = Not v
        ' The form is locked whenever it is offline.
        Me._isLocked = Not v
        ' This button also stays disabled while the folder view is busy. The two menu items that
        ' follow copy its state rather than v.
        Me.GetRibbonButtonFour().Enabled = v And Not Me.GetFolderView().IsBusy
        Me.ListMenuItem().Enabled = Me.GetRibbonButtonFour().Enabled
        Me.GetAutoDeleteMenuItem().Enabled = Me.GetRibbonButtonFour().Enabled
        Me.GetRibbonGroupButton42().Enabled = v
        ' While a scan or a folder view load is running, these controls are left untouched, so
        ' going online does not re-enable them mid-run.
        If Not Me.ScanWorker().IsBusy AndAlso Not Me.GetFolderView().IsBusy Then
            Me.GetRibbonGroupButton13().Enabled = v
            Me.GetRibbonButton21().Enabled = v
            Me._menuPopup.MenuControl().PreviewUpdateItem().Enabled = v
        End If
        Me.GetRibbonGroupButton7().Enabled = v
        Me.GetRibbonButton51().Enabled = v And Not fOnline
        Me.PrimaryRibbonGroupButton().Enabled = v And Not fOnline
        Me.SecondaryRibbonGroupButton().Enabled = v
        Me.GetRibbonSecondAction().Enabled = v
        Me.PrimaryRibbonGroupButton().Enabled = v
        Me.GetRibbonFirstAction().Enabled = v
        Me.GetRibbonGroupButton5().Enabled = v
        Me.GetRibbonGroupButton1().Enabled = v
        Me.GetRibbonButton53().Enabled = v
        Me.GetRibbonGroupButton08().Enabled = v
        Me.GetRibbonGroupButton09().Enabled = v
        Me.GetRibbonGroupButton62().Enabled = v
        Me.GetRibbonGroupButton07().Enabled = v
        If v = False Then
            Me.GetRibbonButton54().Enabled = v
            Me.PrimaryContextMenuItem().Enabled = Me.GetRibbonButton54().Enabled
            Me.SetSearchEnabled(v And fUpdateAccount)
        Else
            Me.UpdateMenuState()
            Try
                ' Any failure of the account summary request is swallowed. The switch to online
                ' still completes and the status bar still shows online.
                Me._communityProxy.AccountSummaryListAsync(CInt(Me.GetAccountTypeKey(Defaults.AccountType.Any)), Me._accountFilter)
            Catch ex As Exception
            End Try
        End If
        If Not Me.GetFolderOptionsButton() Is Nothing Then
            Me.GetFolderOptionsButton().Enabled = v
        End If

        If v Then
            Me.GetStatusLabelFive().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_16
            Me.GetStatusLabelFive().Text = LocalizedResources.GetText624()
        Else
            Me.GetStatusLabelFive().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_16
            Me.GetStatusLabelFive().Text = LocalizedResources.GetText623()
        End If

        ' The compare commands need a bookmark that has an update. Without one they stay disabled
        ' even when online.
        If bm Is Nothing OrElse Not bm.is_updated Then
            Me.GetRibbonGroupButton().Enabled = False
            Me.GetToolStripMenuItem().Enabled = False
            Me.GetRibbonQATButton2().Enabled = False
        Else
            Me.GetRibbonGroupButton().Enabled = v
            Me.GetToolStripMenuItem().Enabled = v
            Me.GetRibbonQATButton2().Enabled = v
        End If
        ' Caption and images are chosen from Checked, which was set to Not v above.
        With Me.GetRibbonButton28()
            If Not .Checked Then
                .TextLine2 = LocalizedResources.GetText685()
                .ImageLarge = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_32
                .ImageSmall = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_16
            Else
                .TextLine2 = LocalizedResources.GetText676()
                .ImageLarge = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_32
                .ImageSmall = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_16
            End If
        End With
    End Sub

#End Region

    Private Sub HandleMenuAction(ByVal sender As Object, ByVal dataitem As NamedValue)
        Select Case dataitem.GetName()
            ' These command names leave the refresh and popular timers alone. Every other command
            ' restarts both timers.
            Case ResourceStrings.DecodeString(118737828), ResourceStrings.DecodeString(118737840), ResourceStrings.DecodeString(118737794), ResourceStrings.DecodeString(118737603), ResourceStrings.DecodeString(118737464), ResourceStrings.DecodeString(118737660), ResourceStrings.DecodeString(118704738)
            Case Else
                Me.GetRefreshTimer().Start()
                Me.GetPopularTimer().Start()
        End Select
        Dim c As String = dataitem.GetName()
        If c = ResourceStrings.DecodeString(118737431) Then
            Me.m_ribAddNew_Click(Me.GetRibbonGroupButton04(), New EventArgs)
            Me.ShowFromTray()
            Me.ComboBox().Text = CStr(dataitem.GetValue())
            Me.GetPrimaryButtonSpec().PerformClick()
            Dim a As Point
            a = Me.Location
            ' A window with a negative X lies off the left edge, so it is moved back to a fixed
            ' on-screen position after being restored from the tray.
            If a.X < 0 Then
                Me.Location = New Point(120, 120)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737434) Then
            Me.ShowFromTray()
            Dim l As Point
            l = Me.Location
            If l.X < 0 Then
                Me.Location = New Point(120, 120)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737419) Then
            Me.ShowConfirmDialog()
        ElseIf c = ResourceStrings.DecodeString(118737840) Then
            Me.GetRibbonGroupGallery().SelectedIndex = CInt(dataitem.GetValue())
            Me.OnPaletteModeChanged(Me.GetRibbonGroupGallery(), New EventArgs)
        ElseIf c = ResourceStrings.DecodeString(118737828) Then
            Dim s As String = CStr(dataitem.GetValue())
            If s = ResourceStrings.DecodeString(118745140) Then
                ' Thumbnail view values are 0, 1 and 2. Any value that is not one of the first two
                ' strings falls through to 2.
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 0
                Me.GetThumbListButton().PerformClick()
            ElseIf s = ResourceStrings.DecodeString(118735734) Then
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 1
                Me.GetRibbonButton42().PerformClick()
            Else
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 2
                Me.GetRibbonButton43().PerformClick()
            End If
            Dim p As Popup
            p = Me._contextPopup
            ' The popup fades out in 0.1 opacity steps, about ten repaints. DoEvents lets each
            ' step paint. It is then rebuilt for the same bookmark and faded back in 30 px from
            ' the left and 10 px above the bottom of the primary screen's working area. Nothing
            ' happens when it is hidden.
            If p.Visible Then
                While p.Opacity > 0
                    p.Opacity -= 0.1
                    p.Refresh()
                    Application.DoEvents()
                End While
                p.Close()
                Me.ShowBookmarkTooltip(Me._bookmarkTooltip.BookmarkID)
                p.Show(30, Screen.PrimaryScreen.WorkingArea.Height - p.Height - 10)
                While p.Opacity < 1
                    p.Opacity += 0.1
                    p.Refresh()
                    Application.DoEvents()
                End While
            End If
        ElseIf c = ResourceStrings.DecodeString(118737876) Then
            Dim fsfv As KryptonContextMenuCheckBox
            fsfv = DirectCast(dataitem.GetValue(), KryptonContextMenuCheckBox)
            ' The browser is matched by the checkbox caption. The folder view is refreshed even
            ' when no caption matches.
            Select Case fsfv.Text
                Case ResourceStrings.DecodeString(118705055)
                    Me.GetIeOptionsButton().Checked = fsfv.Checked
                    Me.GetViewIeMenuItem().Checked = fsfv.Checked
                Case ResourceStrings.DecodeString(118705079)
                    Me.GetFirefoxOptionsButton().Checked = fsfv.Checked
                    Me.GetViewFirefoxMenuItem().Checked = fsfv.Checked
                Case ResourceStrings.DecodeString(118705061)
                    Me.GetViewChromeMenuItem().Checked = fsfv.Checked
                    Me.GetChromeOptionsButton().Checked = fsfv.Checked
            End Select
            Me.RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
        ElseIf c = ResourceStrings.DecodeString(118737794) Then
            ' The value is trimmed and compared with localized captions, giving folder views 0 to
            ' 3. An unmatched value changes nothing.
            Dim m As String = CStr(dataitem.GetValue()).Trim
            If m = LocalizedResources.GetText240() Then
                Me.GetRibbonButton15().Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = 0
                Me.m_ribFolderDirect_DropDownItemClicked(Me.GetRibbonButton15(), New EventArgs)
            ElseIf m = LocalizedResources.GetText1295() Then
                Me.GetRibbonButton17().Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = 1
                Me.m_ribFolderDirect_DropDownItemClicked(Me.GetRibbonButton17(), New EventArgs)
            ElseIf m = LocalizedResources.GetText065() Then
                Me.GetMergeGroupButton().Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = 2
                Me.m_ribFolderDirect_DropDownItemClicked(Me.GetMergeGroupButton(), New EventArgs)
            ElseIf m = LocalizedResources.GetText110() Then
                Me.GetRibbonFourthAction().Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = 3
                Me.m_ribFolderDirect_DropDownItemClicked(Me.GetRibbonFourthAction(), New EventArgs)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737492) Then
            Me.GetRibbonGroupButton10().PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737496) Then
            Me.ShowOptions()
        ElseIf c = ResourceStrings.DecodeString(118737531) Then
            Me.GetRibbonGroupButton13().PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737486) Then
            Me.GetRibbonGroupButton14().PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737815) Then
            ' The two help placement buttons always end up opposite each other, and the ribbon
            ' button mirrors the second one.
            Me.GetContextMenuRadioButtonTwo().Checked = CBool(dataitem.GetValue())
            Me.GetHelpBottomButton().Checked = Not Me.GetContextMenuRadioButtonTwo().Checked
            Me.TertiaryRibbonGroupButton().Checked = Me.GetHelpBottomButton().Checked
        ElseIf c = ResourceStrings.DecodeString(118737862) Then
            ' The value means "offline", so it is inverted before being passed on.
            Me.SetOnlineState(Not CBool(dataitem.GetValue()))
        ElseIf c = ResourceStrings.DecodeString(118737603) Then
            Dim panel As SettingsPanel
            panel = Me._menuPopup.MenuControl()
            panel.BookmarksMenu().Close()
            panel.SettingsMenu().Close()
            Me.GetPopularTimer().Start()

            Me._contextPopup.Close()
        ElseIf c = ResourceStrings.DecodeString(118737660) Then
            Dim s As String = CStr(dataitem.GetValue())
            If s = Me._menuPopup.MenuControl().PopularBookmarksItem().Text Then
                Me.RebuildRecentByVisits(True)
            ElseIf s = Me._menuPopup.MenuControl().UpdatedBookmarkItem().Text Then
                Me.RebuildRecentByUpdated(True)
            ElseIf s = Me._menuPopup.MenuControl().ChangedBookmarksItem().Text Then
                Me.RebuildRecentDocuments(True)
            ElseIf s = Me._menuPopup.MenuControl().HistoryBookmarksItem().Text Then
                Me.RebuildRecentByDayOfWeek(True)
            ElseIf s = Me._menuPopup.MenuControl().ServiceLibraryItem().Text Then
                Me.BuildCommunityTypeMenu()
            ElseIf s = Me._menuPopup.MenuControl().TopWebSitesItem().Text Then
                Me.BuildTopWebSitesMenu()
            ElseIf s = Me._menuPopup.MenuControl().ComputerTypesItem().Text Then
                Me.BuildComputerTypeMenu()
            End If
        ElseIf c = ResourceStrings.DecodeString(118737464) Then
            Me._contextPopup.Close()
        End If
    End Sub

    'Option dialog
    Private Sub ShowOptions()
        Dim dlg As New Dialogs.frmOptions
        ' Current UI state is synced into the settings before the dialog reads them.
        Me.SyncOptionsState()
        With dlg
            .StartPosition = FormStartPosition.CenterScreen
            .SetRunState(GetKeepAccountSummary())
            .AddSettingsChangedHandler(AddressOf Me.OnOptionsChanged)
        End With
        ' The folder view is recorded before the modal dialog opens, so it holds the value from
        ' before any change made in the dialog.
        Me._lastFolderView = SettingsAccessor.GetSettings().Option_Folder_View
        dlg.ShowDialog(Me)
    End Sub

    Private Sub ShowAbout()
        Me.GetPrintDialog().ShowDialog()
    End Sub

#Region "Menu Popup Functions"

    ''' <summary>
    ''' When u1 is given, that node is used directly. Otherwise the node is found by key, the old
    ''' node's parent may be collapsed, and the new node is scrolled into view.
    ''' </summary>
    Private Sub SelectNodeByKey(ByVal key As String, ByVal u1 As Node)
        Dim u As Node
        Dim u2 As Font
        Dim us As Node
        'set current node
        u2 = Nothing
        If Not Me._previousBookmarkNode Is Nothing Then
            If Me._previousBookmarkNode.Tag.ToString().StartsWith(ResourceStrings.DecodeString(118743483)) Then
                u = Me._previousBookmarkNode
                ' The parent is collapsed only for lookups by key and only for nodes deeper than
                ' level 1.
                If Not u.Parent Is Nothing AndAlso u1 Is Nothing AndAlso u.IndentLevel > 1 Then
                    Me._previousBookmarkNode.Parent.Collapse()
                End If
                If Not u.NodeStyle Is Nothing Then u2 = u.NodeStyle.Font
                If Not u2 Is Nothing Then
                    If (u2.Style And FontStyle.Underline) <> 0 Then
                        Dim styleBits As Integer
                        ' The font is rebuilt from the Bold (1), Italic (2) and Strikeout (8)
                        ' bits, which drops only Underline (4). Family and size come from the menu
                        ' font, not the old font.
                        styleBits = If(u2.Bold, 1, 0)
                        styleBits += If(u2.Strikeout, 8, 0)
                        styleBits += If(u2.Italic, 2, 0)
                        u.NodeStyle.Font = New Font(SystemFonts.MenuFont, CType(styleBits, FontStyle))
                        ' The colour saved at selection time is restored, except when that saved
                        ' colour was White.
                        If Me._hoverColor <> Color.White Then
                            u.NodeStyle.ForeColor = Me._hoverColor
                        End If
                        u.IsSelected = False
                    End If
                End If
            End If
        End If
        'select bookmark if this is a bookmark node
        If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then

            If u1 Is Nothing Then
                Me._previousBookmarkNode = Me.GetEntryTree().GetNodeByKey(key)
            Else
                Me._previousBookmarkNode = u1
            End If
            If Not Me._previousBookmarkNode Is Nothing Then
                us = Me._previousBookmarkNode
                If u1 Is Nothing AndAlso us.Visible Then us.EnsureVisible()
                u2 = us.NodeStyle.Font
                If Not u2 Is Nothing Then us.NodeStyle.Font = New Font(SystemFonts.MenuFont, CType(u2.Style + FontStyle.Underline, FontStyle))
                ' The flag is True only around the IsSelected assignment and is reset immediately
                ' afterwards.
                Me._isDriveScanning = True
                ' The colour is saved before it may be turned white, so the restore step above can
                ' put it back.
                Me._hoverColor = us.NodeStyle.ForeColor
                ' On a background whose blue component is below 150, the text is switched to
                ' white.
                If Me.SecondaryBackColor.B < 150 Then us.NodeStyle.ForeColor = Color.White
                us.IsSelected = True
                Me._isDriveScanning = False
            End If
        ElseIf key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
            Me._previousBookmarkNode = Me.GetEntryTree().GetNodeByKey(key)
            Me._isDriveScanning = True
            If Not Me._previousBookmarkNode Is Nothing Then Me._previousBookmarkNode.IsSelected = True
            Me._isDriveScanning = False
        End If
    End Sub

    Private Sub LoadBookmarks()
        ' IE cache entries are always imported. Firefox and Chrome history are imported only when
        ' that browser is detected, in this order.
        Me.ImportIECacheEntries()
        If BookmarkDB.FirefoxInstalled Then
            Me.ImportFirefoxHistory()
        End If
        If BookmarkDB.ChromeInstalled Then
            Me.ImportChromeHistory()
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
