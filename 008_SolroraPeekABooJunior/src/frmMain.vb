' Runs a tray bookmark menu from a hidden form: Load creates the popups, timers, hooks and drive
' detector, then PopulateMenu loads a collection's database extracted from its archive, or the
' local database, and rebuilds the menu for the chosen view. Each rebuild method calls
' RebuildBookmarkMenu, places items through the AddBookmarkToMenu overloads, which find folders by
' lowercased Name and insert bookmarks sorted, and then calls AddRecentlyVisitedToMenu. Hovering a
' bookmark goes through ShowBookmarkThumbnail and tmrToolTipWait to the fading thumbnail popup;
' clicking goes to OpenBookmarks. mstrFavoriteDirs, SelectedFavoriteDir and mstrCacheName are
' shared by loading, thumbnails and shutdown.
Imports System.Globalization
Imports System.IO
Imports System.Security.Permissions
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls.DriveDetection
Imports SolroRa.Controls.PopupControl
Imports SolroRa.Controls.Zip
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.Bookmarks


Partial Public Class frmMain
#Region " Data Declarations "

    ''' <summary>
    ''' Statistics counters, filled by SetGlobalMenuCounts after each menu rebuild and read only
    ''' when the statistics balloon is composed; the balloon's total is the sum of the Unvisited,
    ''' Visited and Archived counts.
    ''' </summary>
    Private lngCount_Unvisited As Integer
    Private lngCount_Visited As Integer
    Private lngCount_Archived As Integer
    Private lngCount_UnvisitedUpdated As Integer
    Private lngCount_UnvisitedDuplicate As Integer
    Private lngCount_UpdatedUnvisited As Integer
    Private lngCount_Favorites As Integer
    Private lngCount_RecentlyVisited As Integer
    Private lngCount_RecentlyAdded As Integer
    ''' <summary>
    ''' Panel hosted in mnuPopup and created by initializePeekABoo; its mnuBookmarks strip is the
    ''' root that every rebuild fills, and its mnuViewLocal, mnuViewFavorites and mnuViewNetwork
    ''' checks decide which bookmark types each rebuild and count includes.
    ''' </summary>
    Private mForm_ViewMenu As SearchPanel
    ''' <summary>
    ''' Thumbnail view hosted in mnuToolTip; tmrToolTipWait_Tick and ShowBookmarkThumbnail load a
    ''' bookmark into it by key and refresh it.
    ''' </summary>
    Private mForm_FoundMenu As ToolTipView

#Region " Drive Detection "
    ''' <summary>
    ''' Receives device messages through WndProc, which forwards to it only once it exists; it is
    ''' created in frmMain_Load after the window handle is there.
    ''' </summary>
    Dim WithEvents m_DriveDetector As DriveDetector
    ''' <summary>
    ''' Number of bookmark collections found at startup and the upper bound of mstrFavoriteDirs,
    ''' which is filled from index 1, so 0 means only the local bookmarks are available.
    ''' </summary>
    Dim lngFavoriteDirs As Integer

    ''' <summary>
    ''' Root name of the drive holding the program folder, set once by initializePeekABoo; the drive
    ''' events exit the application when the removed drive's name equals it.
    ''' </summary>
    Private Property DriveToWatch() As String
        Get
            Return m_DriveToWatch
        End Get
        Set(ByVal value As String)
            m_DriveToWatch = value
        End Set
    End Property
    Private m_DriveToWatch As String
#End Region

#Region " Windows Message Hook "
    ''' <summary>
    ''' Global hooks started in initializePeekABoo and stopped in ExitApplication; the keyboard hook
    ''' handles Escape and the mouse hook records which button was pressed before a menu click.
    ''' </summary>
    Dim WithEvents m_HookKeyboard As New KeyboardHook
    Dim WithEvents m_HookMouse As New MouseHook

    ''' <summary>
    ''' Cursor position recorded while the mouse moves over the tray icon; the statistics balloon
    ''' appears only if the cursor is still within 10 pixels of it when the hover timer fires.
    ''' </summary>
    Dim leftClickPoint As Point
    ''' <summary>
    ''' Popup that hosts mForm_ViewMenu; the fade timers change its opacity, and the fade-out timer
    ''' closes it once the opacity reaches 0.
    ''' </summary>
    Dim mnuPopup As Popup

#End Region

#Region " Menu View Control Variables "
    ''' <summary>
    ''' Item that selects the local database instead of a collection; its Checked state chooses the
    ''' branch in PopulateMenu and suppresses thumbnails in ShowBookmarkThumbnail.
    ''' </summary>
    Dim WithEvents m_mnuLocalFavorites As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    ''' <summary>
    ''' Set by the global mouse hook on every button press, because the menu Click event does not
    ''' say which button was used; mnuViewItem_Click reads them.
    ''' </summary>
    Dim mblnIcon_ButtonRight As Boolean
    Dim mblnIcon_ButtonLeft As Boolean
    ''' <summary>
    ''' Width used when padding folder captions; bookmark captions are built with
    ''' MenuName(BreakLength - 20), which is 40 with this default.
    ''' </summary>
    Dim m_intBreakLength As Integer = 60
    ''' <summary>
    ''' Menu popup fade timers, created in initializePeekABoo with 5 ms intervals; each tick moves
    ''' the opacity by 0.06 when fading in and 0.08 when fading out.
    ''' </summary>
    Dim WithEvents m_tmrMenuPopupFadeIn As System.Windows.Forms.Timer
    Dim WithEvents m_tmrMenuPopupFadeOut As System.Windows.Forms.Timer
    ''' <summary>
    ''' Delay before a thumbnail appears; the bookmark key travels in its Tag and is read by
    ''' tmrToolTipWait_Tick, and mnuBookmark_MouseLeave stops it.
    ''' </summary>
    Dim tmrToolTipWait As System.Windows.Forms.Timer
    ''' <summary>
    ''' Thumbnail fade timers: fade-in ticks every 10 ms and fade-out every 5 ms, both stepping the
    ''' opacity by 0.06.
    ''' </summary>
    Dim WithEvents m_tmrToolTipFadeIn As System.Windows.Forms.Timer
    Dim WithEvents m_tmrToolTipFadeOut As System.Windows.Forms.Timer
    ''' <summary>
    ''' One-shot timer that shows the statistics balloon; it is started by hovering over the tray
    ''' icon or by a middle click on it.
    ''' </summary>
    Dim tmrHideMenuMouseHover As System.Windows.Forms.Timer
    ''' <summary>
    ''' Popup hosting mForm_FoundMenu, the thumbnail view; it never takes focus, so the bookmark
    ''' menu keeps it.
    ''' </summary>
    Dim mnuToolTip As Popup
    ''' <summary>
    ''' Backing field of UseArchivedPages, which is passed to the panel's ShowArchived whenever the
    ''' menu is shown.
    ''' </summary>
    Dim m_blnUseArchivedPages As Boolean
#End Region


#End Region

#Region " Constructor "

    ''' <summary>
    ''' Applies the saved language before any text is read; the value is lowercased and turned into
    ''' a CultureInfo, so a name that is not a known culture makes the constructor throw.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Apply the language selected by the user
        Select Case My.Settings.Option_Language.ToLower
            ' The value default keeps the resources' current culture untouched.
            Case "default"
            Case Else
                LocalizedStrings.SetCulture(New CultureInfo(My.Settings.Option_Language.ToLower))
        End Select
    End Sub

#End Region

#Region " Form Timer Events "

    ''' <summary>
    ''' With no popup the timer stops itself instead of touching the missing object.
    ''' </summary>
    Private Sub m_tmrMenuPopupFadeIn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrMenuPopupFadeIn.Tick
        If mnuPopup Is Nothing Then
            Me.m_tmrMenuPopupFadeIn.Stop()
            Exit Sub
        End If

        With mnuPopup
            ' Each 5 ms tick raises the opacity by 0.06, so a fade from 0 passes 0.99 after 17
            ' ticks, since 16 ticks give only 0.96; the test uses 0.99 because repeated additions
            ' of 0.06 need not land exactly on 1.
            .Opacity += 0.06
            If .Opacity >= 0.99 Then
                Me.m_tmrMenuPopupFadeIn.Stop()
                .Refresh()
            End If
        End With
    End Sub

    Private Sub m_tmrMenuPopupFadeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrMenuPopupFadeOut.Tick
        If mnuPopup Is Nothing Then
            Me.m_tmrMenuPopupFadeOut.Stop()
            Exit Sub
        End If

        With mnuPopup
            .Opacity -= 0.08
            .Refresh()
            ' The popup is closed and the timer stopped only when Opacity reads exactly 0; from
            ' full opacity 12 steps of 0.08 leave 0.04, so the thirteenth step has to bring the
            ' stored value to 0 for the popup to close.
            If .Opacity = 0 Then
                .Close()
                Me.m_tmrMenuPopupFadeOut.Stop()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stops a running fade-out first so the two thumbnail timers do not move the opacity in
    ''' opposite directions; 17 ticks of 0.06 take it from 0 past 0.99.
    ''' </summary>
    Private Sub m_tmrToolTipFadeIn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrToolTipFadeIn.Tick
        If Me.m_tmrToolTipFadeOut.Enabled Then Me.m_tmrToolTipFadeOut.Stop()
        With mnuToolTip
            .Opacity += 0.06
            If .Opacity >= 0.99 Then
                Me.m_tmrToolTipFadeIn.Stop()
                .Invalidate()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lowers the thumbnail opacity by 0.06 per tick and closes the popup once Opacity reads
    ''' exactly 0; hovering a folder, clicking a bookmark and the Close, Hide and About commands
    ''' start it.
    ''' </summary>
    Private Sub m_tmrToolTipFadeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrToolTipFadeOut.Tick
        With mnuToolTip
            .Opacity -= 0.06
            .Invalidate()
            If .Opacity = 0 Then
                .Close()
                Me.m_tmrToolTipFadeOut.Stop()
            End If
        End With
    End Sub

#End Region

#Region " Get Dates/Times "

    ''' <summary>
    ''' Turns a date into text relative to now, prefixed with strTextBefore; the caller passes the
    ''' text to show when no date is set.
    ''' </summary>
    Private Function GetDate(ByVal dteValue As Date, ByVal strTextBefore As String, ByVal strTextAfter As String) As String
        ' ========================================================================================================
        ' = Formats the date in a friendly English format
        ' ========================================================================================================
        Dim strTemp As String
        ' MinValue and 1 January 2000 both count as no date set, and strTextAfter comes back
        ' unchanged; otherwise whole days come first, and hours and minutes are what remains after
        ' those days.
        Dim intDays As Integer
        Dim intHours As Integer
        Dim intMinutes As Integer

        ' Return the text after if no date is set
        If dteValue.Equals(Date.MinValue) OrElse dteValue.Equals(#1/1/2000#) Then Return strTextAfter

        ' Get the days ago
        intDays = CInt(DateDiff(DateInterval.Day, dteValue, Now))

        ' Get the time difference between now and the date passed in
        intHours = CInt(DateDiff(DateInterval.Hour, dteValue, Now) - (intDays * 24))
        ' Example: a date 2 days 5 hours 30 minutes ago gives intDays 2, intHours 53 - 48 = 5 and
        ' intMinutes 3210 - (2880 + 300) = 30, so the result reads 2 days 5 hours ago after
        ' strTextBefore.
        intMinutes = CInt(DateDiff(DateInterval.Minute, dteValue, Now) - ((intDays * 1440) + (intHours * 60)))

        ' Format the return text depending on how long ago the date was
        If intDays > 1 Then
            ' More than one day: days and hours. The unit words in these formats are fixed English
            ' text, unlike the localized resource strings.
            strTemp = String.Format("{0}{1} days {2} hours ago", strTextBefore, intDays, intHours)
        ElseIf intDays = 0 Then
            ' Under one full day: hours and minutes.
            strTemp = String.Format("{0}{1} hours {2} minutes ago", strTextBefore, intHours, intMinutes)
        Else
            ' Exactly one day, or a future date where intDays is negative, shows the date itself
            ' as two-digit day, short month name and four-digit year.
            strTemp = String.Format("{0}{1}", strTextBefore, dteValue.ToString("dd MMM yyyy"))
        End If

        Return strTemp
    End Function

    ''' <summary>
    ''' Tags are Object and may be Nothing; turning them into an empty string lets callers use
    ''' StartsWith and Substring on any item's tag.
    ''' </summary>
    Private Function GetStringItemFromObject(ByVal objValue As Object) As String
        Return If(objValue Is Nothing, String.Empty, objValue.ToString)
    End Function

#End Region

#Region " Recursively create the menu sub dirs and files "

    ''' <summary>
    ''' Creates a folder item under mnuParentDirs and returns its DropDownItems, so callers can add
    ''' children to it directly. The lowercased key becomes both Tag and Name, and Name is what the
    ''' lookup overload matches through FindItems. With blnSortOrder the item is inserted at a
    ''' computed position and coloured dark blue; without it the item is appended.
    ''' </summary>
    Private Function AddBookmarkToMenu(ByVal mnuParentDirs As ToolStripItemCollection, ByVal strMenuName As String, ByVal imgImage As Image, _
                                       ByVal strKey As String, ByVal blnSortOrder As Boolean) As ToolStripItemCollection
        ' ========================================================================================================
        ' = Method adds a menu folder item to the menu structure
        ' ========================================================================================================
        Dim blnFound As Boolean
        Dim mnuSub As New BookmarkMenuItem(strMenuName)
        Dim lngMenuCounter As Integer = 0
        Dim drws() As peek_foldersRow

        With mnuSub
            .Tag = strKey.ToLower
            .ShowItemCount = True
            .Image = imgImage
            .Name = strKey.ToLower
            If blnSortOrder Then .ForeColor = Color.DarkBlue
        End With

        ' Insert folders before files
        If blnSortOrder Then
            ' Walks the existing items counting positions until it finds one the new folder
            ' belongs before: a folder item whose tag starts with foldkey_, whose folder_type is
            ' below 5 and whose caption sorts after the new one, ignoring case.
            For Each tmpMenu As ToolStripItem In mnuParentDirs
                If GetStringItemFromObject(tmpMenu.Tag).StartsWith("foldkey_") Then
                    ' Substring(8) strips the eight characters of foldkey_, so a tag foldkey_12
                    ' becomes the filter folder_id = 12, and the first matching folder row
                    ' supplies folder_type.
                    drws = DirectCast(BLL.BookmarkDB.ds.peek_folders.Select(String.Format("folder_id = {0}", GetStringItemFromObject(tmpMenu.Tag).Substring(8))), peek_foldersRow())
                    If drws(0).folder_type < 5 Then
                        If String.Compare(tmpMenu.Text, mnuSub.Text, True) > 0 Then
                            blnFound = True
                            Exit For
                        End If
                    End If
                ElseIf strKey.ToLower.StartsWith("folder_") Then
                    blnFound = True
                    Exit For
                End If
                lngMenuCounter += 1
            Next
        End If

        ' When the walk finds nothing, lngMenuCounter equals Count and Insert at that index
        ' appends, so with sorting on the Insert branch always runs; without sorting the walk is
        ' skipped and the item is added at the end.
        If (blnFound AndAlso lngMenuCounter < mnuParentDirs.Count) OrElse blnSortOrder Then
            mnuParentDirs.Insert(lngMenuCounter, mnuSub)
        Else
            mnuParentDirs.Add(mnuSub)
        End If

        ' Folder items report MouseEnter as well, so entering one reaches mnuMenu_MouseEnter like
        ' a bookmark item does.
        AddHandler mnuSub.MouseEnter, AddressOf mnuMenu_MouseEnter

        Return mnuSub.DropDownItems
    End Function

    ''' <summary>
    ''' Find(key, True) as Windows Forms does it: the items named key at every nested level, each level's
    ''' own first. Mono's Find looks only below the items that match.
    ''' </summary>
    Private Shared Function FindItems(ByVal mnuItems As ToolStripItemCollection, ByVal strKey As String) As ToolStripItem()
        Dim lstFound As New List(Of ToolStripItem)(mnuItems.Find(strKey, False))
        ' Recurses into every drop-down item, so the array holds this level's matches first and
        ' then each child subtree's in item order; callers take element 0, which is the first
        ' match at this level if there is one, else the first in depth-first order.
        For Each tmpItem As ToolStripItem In mnuItems
            If TypeOf tmpItem Is ToolStripDropDownItem Then lstFound.AddRange(FindItems(DirectCast(tmpItem, ToolStripDropDownItem).DropDownItems, strKey))
        Next
        Return lstFound.ToArray
    End Function

    ''' <summary>
    ''' Looks up a folder by key anywhere under mnuParentDirs and returns its DropDownItems. When
    ''' nothing matches it returns mnuParentDirs itself if blnSortOrder is True, otherwise Nothing;
    ''' callers pass False when Nothing should mean create the folder, and True when a missing
    ''' folder should mean use the parent.
    ''' </summary>
    Private Function AddBookmarkToMenu(ByVal mnuParentDirs As ToolStripItemCollection, ByVal strMenuName As String, _
                                       ByVal blnSortOrder As Boolean) As ToolStripItemCollection
        Dim thisMenu As ToolStripItem() = FindItems(mnuParentDirs, strMenuName.ToLower)

        If thisMenu.Length <> 0 Then
            ' The first match is cast to ToolStripMenuItem, so a key must name a menu item rather
            ' than a separator or another kind of ToolStripItem.
            Return DirectCast(thisMenu(0), ToolStripMenuItem).DropDownItems
        Else
            If blnSortOrder Then
                Return mnuParentDirs
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Creates one bookmark item and places it in mnuParentDirs. Its Tag and Name are the row's
    ''' Key; the sort walk, the hover handler and AddRecentlyVisitedToMenu recognise bookmark items
    ''' by a tag starting with bookmarkid:.
    ''' </summary>
    Private Sub AddBookmarkToMenu(ByVal mnuParentDirs As ToolStripItemCollection, ByVal drBookmark As peek_bookmarksRow, _
                                  ByVal blnSortOrder As Boolean, ByVal blnFullToolTip As Boolean)
        ' ========================================================================================================
        ' = Adds a bookmark item to the menu structure
        ' ========================================================================================================
        Dim blnFound As Boolean
        Dim lngMenuCounter As Integer
        ' The caption is the row's MenuName for BreakLength - 20, 40 with the default width.
        Dim mnuItem As New BookmarkMenuItem(drBookmark.MenuName(BreakLength - 20))

        With mnuItem
            .Tag = drBookmark.Key
            .Name = drBookmark.Key

            ' Use the web site icon when there is one
            If drBookmark.WebSiteIcon Is Nothing Then
                ' Without a site icon the picture depends on the bookmark type: one for FireFox,
                ' one for Chrome, and a third for every other type.
                Select Case drBookmark.bookmark_type
                    Case BLL.TypeOfBookmark.FireFox
                        .Image = LocalizedStrings.GetBitmapResource21()
                    Case BLL.TypeOfBookmark.Chrome
                        .Image = LocalizedStrings.GetBitmapResource20()
                    Case Else
                        .Image = LocalizedStrings.GetBitmapResource22()
                End Select
            Else
                .Image = drBookmark.WebSiteIcon
            End If

            ' The full tooltip fills the format from GetStringResource137 with the menu name, a
            ' line break, the visit count, the change percentage to one decimal and the two dates
            ' from GetDate; an unset date shows the resource fallback text instead. Otherwise only
            ' the bookmark name is shown.
            If blnFullToolTip Then
                .ToolTipText = String.Format(LocalizedStrings.GetStringResource137(), drBookmark.MenuName(0), Environment.NewLine, drBookmark.count_visited, _
                                             drBookmark.html_changed_percent.ToString("0.0"), _
                                             GetDate(drBookmark.date_last_updated, String.Empty, LocalizedStrings.GetStringResource146()), _
                                             GetDate(drBookmark.date_last_visited, String.Empty, LocalizedStrings.GetStringResource147()))
            Else
                .ToolTipText = drBookmark.bookmark_name
            End If

            ' Set the display state of the bookmark
            If drBookmark.page_is_dead Then
                ' The first matching state wins: dead page, then soft error, then updated or
                ' unsorted placement, then required security, else the regular font. A dead page
                ' that is also updated is therefore shown only as dead.
                .ForeColor = colorError
                .Image = LocalizedStrings.GetBitmapResource64()
                .Font = New Font(SystemFonts.MenuFont, FontStyle.Strikeout)
            ElseIf drBookmark.page_soft_error Then
                .ForeColor = colorSoftError
                .Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
                .Image = LocalizedStrings.GetBitmapResource66()
            ElseIf drBookmark.is_updated Or Not blnSortOrder Then
                ' Items added with blnSortOrder False are styled like updated ones, bold and in
                ' the updated colour.
                .ForeColor = colorUpdated
                .Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)
            ElseIf drBookmark.page_req_security Then
                .ForeColor = colorSecure
                .Image = LocalizedStrings.GetBitmapResource65()
                .Font = New Font(SystemFonts.MenuFont, FontStyle.Italic)
            Else
                .Font = New Font(SystemFonts.MenuFont, FontStyle.Regular)
            End If
        End With

        ' Find the sorted position of the bookmark
        If blnSortOrder Then
            ' Sorted placement: the item goes in front of the first existing bookmark item whose
            ' caption sorts after its own, ignoring case; folder and other items are counted but
            ' never chosen, so with no such bookmark the item is appended after everything.
            For Each tmpMenu As ToolStripItem In mnuParentDirs
                If GetStringItemFromObject(tmpMenu.Tag).StartsWith("bookmarkid:") AndAlso String.Compare(tmpMenu.Text, mnuItem.Text, True) > 0 Then
                    blnFound = True
                    Exit For
                End If
                lngMenuCounter += 1
            Next
        End If

        If blnFound Then
            mnuParentDirs.Insert(lngMenuCounter, mnuItem)
        Else
            mnuParentDirs.Add(mnuItem)
        End If

        ' Click opens the bookmark or shows its thumbnail, MouseEnter starts the thumbnail, and
        ' MouseLeave cancels a thumbnail whose delay has not yet run out.
        AddHandler mnuItem.Click, AddressOf mnuViewItem_Click
        AddHandler mnuItem.MouseEnter, AddressOf mnuMenu_MouseEnter
        AddHandler mnuItem.MouseLeave, AddressOf mnuBookmark_MouseLeave
    End Sub

#End Region

#Region " Display Bookmark "

    ''' <summary>
    ''' Adds the special groups from rows with bookmark_type above 2; only types 5, 6 and 7 have a
    ''' case, so other types in that range add nothing. Every rebuild method calls this before
    ''' adding the rows of its own view, and DoEvents after each row keeps the tray responsive while
    ''' a long table is processed.
    ''' </summary>
    Friend Sub RebuildBookmarkMenu()
        ' ========================================================================================================
        ' = Load the favorites, updated and thumbnail bookmarks
        ' ========================================================================================================
        Dim rows() As peek_bookmarksRow
        Dim strKey As String
        Dim mnuSub As ToolStripItemCollection = Nothing
        Dim mnuSubUpdated As ToolStripItemCollection = Nothing
        Dim intCount As Integer
        Dim mnuSubType As ToolStripItemCollection = Nothing
        Dim mnuSubParent As ToolStripItemCollection = Nothing
        Dim mnuSubSub As ToolStripItemCollection = Nothing
        Dim mnuSubComputer As ToolStripItemCollection = Nothing
        Dim drsFolders() As peek_foldersRow
        Dim drFolder As peek_foldersRow
        Dim counter As Integer
        Dim strLetter As String
        Dim i As Integer

        rows = DirectCast(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format("bookmark_type > {0}", 2)), peek_bookmarksRow())

        For Each drow As peek_bookmarksRow In rows
            Select Case drow.bookmark_type
                ' Type 5: a top-level group keyed by the folder's KeyParent is created once, with
                ' a level folder under it keyed by the folder's Key and captioned with type_name
                ' padded to 45 characters.
                Case 5
                    mnuSubParent = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.peek_foldersRow.KeyParent, False)
                    If mnuSubParent Is Nothing Then
                        mnuSubParent = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource132(), LocalizedStrings.GetBitmapResource48(), _
                                                         drow.peek_foldersRow.KeyParent, True)
                    End If

                    ' Does the level directory exist, if not create it
                    mnuSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.peek_foldersRow.Key, False)
                    If mnuSub Is Nothing Then
                        mnuSub = AddBookmarkToMenu(mnuSubParent, drow.type_name.PadRight(45, " "c), LocalizedStrings.GetBitmapResource17(), _
                                                   drow.peek_foldersRow.Key, True)
                    End If

                    ' This lookup is by the bookmark's own key with the fallback on: if no item
                    ' under the group carries that name, the bookmark goes straight into
                    ' mnuSubParent.
                    mnuSub = AddBookmarkToMenu(mnuSubParent, drow.Key, True)
                    AddBookmarkToMenu(mnuSub, drow, True, True)

                ' Type 6: under a top-level group keyed by the folder's KeyParent, each bookmark
                ' gets a folder keyed by its own Key and captioned with type_name; the lookup
                ' below finds that folder, so the bookmark ends up inside it.
                Case 6
                    mnuSubUpdated = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.peek_foldersRow.KeyParent, False)
                    If mnuSubUpdated Is Nothing Then
                        mnuSubUpdated = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource49(), LocalizedStrings.GetBitmapResource10(), _
                                                          drow.peek_foldersRow.KeyParent, True)
                    End If

                    ' Does the level directory exist, if not create it
                    mnuSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.Key, False)
                    If mnuSub Is Nothing Then
                        mnuSub = AddBookmarkToMenu(mnuSubUpdated, drow.type_name.PadRight(45, " "c), LocalizedStrings.GetBitmapResource10(), _
                                                   drow.Key, True)
                    End If

                    mnuSub = AddBookmarkToMenu(mnuSubUpdated, drow.Key, True)
                    AddBookmarkToMenu(mnuSub, drow, True, True)

                ' Type 7: the group key joins the computer name and the id from
                ' DAL.BookMarkDB.GetRecordId, e.g. PC1_3, and one computer folder per folder Key
                ' sits below that group.
                Case 7
                    intCount = DAL.BookMarkDB.GetRecordId("peek_bookmarks", New String() {"bookmark_type", "computer_name", "order_by"}, _
                                                          New String() {LocalizedStrings.GetStringResource105(), My.Computer.Name.ToLower, CStr(7)}, String.Empty)

                    mnuSubType = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, String.Format("{0}_{1}", My.Computer.Name, intCount), False)
                    If mnuSubType Is Nothing Then
                        mnuSubType = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource105(), LocalizedStrings.GetBitmapResource67(), _
                                                       String.Format("{0}_{1}", My.Computer.Name, intCount), True)
                    End If

                    mnuSubComputer = AddBookmarkToMenu(mnuSubType, drow.peek_foldersRow.Key, False)
                    If mnuSubComputer Is Nothing Then
                        ' The caption is padded first and then put in proper case, so a computer
                        ' named PC1 becomes Pc1 followed by spaces up to BreakLength.
                        mnuSubComputer = AddBookmarkToMenu(mnuSubType, StrConv(drow.computer_name.PadRight(BreakLength, " "c), VbStrConv.ProperCase), LocalizedStrings.GetBitmapResource9(), _
                                                           drow.peek_foldersRow.Key, True)
                        ' Add the folders of the computer to the thumbnail view
                        If mForm_ViewMenu.mnuViewThumbnailComputer.Checked Then
                            ' These child folders are added only when the computer folder is new.
                            ' In the computer view its type 7 folders are nested under their
                            ' parent folder when that already exists, else directly under the
                            ' computer; a folder named like the computer itself, or one already
                            ' present, is skipped.
                            drsFolders = DirectCast(BLL.BookmarkDB.ds.peek_folders.Select( _
                                                    String.Format("computer_name = '{0}' AND folder_type = {1}", drow.computer_name.ToLower, 7)), peek_foldersRow())

                            For Each drFolder In drsFolders
                                If drFolder.computer_name.ToLower <> drFolder.folder_name.ToLower AndAlso AddBookmarkToMenu(mnuSubComputer, drFolder.Key, False) Is Nothing Then
                                    mnuSubSub = AddBookmarkToMenu(mnuSubComputer, drFolder.KeyParent, False)
                                    If mnuSubSub Is Nothing Then mnuSubSub = mnuSubComputer

                                    AddBookmarkToMenu(mnuSubSub, drFolder.MenuName(0).PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource10(), _
                                                      drFolder.Key, False)
                                End If
                            Next
                        ElseIf mForm_ViewMenu.mnuViewThumbnailNoSort.Checked Then
                            ' In the no-sort view 26 letter folders are created, character codes
                            ' 65 to 90 being A to Z, keyed by computer name, underscore and letter
                            ' in lower case, e.g. pc1_a, and captioned with the letter padded to
                            ' 60.
                            For counter = 65 To 90
                                strKey = String.Format("{0}_{1}", drow.computer_name, Chr(counter)).ToLower
                                AddBookmarkToMenu(mnuSubComputer, Chr(counter).ToString.PadRight(60, " "c), LocalizedStrings.GetBitmapResource6(), strKey, True)
                            Next
                        End If
                    End If

                    ' Add the sorting
                    If mForm_ViewMenu.mnuViewThumbnailNoSort.Checked Then
                        i = 0
                        strLetter = "\"
                        ' strLetter starts as a backslash, which lies outside A to Z, so at least
                        ' one character is read. The loop takes the first character whose
                        ' uppercase form is A to Z: "3d models" gives "D". A name with no such
                        ' letter ends the scan at its last character, whose menu is missing.
                        While Not (Asc(strLetter) >= 65 And Asc(strLetter) <= 90) AndAlso i < drow.bookmark_name.Length
                            strLetter = drow.bookmark_name.Substring(i, 1).ToUpper
                            i += 1
                        End While

                        ' The lookup lowercases the key, so PC1_D finds the letter folder pc1_d;
                        ' if that folder is missing, the True fallback puts the bookmark directly
                        ' in the computer folder.
                        mnuSub = AddBookmarkToMenu(mnuSubComputer, String.Format("{0}_{1}", drow.computer_name, strLetter), True)

                        AddBookmarkToMenu(mnuSub, drow, True, True)
                    ElseIf mForm_ViewMenu.mnuViewThumbnailAddress.Checked Then
                        ' Add the computer name and the web site name
                        mnuSub = AddBookmarkToMenu(mnuSubComputer, String.Format("{0}_{1}", drow.computer_name, drow.web_site), True)

                        ' Create the web site menu item when it does not exist
                        If mnuSub Is mnuSubComputer Then
                            ' The address view groups bookmarks by site under the computer folder,
                            ' keyed by computer name, underscore and web_site. The lookup falls
                            ' back to mnuSubComputer itself when the site folder is missing, so
                            ' the identity check on the returned collection is how a missing
                            ' folder is detected before it is created here.
                            mnuSub = AddBookmarkToMenu(mnuSubComputer, drow.web_site.PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource15(), _
                                                       String.Format("{0}_{1}", drow.computer_name, drow.web_site), True)
                        End If

                        AddBookmarkToMenu(mnuSub, drow, True, True)
                    ElseIf mForm_ViewMenu.mnuViewThumbnailComputer.Checked Then
                        ' The computer view adds a bookmark only when a folder with its KeyFolder
                        ' already exists under the type 7 group; the False lookup returns Nothing
                        ' otherwise and the bookmark is left out.
                        mnuSub = AddBookmarkToMenu(mnuSubType, drow.KeyFolder, False)
                        If mnuSub IsNot Nothing Then
                            AddBookmarkToMenu(mnuSub, drow, True, True)
                        End If
                    End If
            End Select
            ' Lets queued messages run between rows; timer ticks and clicks can therefore be
            ' handled while the menu is only partly rebuilt.
            System.Windows.Forms.Application.DoEvents()
        Next drow
    End Sub

    ''' <summary>
    ''' Builds the alphabetical view: special groups first, then one top-level folder per letter A
    ''' to Z, then each bookmark of the chosen types and computer in the folder of the first letter
    ''' of its name.
    ''' </summary>
    Friend Sub RebuildFilteredMenu(ByVal strComputerName As String)
        ' ========================================================================================================
        ' = Load bookmarks sorted by the first letter of their name
        ' ========================================================================================================
        Dim rows() As peek_bookmarksRow
        Dim strLetter As String
        Dim strKey As String
        Dim mnuSub As ToolStripItemCollection
        Dim i As Integer
        Dim strFilter As String
        Dim counter As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            mForm_ViewMenu.mnuBookmarks.SuspendLayout()

            ' Each unchecked type puts -1 into its slot, so the IN list keeps three entries and
            ' only checked types are named; with Local and Network checked the filter is
            ' bookmark_type IN (0,-1,2).
            strFilter = String.Format("bookmark_type IN ({0},{1},{2})", If(mForm_ViewMenu.mnuViewLocal.Checked, 0, -1), _
                                      If(mForm_ViewMenu.mnuViewFavorites.Checked, 1, -1), If(mForm_ViewMenu.mnuViewNetwork.Checked, 2, -1))
            ' strComputerName goes into the filter inside single quotes, so rows are limited to
            ' that computer name as stored.
            rows = DirectCast(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format("({0}) AND computer_name = '{1}'", strFilter, strComputerName)), peek_bookmarksRow())

            RebuildBookmarkMenu()

            ' Create the letter menus
            For counter = 65 To 90
                ' Key example: computer pc1 and code 65 give pc1_letter_a. On the cleared menu the
                ' True lookup finds no such folder and falls back to the top-level items, where
                ' the unsorted folder is appended, so the letters appear in order A to Z.
                strKey = String.Format("{0}_letter_{1}", strComputerName, Chr(counter).ToString).ToLower
                mnuSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, strKey, True)
                AddBookmarkToMenu(mnuSub, Chr(counter).ToString.PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource6(), strKey, False)
            Next

            For Each drow As peek_bookmarksRow In rows
                i = 0
                strLetter = "\"
                ' Same first-letter scan as in RebuildBookmarkMenu: "123abc" gives "A". A name
                ' with no letter from A to Z ends the scan at its last character.
                While Not (Asc(strLetter) >= 65 And Asc(strLetter) <= 90) AndAlso i < drow.bookmark_name.Length
                    strLetter = drow.bookmark_name.Substring(i, 1).ToUpper
                    i += 1
                End While

                ' Letter menus are keyed with the collection's computer name, as the rows are chosen.
                strKey = String.Format("{0}_letter_{1}", strComputerName, strLetter).ToLower
                ' A name without any letter from A to Z produces a key no letter folder has, and
                ' the True fallback then places that bookmark directly at the top level.
                mnuSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, strKey, True)
                ' Full tooltips are used for collections; the local database, cache name recent,
                ' gets the plain bookmark name.
                AddBookmarkToMenu(mnuSub, drow, True, mstrCacheName <> "recent")
            Next drow

            ' False keeps the open-all item off the top level, while every submenu holding
            ' bookmarks still gets one through the recursion.
            AddRecentlyVisitedToMenu(mForm_ViewMenu.mnuBookmarks.Items, False)
            mForm_ViewMenu.mnuBookmarks.ResumeLayout()

        Catch ex As Exception
            ' Rethrowing keeps the original exception and its stack, and the Finally block still
            ' restores the cursor.
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the folder view: three fixed root menus, then every folder of the chosen types under
    ''' its root or its parent folder, then every bookmark under its folder.
    ''' </summary>
    Friend Sub RebuildFolderMenu(ByVal strComputerName As String)
        ' ========================================================================================================
        ' = Load bookmarks by their folders
        ' ========================================================================================================
        Dim rows() As peek_bookmarksRow = Nothing
        Dim drsFolders() As peek_foldersRow = Nothing
        Dim strKeyFolder As String = String.Empty
        Dim mnuSub As ToolStripItemCollection = Nothing
        Dim mnuNetwork As ToolStripItemCollection = Nothing
        Dim mnuFavorites As ToolStripItemCollection = Nothing
        Dim mnuLocal As ToolStripItemCollection = Nothing
        Dim strFilter As String

        ' An empty name means the local computer.
        If strComputerName = String.Empty Then strComputerName = My.Computer.Name

        Try
            Cursor.Current = Cursors.WaitCursor
            mForm_ViewMenu.mnuBookmarks.SuspendLayout()

            ' Create the top level menus
            mnuLocal = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource72().PadRight(60), LocalizedStrings.GetBitmapResource19(), "root_local", False)
            ' The roots are appended in the order local, favorites, network, keyed root_local,
            ' root_favorites and root_network, with captions padded to 60 characters.
            mnuFavorites = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource69().PadRight(60), LocalizedStrings.GetBitmapResource5(), "root_favorites", False)
            mnuNetwork = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, LocalizedStrings.GetStringResource44().PadRight(60), LocalizedStrings.GetBitmapResource4(), "root_network", False)

            strFilter = String.Format("bookmark_type IN ({0},{1},{2})", If(mForm_ViewMenu.mnuViewLocal.Checked, 0, -1), _
                                      If(mForm_ViewMenu.mnuViewFavorites.Checked, 1, -1), If(mForm_ViewMenu.mnuViewNetwork.Checked, 2, -1))
            rows = DirectCast(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format("{0} AND computer_name = '{1}'", strFilter, strComputerName)), peek_bookmarksRow())

            strFilter = String.Format("folder_type IN ({0},{1},{2})", If(mForm_ViewMenu.mnuViewLocal.Checked, 0, -1), _
                                      If(mForm_ViewMenu.mnuViewFavorites.Checked, 1, -1), If(mForm_ViewMenu.mnuViewNetwork.Checked, 2, -1))
            ' Folders are filtered by folder_type with the same three checks as the bookmarks.
            drsFolders = DirectCast(BLL.BookmarkDB.ds.peek_folders.Select(String.Format("{0} AND computer_name = '{1}'", strFilter, strComputerName)), peek_foldersRow())

            RebuildBookmarkMenu()

            ' Add the folders
            For Each drFolder As peek_foldersRow In drsFolders
                ' Folders with an empty name are skipped. The type picks the root: FireFox folders
                ' go under the favorites root, IE under local and Chrome under network; other
                ' types get no root and are left out.
                If drFolder.folder_name.Length > 0 Then
                    mnuSub = Nothing
                    Select Case drFolder.folder_type
                        Case BLL.TypeOfBookmark.FireFox
                            ' With the True fallback a folder whose parent has not been added yet
                            ' lands directly under its root, so nesting depends on parent rows
                            ' coming before their children in the table.
                            mnuSub = AddBookmarkToMenu(mnuFavorites, drFolder.KeyParent, True)
                        Case BLL.TypeOfBookmark.IE
                            mnuSub = AddBookmarkToMenu(mnuLocal, drFolder.KeyParent, True)
                        Case BLL.TypeOfBookmark.Chrome
                            mnuSub = AddBookmarkToMenu(mnuNetwork, drFolder.KeyParent, True)
                    End Select

                    If mnuSub IsNot Nothing Then
                        AddBookmarkToMenu(mnuSub, drFolder.MenuName(0).PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource10(), drFolder.Key, False)
                    End If
                End If
            Next

            ' Add the bookmarks to their folders
            If rows IsNot Nothing Then
                For Each drow As peek_bookmarksRow In rows
                    ' Consecutive bookmarks in the same folder reuse the previous lookup; it runs
                    ' again only when KeyFolder changes, and a bookmark type without a root leaves
                    ' mnuSub Nothing so the bookmark is skipped.
                    If strKeyFolder <> drow.KeyFolder Then
                        strKeyFolder = drow.KeyFolder
                        mnuSub = Nothing
                        Select Case drow.bookmark_type
                            Case BLL.TypeOfBookmark.FireFox
                                ' The True fallback places a bookmark whose folder item is missing
                                ' directly under the root of its type.
                                mnuSub = AddBookmarkToMenu(mnuFavorites, drow.KeyFolder, True)
                            Case BLL.TypeOfBookmark.IE
                                mnuSub = AddBookmarkToMenu(mnuLocal, drow.KeyFolder, True)
                            Case BLL.TypeOfBookmark.Chrome
                                mnuSub = AddBookmarkToMenu(mnuNetwork, drow.KeyFolder, True)
                        End Select
                    End If

                    If mnuSub IsNot Nothing Then
                        AddBookmarkToMenu(mnuSub, drow, True, mstrCacheName <> "recent")
                    End If
                Next

                ' True lets the top level get an open-all item too when it directly holds a
                ' bookmark item; the other views pass False.
                AddRecentlyVisitedToMenu(mForm_ViewMenu.mnuBookmarks.Items, True)
            End If

            mForm_ViewMenu.mnuBookmarks.ResumeLayout()

        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the web site view: rows of the chosen types and computer, sorted by web_site, each
    ''' under a top-level folder for its site.
    ''' </summary>
    Friend Sub RebuildMenuByWebSite(ByVal strComputerName As String)
        ' ========================================================================================================
        ' = Load bookmark by DNS web site name
        ' ========================================================================================================
        Dim strKey As String
        Dim rows() As peek_bookmarksRow
        Dim strMenuKey As String
        Dim strSearchWebSite As String
        Dim mnuWebSite As ToolStripMenuItem = Nothing
        Dim mnuSubSub As ToolStripItemCollection = Nothing
        Dim strFilter As String

        strSearchWebSite = String.Empty

        Try
            Cursor.Current = Cursors.WaitCursor

            RebuildBookmarkMenu()

            ' Settings the sort columns
            strFilter = String.Format("bookmark_type IN ({0},{1},{2})", If(mForm_ViewMenu.mnuViewLocal.Checked, 0, -1), _
                                      If(mForm_ViewMenu.mnuViewFavorites.Checked, 1, -1), If(mForm_ViewMenu.mnuViewNetwork.Checked, 2, -1))
            rows = DirectCast(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format("({0}) AND computer_name = '{1}'", strFilter, strComputerName), "web_site ASC"), peek_bookmarksRow())

            mForm_ViewMenu.mnuBookmarks.SuspendLayout()
            For Each drow As peek_bookmarksRow In rows
                ' Site folders are keyed site@computer in lower case, e.g. news@pc1.
                strMenuKey = String.Format("{0}@{1}", drow.web_site, drow.computer_name).ToLower
                strKey = String.Format("bookmark_{0}", drow.bookmark_id)

                ' Find the web site menu item
                If strSearchWebSite <> drow.web_site OrElse mnuWebSite Is Nothing Then
                    ' Rows arrive sorted by site, so the folder lookup runs only when the site
                    ' changes or the last lookup found nothing; the string indexer of the items
                    ' collection returns Nothing for a missing key and looks only at the top
                    ' level.
                    strSearchWebSite = drow.web_site
                    mnuWebSite = DirectCast(mForm_ViewMenu.mnuBookmarks.Items(strMenuKey), ToolStripMenuItem)
                End If

                ' The first row of a site creates the folder, appended without sorting; the next
                ' row of the same site repeats the lookup because mnuWebSite is still Nothing, and
                ' then finds it.
                If mnuWebSite Is Nothing Then
                    mnuSubSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.web_site.PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource15(), _
                                                  strMenuKey, False)
                    AddBookmarkToMenu(mnuSubSub, drow, True, mstrCacheName <> "recent")
                Else
                    AddBookmarkToMenu(mnuWebSite.DropDownItems, drow, True, mstrCacheName <> "recent")
                End If
            Next drow
            AddRecentlyVisitedToMenu(mForm_ViewMenu.mnuBookmarks.Items, False)
            mForm_ViewMenu.mnuBookmarks.ResumeLayout()

        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tag view: each non-empty tag row whose bookmark belongs to the computer and to a
    ''' checked type puts that bookmark under a top-level folder for the tag, so a bookmark with
    ''' several tags appears once per tag.
    ''' </summary>
    Friend Sub RebuildMenuByTag(ByVal strComputerName As String)
        ' ========================================================================================================
        ' = Load bookmarks by favorite tags
        ' ========================================================================================================
        Dim strKey As String
        Dim strMenuKey As String
        Dim strTagSearch As String
        Dim mnuSub As ToolStripMenuItem = Nothing
        Dim mnuSubSub As ToolStripItemCollection = Nothing

        strTagSearch = String.Empty

        Try
            Dim tagRows() As peek_tagsRow
            Dim blnValidate As Boolean

            RebuildBookmarkMenu()

            tagRows = DirectCast(BLL.BookmarkDB.ds.peek_tags.Select("tag <> ''", "tag ASC"), peek_tagsRow())

            mForm_ViewMenu.mnuBookmarks.SuspendLayout()
            For Each drow As peek_tagsRow In tagRows
                ' Tag rows reach their bookmark through the peek_bookmarksRow parent relation; the
                ' computer names are compared in lower case.
                If Not String.IsNullOrEmpty(drow.tag) AndAlso drow.peek_bookmarksRow.computer_name.ToLower = strComputerName.ToLower Then
                    ' Only show the bookmark types that are selected
                    blnValidate = True
                    Select Case drow.peek_bookmarksRow.bookmark_type
                        Case BLL.TypeOfBookmark.IE
                            blnValidate = mForm_ViewMenu.mnuViewLocal.Checked
                        Case BLL.TypeOfBookmark.FireFox
                            blnValidate = mForm_ViewMenu.mnuViewFavorites.Checked
                        Case BLL.TypeOfBookmark.Chrome
                            blnValidate = mForm_ViewMenu.mnuViewNetwork.Checked
                    End Select

                    If blnValidate Then
                        ' Tag folders are keyed tag@computer in lower case; since tag rows come
                        ' sorted by tag, the lookup and creation work as in the web site view.
                        strMenuKey = String.Format("{0}@{1}", drow.tag, drow.peek_bookmarksRow.computer_name).ToLower
                        strKey = String.Format("bookmark_{0}_{1}", drow.peek_bookmarksRow.bookmark_id, drow.tag)

                        ' Find the tag menu item
                        If strTagSearch <> drow.tag OrElse mnuSub Is Nothing Then
                            strTagSearch = drow.tag
                            mnuSub = DirectCast(mForm_ViewMenu.mnuBookmarks.Items(strMenuKey), ToolStripMenuItem)
                        End If

                        If mnuSub Is Nothing Then
                            mnuSubSub = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, drow.tag.PadRight(BreakLength, " "c), LocalizedStrings.GetBitmapResource15(), _
                                                          strMenuKey, False)
                            AddBookmarkToMenu(mnuSubSub, drow.peek_bookmarksRow, True, mstrCacheName <> "recent")
                        Else
                            AddBookmarkToMenu(mnuSub.DropDownItems, drow.peek_bookmarksRow, True, mstrCacheName <> "recent")
                        End If
                        Application.DoEvents()
                    End If
                End If
            Next drow
            AddRecentlyVisitedToMenu(mForm_ViewMenu.mnuBookmarks.Items, False)
            mForm_ViewMenu.mnuBookmarks.ResumeLayout()

        Catch ex As Exception
            Throw
        Finally
        End Try
    End Sub

#End Region

#Region " Menu Item Events "

    ''' <summary>
    ''' Stops only the pending delay; a thumbnail already on screen stays until a fade-out or Escape
    ''' closes it.
    ''' </summary>
    Private Sub mnuBookmark_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        tmrToolTipWait.Stop()
    End Sub

    ''' <summary>
    ''' Opens every bookmark of the submenu that holds the clicked open-all item. The owner item's
    ''' tag is looked up from the top level; if no folder carries it, the True fallback makes the
    ''' loop walk the top-level items instead.
    ''' </summary>
    Private Sub mnuRecentlyVisited_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' ========================================================================================================
        ' = Opens all the bookmarks of the folder
        ' ========================================================================================================
        Dim intCount As Integer
        Dim drBookmark As peek_bookmarksRow
        Dim drFolder As peek_foldersRow
        Dim strKey As String
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        drBookmark = Nothing
        drFolder = Nothing
        Application.DoEvents()

        Try
            strKey = GetStringItemFromObject(mnuItem.OwnerItem.Tag)
            Dim mnuItems As ToolStripItemCollection = AddBookmarkToMenu(mForm_ViewMenu.mnuBookmarks.Items, strKey, True)

            ' Tags starting with bookmarkid: give a bookmark row; any other tag clears the
            ' bookmark and looks up a folder row, so only bookmark items lead to opening.
            For Each tmpItem As ToolStripItem In mnuItems
                strKey = GetStringItemFromObject(tmpItem.Tag)
                If strKey.StartsWith("bookmarkid:") Then
                    drBookmark = BLL.BookmarkDB.GetBookmarkByKey(strKey)
                Else
                    drBookmark = Nothing
                    drFolder = BLL.BookmarkDB.GetFolderByKey(strKey)
                End If

                If drBookmark IsNot Nothing AndAlso Not drBookmark.PageError Then
                    If drBookmark.url IsNot Nothing Then
                        If Not mForm_ViewMenu.mnuViewArchived.Checked Then
                            If IsWebAddress(drBookmark.url) OrElse drBookmark.url.StartsWith("file:///") Then
                                ShellOpen(drBookmark.url)
                                System.Threading.Thread.Sleep(1000)
                            End If
                        Else
                            ShellOpen(drBookmark.MHTLMFilename(False))
                        End If

                        ' Stop when the maximum number of windows is open
                        intCount += 1
                        ' The count grows for every bookmark with a url, opened or not, and the
                        ' loop stops with a message when it equals Max_Windows; a Max_Windows of 0
                        ' or less is never reached, so then every bookmark is handled.
                        If intCount = My.Settings.Max_Windows Then
                            KryptonMessageBox.Show(Me, String.Format(LocalizedStrings.GetStringResource148(), intCount), LocalizedStrings.GetStringResource77(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit For
                        End If
                    Else
                        KryptonMessageBox.Show(Me, String.Format(LocalizedStrings.GetStringResource124(), drFolder.folder_name), LocalizedStrings.GetStringResource32(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the entered item's tag late-bound, since sender is Object.
    ''' </summary>
    Private Sub mnuMenu_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' ========================================================================================================
        ' = Show the thumbnail of the bookmark under the mouse
        ' ========================================================================================================
        Dim strKey As String = GetStringItemFromObject(sender.Tag)

        If Not String.IsNullOrEmpty(strKey) Then
            ' Entering a folder item fades the thumbnail out. Any other non-empty tag goes to
            ' ShowBookmarkThumbnail, which ignores keys that do not start with "bookmarkid:".
            If strKey.StartsWith("folderid:") Then
                Me.m_tmrToolTipFadeOut.Start()
            Else
                ' The wait interval is reset to 10 ms before Invoke runs ShowBookmarkThumbnail
                ' through OpenBookmarkDelegate on the form's thread; ShowBookmarkThumbnail may set
                ' the interval again.
                tmrToolTipWait.Interval = 10
                Me.Invoke(New OpenBookmarkDelegate(AddressOf ShowBookmarkThumbnail), strKey)
            End If
        End If
    End Sub

#End Region

#Region " Get Recently visited sites "

    ''' <summary>
    ''' Appends a separator and an open-all item to each menu level that directly holds bookmark
    ''' items, recursing into every submenu with sorting on. The item's tag is the KeyFolder of the
    ''' last bookmark item found at that level, which mnuRecentlyVisited_Click later resolves
    ''' through the owner menu.
    ''' </summary>
    Private Sub AddRecentlyVisitedToMenu(ByVal mnuViews As ToolStripItemCollection, ByVal blnSortOrder As Boolean)
        ' ========================================================================================================
        ' = Adds the recently visited item to the menus
        ' ========================================================================================================
        Dim drBookmark As peek_bookmarksRow = Nothing
        Dim lngMenuCounter As Integer = 0
        Dim tmpMenuView As ToolStripMenuItem
        Dim counter As Integer
        Dim mnuItem As BookmarkMenuItem
        Dim mnuSep As ToolStripSeparator

        ' lngMenuCounter is 0, so the walk covers every item; submenus are handled before this
        ' level's own item is added, and the loop bound is taken before anything is appended here.
        For counter = lngMenuCounter To mnuViews.Count - 1

            If TypeOf mnuViews(counter) Is ToolStripMenuItem Then
                tmpMenuView = DirectCast(mnuViews(counter), ToolStripMenuItem)

                If tmpMenuView.DropDownItems.Count > 0 Then AddRecentlyVisitedToMenu(tmpMenuView.DropDownItems, True)

                ' drBookmark keeps the last bookmark item seen at this level; later folder items
                ' do not reset it. Example: a folder holding bookmarks A and B and a subfolder C
                ' gets C's open-all item first, then its own, tagged with B's KeyFolder.
                If GetStringItemFromObject(tmpMenuView.Tag).StartsWith("bookmarkid:") Then
                    drBookmark = BLL.BookmarkDB.GetBookmarkByKey(GetStringItemFromObject(tmpMenuView.Tag))
                End If
            End If
        Next

        If drBookmark IsNot Nothing Then
            ' At the top level of views that pass False nothing is added even when bookmarks are
            ' present.
            If blnSortOrder Then
                mnuSep = New ToolStripSeparator()
                mnuViews.Add(mnuSep)
                mnuItem = New BookmarkMenuItem(LocalizedStrings.GetStringResource92())
                mnuItem.Tag = drBookmark.KeyFolder
                mnuViews.Add(mnuItem)
                AddHandler mnuItem.Click, AddressOf mnuRecentlyVisited_Click
                AddHandler mnuItem.MouseEnter, AddressOf mnuMenu_MouseEnter
            End If
        End If
    End Sub

#End Region

#Region " Start Form Shown "

    ''' <summary>
    ''' Only Windows shutdown, Task Manager and owner closing run ExitApplication; other close
    ''' reasons are left to the default handling.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' ========================================================================================================
        ' = Shut down the application when Windows closes it
        ' ========================================================================================================
        Select Case e.CloseReason
            Case CloseReason.WindowsShutDown, CloseReason.TaskManagerClosing, CloseReason.FormOwnerClosing : ExitApplication()
        End Select
    End Sub

    ''' <summary>
    ''' The form is shown at -10000, -10000 so that its window exists without being seen, then
    ''' hidden again once initialization is done.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ========================================================================================================
        ' = A tool tray application initializes here and keeps the form hidden
        ' ========================================================================================================
        Application.EnableVisualStyles()

        With Me
            .Location = New Point(-10000, -10000)
            .Show()
            .WindowState = FormWindowState.Normal
        End With

        ' Create the drive detector (must be done after load so that window is created for the win32 event msgs)
        m_DriveDetector = New DriveDetector(Me)

        ' Builds the popups, timers, hooks and first menu while the form is still shown
        ' off-screen.
        initializePeekABoo()

        ' Hide the main form
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the menu popup as right-clicking the icon does: the panel takes the saved theme,
    ''' thumbnail size, display view, archived flag and language and gets Tag display, and the popup
    ''' opens at opacity 0, placed by the working area's width and height minus the panel's size,
    ''' before fading in.
    ''' </summary>
    Private Sub icoNotify_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles icoNotify.BalloonTipClicked
        ' ========================================================================================================
        ' = Show the menu after clicking the balloon tip
        ' ========================================================================================================
        With mForm_ViewMenu
            .Theme = My.Settings.Option_Theme
            .ThumbnailView = My.Settings.Option_Thumbnail_View
            .DisplayMode = My.Settings.Option_Display_View
            .ShowArchived = UseArchivedPages
            .Language = My.Settings.Option_Language
            .Tag = "display"

            ' Fade the menu in
            mnuPopup.Opacity = 0.0
            mnuPopup.Show(New Point(Screen.PrimaryScreen.WorkingArea.Width - .Width, Screen.PrimaryScreen.WorkingArea.Height - .Height))
            Me.m_tmrMenuPopupFadeIn.Start()
        End With
    End Sub

    ''' <summary>
    ''' Clicking the icon clears the balloon text and stops the statistics timer. Right shows the
    ''' menu with Tag display; left closes a menu whose opacity is above 0.9, or otherwise shows it
    ''' with Tag control; middle starts the statistics timer.
    ''' </summary>
    Private Sub icoNotify_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles icoNotify.MouseClick
        Me.icoNotify.BalloonTipText = String.Empty
        If tmrHideMenuMouseHover IsNot Nothing Then Me.tmrHideMenuMouseHover.Stop()

        Select Case e.Button
            Case MouseButtons.Right
                With mForm_ViewMenu
                    .Theme = My.Settings.Option_Theme
                    .ThumbnailView = My.Settings.Option_Thumbnail_View
                    .DisplayMode = My.Settings.Option_Display_View
                    .ShowArchived = UseArchivedPages
                    .Language = My.Settings.Option_Language
                    .Tag = "display"

                    ' Fade the menu in
                    mnuPopup.Opacity = 0
                    mnuPopup.Show(New Point(Screen.PrimaryScreen.WorkingArea.Width - .Width, Screen.PrimaryScreen.WorkingArea.Height - .Height))
                    Me.m_tmrMenuPopupFadeIn.Start()
                End With

            Case MouseButtons.Left
                ' Opacity above 0.9 is taken as the menu being open, so a left click toggles it.
                If mnuPopup.Opacity > 0.9 Then
                    Me.m_tmrMenuPopupFadeOut.Start()
                Else
                    With mForm_ViewMenu
                        .Theme = My.Settings.Option_Theme
                        .ThumbnailView = My.Settings.Option_Thumbnail_View
                        .DisplayMode = My.Settings.Option_Display_View
                        .ShowArchived = UseArchivedPages
                        .Language = My.Settings.Option_Language
                        .Tag = "control"

                        ' Fade the menu in
                        mnuPopup.Opacity = 0
                        mnuPopup.Show(New Point(Screen.PrimaryScreen.WorkingArea.Width - .Width, Screen.PrimaryScreen.WorkingArea.Height - .Height))
                        Me.m_tmrMenuPopupFadeIn.Start()
                    End With
                End If

            Case MouseButtons.Middle
                ' Start the timer that shows the statistics
                Me.tmrHideMenuMouseHover.Start()
        End Select
    End Sub

    ''' <summary>
    ''' While the menu is hidden and no button is down, each move starts the statistics timer and
    ''' stores the cursor position that its tick compares against.
    ''' </summary>
    Private Sub icoNotify_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles icoNotify.MouseMove
        ' ========================================================================================================
        ' = Display help if hanging over the icon
        ' ========================================================================================================

        If mnuPopup.Visible = False And e.Button = MouseButtons.None Then
            If Me.tmrHideMenuMouseHover IsNot Nothing Then Me.tmrHideMenuMouseHover.Start()
            leftClickPoint = Cursor.Position
        End If
    End Sub

#End Region

#Region " Windows Key Press Event routine catch here "

    ''' <summary>
    ''' The global hook sees Escape in any application. A visible thumbnail is closed first; only a
    ''' second Escape closes the bookmark, found and message menus and the popup, without a fade.
    ''' </summary>
    Private Sub m_HookKeyboard_KeyPress(ByVal sender As Object, ByVal e As KeyboardHookEventArgs) Handles m_HookKeyboard.KeyPress
        Select Case e.KeyEnum
            Case Keys.Escape
                If mnuToolTip.Visible Then
                    mnuToolTip.Close()
                Else
                    mForm_ViewMenu.mnuBookmarks.Close()
                    mForm_ViewMenu.mnuFound.Close()
                    mForm_ViewMenu.mnuMessages.Close()
                    mnuPopup.Close()
                End If
        End Select
    End Sub

#End Region

#Region " Menu Operations "

    ''' <summary>
    ''' A middle or other button sets both flags False, which sends mnuViewItem_Click to its final
    ''' branch and opens the bookmark.
    ''' </summary>
    Private Sub m_HookMouse_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_HookMouse.MouseDown
        ' ========================================================================================================
        ' = Store the mouse button that is used by the menu item click
        ' ========================================================================================================

        mblnIcon_ButtonRight = e.Button = MouseButtons.Right
        mblnIcon_ButtonLeft = e.Button = MouseButtons.Left
    End Sub

    ''' <summary>
    ''' Message 17 is WM_QUERYENDSESSION; the application exits on it, and the message goes neither
    ''' to the drive detector nor to the base window procedure. Every other message passes through
    ''' the detector, once created, and then to the base class.
    ''' </summary>
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' ========================================================================================================
        ' = Allows one to catch a wndproc message for the form Window
        ' ========================================================================================================
        Dim WM_QUERYENDSESSION As Integer = 17

        Select Case m.Msg
            Case WM_QUERYENDSESSION
                ' Windows is shutting down
                ExitApplication()
            Case Else
                If Not m_DriveDetector Is Nothing Then m_DriveDetector.WndProc(m)

                MyBase.WndProc(m)
        End Select

    End Sub

#End Region

#Region " View Item Click "

    ''' <summary>
    ''' Opens the clicked bookmark or shows its thumbnail, by the button the global hook recorded:
    ''' right shows the thumbnail unless the local database is loaded, and left or any other button
    ''' closes the menus, fades out both popups and opens it.
    ''' </summary>
    Private Sub mnuViewItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' ========================================================================================================
        ' = Opens the bookmark of the menu item or shows its thumbnail
        ' ========================================================================================================
        Dim strKey As String = GetStringItemFromObject(sender.Tag)
        ' OpenBookmarks takes a list, so the single key is wrapped in one.
        Dim lstKeys As New List(Of String)(New String() {strKey})

        If Not String.IsNullOrEmpty(strKey) Then
            If mblnIcon_ButtonLeft Then
                mForm_ViewMenu.mnuBookmarks.Close()
                Me.m_tmrMenuPopupFadeOut.Start()
                Me.m_tmrToolTipFadeOut.Start()
                OpenBookmarks(lstKeys)
            ElseIf mblnIcon_ButtonRight Then
                If mstrCacheName <> "recent" Then ShowBookmarkThumbnail(strKey)
            Else
                mForm_ViewMenu.mnuBookmarks.Close()
                Me.m_tmrMenuPopupFadeOut.Start()
                Me.m_tmrToolTipFadeOut.Start()
                OpenBookmarks(lstKeys)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the local item and, through AddHandler, every collection item. All items are
    ''' unchecked, then counter becomes the 1-based position of the clicked item among the
    ''' KryptonContextMenuItems, headings not counted; collection items are added in the same order
    ''' as mstrFavoriteDirs, so the second collection gives counter 2 and mstrFavoriteDirs(2).
    ''' </summary>
    Private Sub mnuControlFavorites_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_mnuLocalFavorites.Click
        ' ========================================================================================================
        ' = Select the bookmark collection to display
        ' ========================================================================================================
        Dim counter As Integer
        Dim mnuSelected As KryptonContextMenuItem = DirectCast(sender, KryptonContextMenuItem)

        For Each mnuItem As KryptonContextMenuItemBase In mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items
            If TypeOf mnuItem Is KryptonContextMenuItem Then
                DirectCast(mnuItem, KryptonContextMenuItem).Checked = False
            End If
        Next

        For Each mnuItem As KryptonContextMenuItemBase In mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items
            If TypeOf mnuItem Is KryptonContextMenuItem Then
                If mnuItem Is mnuSelected Then
                    counter += 1
                    Exit For
                End If
                counter += 1
            End If
        Next

        ' The clicked item is checked again after the reset, and PopulateMenu reloads with a
        ' balloon; for the local item counter is one past the last collection, which
        ' PopulateMenu's local branch does not read.
        mnuSelected.Checked = True
        SelectedFavoriteDir = counter
        PopulateMenu(CType(My.Settings.Option_Display_View, DisplayView), True)
    End Sub

#End Region

#Region " Archive Files "

    ''' <summary>
    ''' Extracts the archive entry whose name ends with strFileName, ignoring case, from collection
    ''' intDirIndex into the TEMP folder under the name's last segment, and returns that temp path.
    ''' Example: a\thumbnail\page.html is written as page.html in the temp folder and matched
    ''' against entries ending in page.html.
    ''' </summary>
    Private Function ExtractArchiveFile(ByVal strFileName As String, ByVal intDirIndex As Integer) As String
        ' ========================================================================================================
        ' = Extracts a file from the bookmark archive into the temp directory
        ' ========================================================================================================
        Dim strReturn As String
        Dim strTempFile As String
        Dim zipArchive As ZipFile
        Dim zipItem As ZipEntry
        Dim fsOutput As FileStream

        Try
            strTempFile = String.Format(CultureInfo.InvariantCulture, "{0}\{1}", Environment.GetEnvironmentVariable("TEMP"), _
                                        strFileName.Substring(strFileName.LastIndexOf("\") + 1))

            ' Names with more than two backslash-separated parts keep only what follows
            ' \thumbnail\, whose 11 characters Substring skips, in lower case.
            If strFileName.Split("\"c).Length > 2 Then
                strFileName = strFileName.Substring(strFileName.IndexOf("\thumbnail\") + 11).ToLower
            End If

            zipArchive = ZipFile.Read(mstrFavoriteDirs(intDirIndex))
            For Each zipItem In zipArchive
                ' FileMode.Create overwrites an earlier extraction; the first matching entry ends
                ' the search, whether or not its extraction succeeded.
                If zipItem.FileName.ToLower.EndsWith(strFileName.ToLower) Then
                    Try
                        fsOutput = New FileStream(strTempFile, FileMode.Create)
                        zipItem.Extract(fsOutput)
                        fsOutput.Close()
                        Exit For
                    Catch ex As Exception
                        Exit For
                    End Try
                End If
            Next

            zipArchive.Dispose()
            zipArchive = Nothing
            ' The temp path is returned even when no entry matched; an empty string comes back
            ' only when an exception escapes the entry loop, such as an index outside
            ' mstrFavoriteDirs.
            strReturn = strTempFile
        Catch ex As Exception
            strReturn = String.Empty
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Opens a page or file with the desktop's handler. Mono's shell execute finds xdg-open but does
    ''' not start it; on its Win32Exception the target goes to xdg-open directly, a path with its
    ''' backslashes turned into slashes.
    ''' </summary>
    Private Shared Sub ShellOpen(ByVal strTarget As String)
        Try
            Process.Start(strTarget)
        Catch ex As System.ComponentModel.Win32Exception
            ' The target is quoted so a path with spaces stays a single argument.
            Process.Start("xdg-open", String.Format("""{0}""", strTarget.Replace("\"c, "/"c)))
        End Try
    End Sub

    Private Function IsWebAddress(ByVal strUrl As String) As Boolean
        Dim uriAddress As Uri = Nothing
        Return Uri.TryCreate(strUrl, UriKind.Absolute, uriAddress) AndAlso Not uriAddress.IsFile AndAlso Not uriAddress.IsUnc
    End Function

    ''' <summary>
    ''' Thumbnail settings 0, 1 and 2 give 512x384, 341x256 and 256x192, and the popup adds 13
    ''' pixels of width and 120 of height, so Medium gives 354x376. Any other value leaves both at 0
    ''' and gives 13x120.
    ''' </summary>
    Private Function GetThumbnailSize() As Size
        Dim intHeight As Integer
        Dim intWidth As Integer

        Select Case My.Settings.Option_Thumbnail_View
            Case 0
                intWidth = 512
                intHeight = 384
            Case 1
                intWidth = 341
                intHeight = 256
            Case 2
                intWidth = 256
                intHeight = 192
        End Select

        Return New Size(intWidth + 13, intHeight + 120)
    End Function

    ''' <summary>
    ''' Shuts down in a fixed order: close both popups, hide, save settings, close the database,
    ''' remove the tray icon, delete the temp files, stop the hooks and exit.
    ''' </summary>
    Friend Sub ExitApplication()
        ' ========================================================================================================
        ' = Close the application and remove the extracted files
        ' ========================================================================================================
        Dim strTempFile As String
        Dim counter As Integer
        Dim zipArchive As ZipFile
        Dim zipItem As ZipEntry

        mnuToolTip.Close()
        mnuPopup.Close()
        Me.Hide()
        My.Settings.Save()
        BLL.BookmarkDB.PeekABooDBClose()
        icoNotify.Visible = False
        icoNotify.Icon = Nothing

        ' Every entry of every collection archive is mapped to the temp name ExtractArchiveFile
        ' would give it, its last backslash segment, and deleted when present; failed deletions
        ' are ignored.
        For counter = 1 To lngFavoriteDirs
            zipArchive = ZipFile.Read(mstrFavoriteDirs(counter))
            For Each zipItem In zipArchive
                strTempFile = String.Format(CultureInfo.InvariantCulture, "{0}\{1}", Environment.GetEnvironmentVariable("TEMP"), _
                                            zipItem.FileName.Substring(zipItem.FileName.LastIndexOf("\", StringComparison.CurrentCultureIgnoreCase) + 1))
                Try
                    If File.Exists(strTempFile) Then
                        File.Delete(strTempFile)
                    End If
                Catch ex As Exception
                End Try
            Next
            zipArchive.Dispose()
            zipArchive = Nothing
        Next

        ' Hook failures are swallowed so Application.Exit is still reached.
        Try
            m_HookKeyboard.Stop(True)
            m_HookMouse.Stop(True)
        Catch ex As Exception
        End Try

        Application.Exit()
    End Sub

#End Region

#Region " Build Initial Menu "

    ''' <summary>
    ''' Sets up everything the other handlers use, so it runs once from frmMain_Load before any menu
    ''' is shown. Both popups route their panel's ItemSelected to mForm_ViewMenu_ItemSelected, the
    ''' collections found become check items, and PopulateMenu builds the first menu at the end,
    ''' after the fade timers and m_mnuLocalFavorites it reads exist.
    ''' </summary>
    Private Sub initializePeekABoo()
        ' ========================================================================================================
        ' = Creates the menus, timers and the list of bookmark collections
        ' ========================================================================================================
        Dim mnuCommandHeader As KryptonContextMenuHeading
        Dim mnufavoritedirs As KryptonContextMenuItem
        Dim strPKSDir As String
        Dim strArray() As String
        Dim i As Integer

        mForm_ViewMenu = New SearchPanel
        mnuPopup = New Popup(mForm_ViewMenu)
        With mnuPopup
            .Opacity = 0
            ' AutoClose False keeps the menu open when focus moves elsewhere; it closes through
            ' the fade-out timer, Escape or ExitApplication.
            .AutoClose = False
            .FocusOnOpen = True
            .UseFadeEffect = True
            AddHandler mForm_ViewMenu.ItemSelected, AddressOf mForm_ViewMenu_ItemSelected
        End With

        ' Set up the thumbnail popup
        mForm_FoundMenu = New ToolTipView
        mnuToolTip = New Popup(mForm_FoundMenu)
        mForm_FoundMenu.Dock = DockStyle.Fill
        With mnuToolTip
            .Opacity = 0
            .AutoClose = False
            ' The thumbnail popup does not take focus, so the bookmark menu keeps it while
            ' thumbnails appear.
            .FocusOnOpen = False
            .UseFadeEffect = True
            .Resizable = True
            AddHandler mForm_FoundMenu.ItemSelected, AddressOf mForm_ViewMenu_ItemSelected
            AddHandler mForm_FoundMenu.CloseParent, AddressOf mForm_FoundMenu_CloseParent
        End With

        ' Option_Theme is cast straight to PaletteModeManager, so the numbers stored by the Theme
        ' command are what the next start's palette comes from.
        KryManager.GlobalPaletteMode = CType(My.Settings.Option_Theme, PaletteModeManager)

        ' Colors of the bookmark states
        colorUpdated = Color.RoyalBlue
        colorError = Color.DarkRed
        colorSecure = Color.DarkViolet
        colorSoftError = Color.DarkOliveGreen

        ' Initialize the thumbnail fade timers
        m_tmrToolTipFadeIn = New System.Windows.Forms.Timer()
        m_tmrToolTipFadeOut = New System.Windows.Forms.Timer()
        m_tmrToolTipFadeIn.Interval = 10
        m_tmrToolTipFadeOut.Interval = 5

        With mnuPopup
            .Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - .Width, Screen.PrimaryScreen.WorkingArea.Height - .Height)
        End With

        ' Show the thumbnail page on message delay timer
        tmrToolTipWait = New System.Windows.Forms.Timer
        ' Option_ToolTip_Delay is in seconds, e.g. 2 gives 2000 ms; the same delay drives the
        ' statistics timer.
        tmrToolTipWait.Interval = My.Settings.Option_ToolTip_Delay * 1000
        AddHandler tmrToolTipWait.Tick, AddressOf tmrToolTipWait_Tick

        ' Show the statistics when the mouse stays over the icon
        tmrHideMenuMouseHover = New System.Windows.Forms.Timer
        tmrHideMenuMouseHover.Interval = My.Settings.Option_ToolTip_Delay * 1000
        AddHandler tmrHideMenuMouseHover.Tick, AddressOf tmrHideMenuMouseHover_Tick

        ' Get all the bookmark collection directory names
        If Directory.Exists(GetDataDirectory()) Then

            strArray = Directory.GetDirectories(GetDataDirectory())
            For i = 0 To strArray.Length - 1

                strPKSDir = strArray(i)

                ' Only subdirectories containing Bookmarks_3.pkv count as collections.
                If Not File.Exists(String.Format("{0}\Bookmarks_3.pkv", strPKSDir)) Then Continue For

                ' to build the menu dynamically
                Try
                    ' Add a new directory name for the menu array
                    lngFavoriteDirs += 1
                    ' The array is resized to upper bound lngFavoriteDirs with its contents kept,
                    ' leaving index 0 empty.
                    ReDim Preserve mstrFavoriteDirs(lngFavoriteDirs)
                    mstrFavoriteDirs(lngFavoriteDirs) = String.Format("{0}\Bookmarks_3.pkv", strPKSDir)

                    mnufavoritedirs = New KryptonContextMenuItem(String.Format(CultureInfo.InvariantCulture, "Computer: {0}", Path.GetFileName(strPKSDir)))
                    With mnufavoritedirs
                        .AutoClose = False
                        .CheckOnClick = True
                        ' The Tag holds the full directory path, which PopulateMenu compares with
                        ' the data directory's subdirectories to find the selected collection.
                        .Tag = strPKSDir
                        AddHandler mnufavoritedirs.Click, AddressOf mnuControlFavorites_Click
                    End With

                    ' The first collection found starts selected and checked.
                    If lngFavoriteDirs = 1 Then
                        SelectedFavoriteDir = lngFavoriteDirs
                        mnufavoritedirs.Checked = True
                    End If

                    mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items.Add(mnufavoritedirs)

                Catch ex As FileNotFoundException
                    KryptonMessageBox.Show(LocalizedStrings.GetStringResource128(), LocalizedStrings.GetStringResource55(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
        End If

        ' Build the local bookmarks menu
        mnuCommandHeader = New KryptonContextMenuHeading(LocalizedStrings.GetStringResource75())
        mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items.Add(mnuCommandHeader)

        m_mnuLocalFavorites = New KryptonContextMenuItem(LocalizedStrings.GetStringResource75())

        With m_mnuLocalFavorites
            .AutoClose = True
            .CheckOnClick = True
            .Tag = "local"
            ' With no collection the local item starts out checked, so PopulateMenu loads the local bookmarks.
            .Checked = (lngFavoriteDirs = 0)
        End With
        mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items.Add(m_mnuLocalFavorites)

        If lngFavoriteDirs = 0 Then KryptonMessageBox.Show(LocalizedStrings.GetStringResource128(), LocalizedStrings.GetStringResource55(), MessageBoxButtons.OK, MessageBoxIcon.Error)

        ' Watch the drive the application runs from: the drive (C:\, or a mount point under Mono) whose
        ' name is the longest start of the program folder.
        DriveToWatch = (From d In DriveInfo.GetDrives() Where My.Application.Info.DirectoryPath.StartsWith(d.Name) Order By d.Name.Length Descending Select d.Name).First

        ' Initialize the menu fade timers
        m_tmrMenuPopupFadeIn = New System.Windows.Forms.Timer()
        ' PopulateMenu below starts the fade-out timer, so both menu fade timers must exist before
        ' it runs.
        m_tmrMenuPopupFadeIn.Interval = 5

        m_tmrMenuPopupFadeOut = New System.Windows.Forms.Timer()
        m_tmrMenuPopupFadeOut.Interval = 5

        m_HookKeyboard.Start(True)
        m_HookMouse.Start(True)

        PopulateMenu(CType(My.Settings.Option_Display_View, DisplayView), True)
        ' Archived pages are used when no network is available at startup.
        UseArchivedPages = Not My.Computer.Network.IsAvailable
        ReduceMemory()
    End Sub

    ''' <summary>
    ''' Opens bookmarks by key. Outside the archived view a folder key opens every bookmark of the
    ''' folder through the folder row's child rows and a bookmark key opens that one; in the
    ''' archived view each key's archived page is extracted and opened.
    ''' </summary>
    Private Sub OpenBookmarks(ByVal lstKeys As List(Of String))
        ' ========================================================================================================
        ' = Opens the bookmarks in the browser or their archived pages
        ' ========================================================================================================
        Dim drBookmark As peek_bookmarksRow
        Dim drsBookmarks() As peek_bookmarksRow
        Dim lstBookmarks As New List(Of peek_bookmarksRow)
        Dim drFolder As peek_foldersRow
        Dim tsStart As TimeSpan
        Dim strFileName As String
        Dim strArchiveFile As String

        For Each strKey As String In lstKeys
            If Not mForm_ViewMenu.mnuViewArchived.Checked Then
                If strKey.StartsWith("folderid:") Then
                    drFolder = BLL.BookmarkDB.GetFolderByKey(strKey)
                    drsBookmarks = drFolder.Getpeek_bookmarksRows()
                    For Each drBookmark In drsBookmarks
                        lstBookmarks.Add(drBookmark)
                    Next
                Else
                    drBookmark = BLL.BookmarkDB.GetBookmarkByKey(strKey)
                    lstBookmarks.Add(drBookmark)
                End If

                For Each drBookmark In lstBookmarks
                    With drBookmark
                        ' Opening clears the row's is_updated flag in the dataset.
                        If .is_updated Then .is_updated = False
                    End With

                    If drBookmark.url.StartsWith("file:///") Then
                        strFileName = drBookmark.url.Replace("file:///", String.Empty).Replace("/", "\")
                        If File.Exists(strFileName) Then
                            ShellOpen(strFileName)
                        Else
                            KryptonMessageBox.Show(String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource125(), Environment.NewLine, strFileName), _
                                                   LocalizedStrings.GetStringResource56(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    ElseIf IsWebAddress(drBookmark.url) Then
                        ShellOpen(drBookmark.url)
                    End If

                    ' Wait a second before opening the next page
                    tsStart = Now.TimeOfDay
                    ' Waits just over a second between pages, measured on TimeOfDay, while
                    ' DoEvents keeps the UI running.
                    While Not (Math.Abs(tsStart.Subtract(Now.TimeOfDay).TotalSeconds) > 1)
                        Application.DoEvents()
                    End While
                Next
            Else
                drBookmark = BLL.BookmarkDB.GetBookmarkByKey(strKey)
                If Not String.IsNullOrEmpty(drBookmark.MHTLMFilename(False)) Then
                    ' Substring(3) drops the first three characters of the stored file name before
                    ' it is matched against the archive of the selected collection.
                    strArchiveFile = ExtractArchiveFile(drBookmark.MHTLMFilename(False).Substring(3), SelectedFavoriteDir)
                    ShellOpen(strArchiveFile)
                Else
                    KryptonMessageBox.Show(LocalizedStrings.GetStringResource126(), LocalizedStrings.GetStringResource134(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the whole bookmark menu for enmView. A checked collection item means: close the
    ''' database, extract that collection's Bookmarks.db to TEMP, load it and rebuild with the
    ''' directory name as computer name; otherwise the local database under the user's application
    ''' data folder is loaded and the machine name is used. Each view also sets its balloon text and
    ''' tray icon.
    ''' </summary>
    Private Sub PopulateMenu(ByVal enmView As DisplayView, ByVal blnShowBalloon As Boolean)
        ' ========================================================================================================
        ' = Routine to populate the menu display
        ' ========================================================================================================
        Dim strItem As String = String.Empty
        Dim tmiItem As KryptonContextMenuItemBase
        Dim strTitle As String
        Dim strMessage As String

        Me.icoNotify.Icon = LocalizedStrings.GetIconResource70()

        ' The rebuild methods find folders among existing items and add to them, so the strip is
        ' cleared before any rebuild starts.
        mForm_ViewMenu.Cursor = Cursors.WaitCursor

        ' Close the menus while repopulating them
        mForm_ViewMenu.mnuBookmarks.Items.Clear()
        mForm_ViewMenu.mnuBookmarks.Close()
        mForm_ViewMenu.mnuFound.Close()
        mForm_ViewMenu.mnuMessages.Close()

        ' Starting the fade-out hides a visible menu while it is rebuilt.
        Me.m_tmrMenuPopupFadeOut.Start()

        If Not m_mnuLocalFavorites.Checked Then
            ' Find the selected bookmark collection
            For Each tmiItem In mForm_ViewMenu.mnuViewThumbnailFavoriteDirs.Items
                If TypeOf tmiItem Is KryptonContextMenuItem AndAlso DirectCast(tmiItem, KryptonContextMenuItem).Checked Then
                    strItem = tmiItem.Tag.ToString
                    Exit For
                End If
            Next

            ' The checked item's Tag is matched against each data subdirectory path, while the
            ' archive is read through SelectedFavoriteDir, which the collection click handler
            ' keeps in step with the checked item.
            For Each strPKSDir As String In Directory.GetDirectories(GetDataDirectory())
                If strItem = strPKSDir Then
                    If File.Exists(String.Format(CultureInfo.InvariantCulture, "{0}\Bookmarks_3.pkv", strPKSDir)) Then
                        mForm_ViewMenu.mnuBookmarks.SuspendLayout()
                        ' The directory name becomes mstrCacheName and serves as the computer name
                        ' in every rebuild filter.
                        mstrCacheName = Path.GetFileName(strPKSDir)
                        mForm_ViewMenu.mnuBookmarks.Items.Clear()

                        ' Load the bookmarks of the collection
                        BLL.BookmarkDB.PeekABooDBClose()
                        ' The collection's database is the temp copy of its Bookmarks.db entry; if
                        ' extraction fails this is an empty string.
                        DAL.BookMarkDB.DBFileName = ExtractArchiveFile("Bookmarks.db", SelectedFavoriteDir)
                        BLL.BookmarkDB.LoadBookmarks(False)

                        Select Case enmView
                            Case DisplayView.Folders
                                Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource95(), Environment.NewLine)
                                RebuildFolderMenu(mstrCacheName)
                                Me.icoNotify.Icon = LocalizedStrings.GetIconResource12()
                            Case DisplayView.WebSites
                                Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource97(), Environment.NewLine)
                                RebuildMenuByWebSite(mstrCacheName)
                                Me.icoNotify.Icon = LocalizedStrings.GetIconResource18()
                            Case DisplayView.Alphabetical
                                Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource94(), Environment.NewLine)
                                RebuildFilteredMenu(mstrCacheName)
                                Me.icoNotify.Icon = LocalizedStrings.GetIconResource8()
                            Case DisplayView.Tags
                                Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource96(), Environment.NewLine)
                                RebuildMenuByTag(mstrCacheName)
                                Me.icoNotify.Icon = LocalizedStrings.GetIconResource14()
                        End Select
                        mForm_ViewMenu.mnuBookmarks.ResumeLayout()
                    End If
                End If
            Next
        Else
            ' recent marks the local database; the rebuilds then use plain tooltips and right
            ' clicks show no thumbnail.
            mstrCacheName = "recent"

            ' Load the local bookmarks
            BLL.BookmarkDB.PeekABooDBClose()
            ' The application data folder for the product is created if missing before
            ' DatabaseVerify checks the database file in it.
            Directory.CreateDirectory(String.Format("{0}\{1}", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName))
            DAL.BookMarkDB.DBFileName = String.Format("{0}\{1}\Bookmarks.db", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            DAL.BookMarkDB.DatabaseVerify()

            mForm_ViewMenu.Cursor = Cursors.WaitCursor
            BLL.BookmarkDB.LoadBookmarks(True)

            mForm_ViewMenu.mnuBookmarks.SuspendLayout()
            Select Case enmView
                Case DisplayView.Folders
                    Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource99(), Environment.NewLine)
                    RebuildFolderMenu(My.Computer.Name)
                    Me.icoNotify.Icon = LocalizedStrings.GetIconResource12()
                Case DisplayView.WebSites
                    Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource100(), Environment.NewLine)
                    RebuildMenuByWebSite(My.Computer.Name)
                    Me.icoNotify.Icon = LocalizedStrings.GetIconResource18()
                Case DisplayView.Alphabetical
                    Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource98(), Environment.NewLine)
                    RebuildFilteredMenu(My.Computer.Name)
                    Me.icoNotify.Icon = LocalizedStrings.GetIconResource8()
                Case DisplayView.Tags
                    Me.icoNotify.BalloonTipText = String.Format(CultureInfo.InvariantCulture, LocalizedStrings.GetStringResource96(), Environment.NewLine)
                    RebuildMenuByTag(My.Computer.Name)
                    Me.icoNotify.Icon = LocalizedStrings.GetIconResource14()
            End Select
            mForm_ViewMenu.mnuBookmarks.ResumeLayout()
        End If

        ' Count the bookmarks in the system
        SetGlobalMenuCounts()
        ' An empty Text leaves the tray icon without a hover tooltip.
        Me.icoNotify.Text = String.Empty

        ' Show the bookmark counts
        If blnShowBalloon Then
            strTitle = String.Format(CultureInfo.InvariantCulture, "{0} {1}", My.Application.Info.Title, _
                                     String.Format(CultureInfo.InvariantCulture, "v{0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build))
            ' Counts are padded to three characters, e.g. 7 becomes two spaces and 7, and the
            ' first value is the sum of the Unvisited, Visited and Archived counts.
            strMessage = String.Format(LocalizedStrings.GetStringResource133(), (lngCount_Unvisited + lngCount_Visited + lngCount_Archived).ToString.PadLeft(3), Environment.NewLine, _
                                       lngCount_UnvisitedUpdated.ToString.PadLeft(3), lngCount_UnvisitedDuplicate.ToString.PadLeft(3), lngCount_UpdatedUnvisited.ToString.PadLeft(3), _
                                       lngCount_Favorites.ToString.PadLeft(3), lngCount_RecentlyVisited.ToString.PadLeft(3), lngCount_RecentlyAdded.ToString.PadLeft(3), _
                                       lngCount_Unvisited.ToString.PadLeft(3), lngCount_Visited.ToString.PadLeft(3), lngCount_Archived.ToString.PadLeft(3))
            Me.icoNotify.ShowBalloonTip(10, strTitle, strMessage, ToolTipIcon.Info)
        End If

        mForm_ViewMenu.Cursor = Cursors.Default

        ReduceMemory()

    End Sub

#End Region

#Region " Bookmark Count "

    ''' <summary>
    ''' Runs after each rebuild. The counts for types 0, 1 and 2 and for the special types 5, 6 and
    ''' 7 use BLL.BookmarkDB.Count on bookmark_type alone; the updated, duplicate and visited counts
    ''' also apply the view's type filter.
    ''' </summary>
    Private Sub SetGlobalMenuCounts()
        ' ========================================================================================================
        ' = Count the bookmarks of each kind
        ' ========================================================================================================
        Dim strFilter As String = String.Format("bookmark_type IN ({0},{1},{2})", If(mForm_ViewMenu.mnuViewLocal.Checked, 0, -1), _
                                                If(mForm_ViewMenu.mnuViewFavorites.Checked, 1, -1), If(mForm_ViewMenu.mnuViewNetwork.Checked, 2, -1))

        lngCount_Unvisited = BLL.BookmarkDB.Count("bookmark_type", 0)
        lngCount_Visited = BLL.BookmarkDB.Count("bookmark_type", 1)
        lngCount_Archived = BLL.BookmarkDB.Count("bookmark_type", 2)

        ' The filter is extended with a condition, e.g. bookmark_type IN (0,1,-1) AND is_updated.
        lngCount_UnvisitedUpdated = BLL.BookmarkDB.Count(strFilter & " AND is_updated", True)
        lngCount_UnvisitedDuplicate = BLL.BookmarkDB.CountDuplicates(strFilter)

        lngCount_UpdatedUnvisited = BLL.BookmarkDB.Count(strFilter & " AND (count_visited > 0)", True)

        lngCount_Favorites = BLL.BookmarkDB.Count("bookmark_type", 7)
        lngCount_RecentlyVisited = BLL.BookmarkDB.Count("bookmark_type", 6)
        lngCount_RecentlyAdded = BLL.BookmarkDB.Count("bookmark_type", 5)
    End Sub

#End Region

#Region " Menu Panel Events "

    ''' <summary>
    ''' When the thumbnail view asks to close, it fades out rather than closing at once.
    ''' </summary>
    Private Sub mForm_FoundMenu_CloseParent(ByVal sender As Object, ByVal e As EventArgs)
        Me.m_tmrToolTipFadeOut.Start()
    End Sub

    ''' <summary>
    ''' Runs every command from the menu panel and the thumbnail view, keyed by e.Title with
    ''' e.Description as argument, and saves the settings after any command.
    ''' </summary>
    Private Sub mForm_ViewMenu_ItemSelected(ByVal sender As Object, ByVal e As LabelPair)
        ' ========================================================================================================
        ' = Handles the commands of the menu panel
        ' ========================================================================================================
        Dim frmAboutBox As frmAbout

        Select Case e.Title
            Case "Exit"
                ExitApplication()

            Case "Theme"
                Select Case e.Description
                    ' Each theme stores its number in Option_Theme, e.g. Office2007Blue stores 2,
                    ' and initializePeekABoo casts that number back to the palette on the next
                    ' start.
                    Case "Office2010Blue"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                        My.Settings.Option_Theme = 5
                    Case "Office2010Silver"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
                        My.Settings.Option_Theme = 6
                    Case "Office2010Black"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2010Black
                        My.Settings.Option_Theme = 7
                    Case "Office2007Blue"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2007Blue
                        My.Settings.Option_Theme = 2
                    Case "Office2007Silver"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2007Silver
                        My.Settings.Option_Theme = 3
                    Case "Office2007Black"
                        KryManager.GlobalPaletteMode = PaletteModeManager.Office2007Black
                        My.Settings.Option_Theme = 4
                    Case "Office2003"
                        KryManager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                        My.Settings.Option_Theme = 1
                    Case "System"
                        KryManager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                        My.Settings.Option_Theme = 0
                    Case "SparkleBlue"
                        KryManager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
                        My.Settings.Option_Theme = 8
                    Case "SparkleOrange"
                        KryManager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
                        My.Settings.Option_Theme = 9
                    Case "SparklePurple"
                        KryManager.GlobalPaletteMode = PaletteModeManager.SparklePurple
                        My.Settings.Option_Theme = 10
                End Select

            Case "Thumbnail"
                Select Case e.Description
                    ' The numbers stored here are the cases GetThumbnailSize reads: Large 0,
                    ' Medium 1, Small 2.
                    Case "Large"
                        My.Settings.Option_Thumbnail_View = 0
                    Case "Medium"
                        My.Settings.Option_Thumbnail_View = 1
                    Case "Small"
                        My.Settings.Option_Thumbnail_View = 2
                End Select

            Case "Display"
                Select Case e.Description
                    Case "Folders"
                        ' Display commands save the view and rebuild at once, without the
                        ' statistics balloon.
                        My.Settings.Option_Display_View = DisplayView.Folders
                        PopulateMenu(DisplayView.Folders, False)
                    Case "Alphabetical"
                        My.Settings.Option_Display_View = DisplayView.Alphabetical
                        PopulateMenu(DisplayView.Alphabetical, False)
                    Case "WebSites"
                        My.Settings.Option_Display_View = DisplayView.WebSites
                        PopulateMenu(DisplayView.WebSites, False)
                    Case "Tags"
                        My.Settings.Option_Display_View = DisplayView.Tags
                        PopulateMenu(DisplayView.Tags, False)
                End Select

            Case "Refresh"
                PopulateMenu(CType(My.Settings.Option_Display_View, DisplayView), False)

            Case "Archived"
                ' The flag follows the check item and reaches the panel the next time the menu is
                ' shown.
                UseArchivedPages = mForm_ViewMenu.mnuViewArchived.Checked

            Case "Close"
                Me.m_tmrMenuPopupFadeOut.Start()
                Me.m_tmrToolTipFadeOut.Start()
                ReduceMemory()

            Case "About"
                frmAboutBox = New frmAbout
                frmAboutBox.LicenseType = "Standard"
                frmAboutBox.Show(Me)
                Me.m_tmrMenuPopupFadeOut.Start()
                Me.m_tmrToolTipFadeOut.Start()

            Case "Hide"
                Me.m_tmrToolTipFadeOut.Start()
                Me.m_tmrMenuPopupFadeOut.Start()

            Case "Language"
                Select Case e.Description
                    ' default changes nothing and is not stored, so the last saved language stays
                    ' in effect for the next start.
                    Case "default"
                    Case Else
                        My.Settings.Option_Language = e.Description
                        ' The new culture is set for formatting on this thread and for the
                        ' localized resources, and saved at once.
                        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(My.Settings.Option_Language.ToLower)
                        LocalizedStrings.SetCulture(New CultureInfo(My.Settings.Option_Language.ToLower))
                        My.Settings.Save()
                End Select
        End Select

        ' Exit also arrives here after ExitApplication has already saved the settings and
        ' requested exit.
        My.Settings.Save()
    End Sub

    Private Sub ReduceMemory()
        ' ========================================================================================================
        ' = Trims the working set of the application
        ' ========================================================================================================
        Try
            ' Assigning MaxWorkingSet its own value hands the current working-set limits back to
            ' the operating system, followed by a collection of generation 0 only; any exception
            ' from either is ignored.
            Dim prcCurrent As Process = Process.GetCurrentProcess()
            prcCurrent.MaxWorkingSet = prcCurrent.MaxWorkingSet
            prcCurrent.Dispose()
            GC.Collect(0)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Return value of favorite directory "
    ''' <summary>
    ''' Archive paths of the collections, filled from index 1 by initializePeekABoo and indexed by
    ''' SelectedFavoriteDir.
    ''' </summary>
    Private mstrFavoriteDirs() As String
    ''' <summary>
    ''' recent for the local database, otherwise the collection's directory name, used as the
    ''' computer name in the rebuild filters.
    ''' </summary>
    Private mstrCacheName As String
    ''' <summary>
    ''' State colours assigned in initializePeekABoo and applied by the bookmark overload of
    ''' AddBookmarkToMenu.
    ''' </summary>
    Private colorError As Color
    Private colorSecure As Color
    Private colorSoftError As Color
    Private colorUpdated As Color

    ''' <summary>
    ''' Width to which folder captions are padded; bookmark captions use 20 less.
    ''' </summary>
    Private Property BreakLength() As Integer
        Get
            Return m_intBreakLength
        End Get
        Set(ByVal value As Integer)
            m_intBreakLength = value
        End Set
    End Property

    ''' <summary>
    ''' Get or Set the index of the selected bookmark collection.
    ''' </summary>
    Public Property SelectedFavoriteDir() As Integer
        Get
            Return mintSelectedFavoriteDir
        End Get
        Set(ByVal value As Integer)
            mintSelectedFavoriteDir = value
        End Set
    End Property
    ''' <summary>
    ''' 0 until initializePeekABoo finds a collection or a collection item is clicked.
    ''' </summary>
    Private mintSelectedFavoriteDir As Integer

    ''' <summary>
    ''' Collections are subdirectories of this folder: a fixed folder while a debugger is attached,
    ''' otherwise the program's own folder.
    ''' </summary>
    Friend Function GetDataDirectory() As String
        If Debugger.IsAttached Then
            Return "C:\Data"
        End If
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>
    ''' Set at startup from network availability and by the Archived command; read each time the
    ''' panel is shown.
    ''' </summary>
    Private Property UseArchivedPages() As Boolean
        Get
            Return m_blnUseArchivedPages
        End Get
        Set(ByVal value As Boolean)
            m_blnUseArchivedPages = value
        End Set
    End Property
#End Region

#Region " Tool Tip Timers "

    ''' <summary>
    ''' One-shot: the timer stops itself, and the balloon appears only when the cursor is less than
    ''' 10 pixels from leftClickPoint on each axis. With the stored point at 500, 800, a cursor at
    ''' 509, 791 shows it; one at 510, 800 does not.
    ''' </summary>
    Private Sub tmrHideMenuMouseHover_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' ========================================================================================================
        ' = Shows the bookmark statistics when the mouse stays over the icon
        ' ========================================================================================================
        Dim strTitle As String
        Dim strMessage As String

        tmrHideMenuMouseHover.Stop()
        Dim pntCursor As Point = Cursor.Position

        If pntCursor.X + 10 > leftClickPoint.X AndAlso pntCursor.X - 10 < leftClickPoint.X AndAlso pntCursor.Y + 10 > leftClickPoint.Y AndAlso pntCursor.Y - 10 < leftClickPoint.Y Then
            strTitle = String.Format(CultureInfo.InvariantCulture, "{0} {1}", My.Application.Info.Title, _
                                     String.Format(CultureInfo.InvariantCulture, "v{0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build))
            strMessage = String.Format(LocalizedStrings.GetStringResource133(), (lngCount_Unvisited + lngCount_Visited + lngCount_Archived).ToString.PadLeft(3), Environment.NewLine, _
                                       lngCount_UnvisitedUpdated.ToString.PadLeft(3), lngCount_UnvisitedDuplicate.ToString.PadLeft(3), lngCount_UpdatedUnvisited.ToString.PadLeft(3), _
                                       lngCount_Favorites.ToString.PadLeft(3), lngCount_RecentlyVisited.ToString.PadLeft(3), lngCount_RecentlyAdded.ToString.PadLeft(3), _
                                       lngCount_Unvisited.ToString.PadLeft(3), lngCount_Visited.ToString.PadLeft(3), lngCount_Archived.ToString.PadLeft(3))
            Me.icoNotify.ShowBalloonTip(10, strTitle, strMessage, ToolTipIcon.Info)
        End If

        pntCursor = Nothing
    End Sub

    ''' <summary>
    ''' One-shot: sizes the thumbnail popup from the setting, places it 30 pixels from the left with
    ''' its bottom 10 pixels above the working area's bottom, loads the key held in the timer's Tag
    ''' and fades in. With the medium height 376 and a working area 1040 high, the top is 1040 - 386
    ''' = 654.
    ''' </summary>
    Private Sub tmrToolTipWait_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' ========================================================================================================
        ' = Shows the thumbnail of the bookmark
        ' ========================================================================================================
        Dim intLeft As Integer
        Dim intTop As Integer

        tmrToolTipWait.Stop()

        With mForm_FoundMenu
            mnuToolTip.Size = GetThumbnailSize()
            mForm_FoundMenu.Invalidate()
            intLeft = 30
            intTop = Screen.PrimaryScreen.WorkingArea.Height - (mnuToolTip.Height + 10)
            .LoadBookmark(tmrToolTipWait.Tag.ToString)
            .RefreshView()
        End With

        With mnuToolTip
            .Show(New Point(intLeft, intTop))
            Me.m_tmrToolTipFadeIn.Start()
        End With
    End Sub

    ''' <summary>
    ''' Only bookmark keys are handled, and only while a collection is loaded. A thumbnail page not
    ''' yet under TEMP is extracted once and its temp path written back into the row, so later
    ''' hovers skip the extraction.
    ''' </summary>
    Private Sub ShowBookmarkThumbnail(ByVal strKey As String)
        ' ========================================================================================================
        ' = Prepares the thumbnail of the bookmark and starts the timer that shows it
        ' ========================================================================================================
        Dim drBookmark As peek_bookmarksRow

        If strKey.StartsWith("bookmarkid:") Then
            drBookmark = BLL.BookmarkDB.GetBookmarkByKey(strKey)

            If Not m_mnuLocalFavorites.Checked Then
                ' Extract the thumbnail page from the archive
                If Not drBookmark.HTMLImagePage(False).StartsWith(Environment.GetEnvironmentVariable("TEMP")) AndAlso Not String.IsNullOrEmpty(drBookmark.HTMLImagePage(False)) Then
                    ' The stored path loses its first three characters and has its slashes turned
                    ' into backslashes before it is matched against the archive.
                    drBookmark.HTMLImagePage(False) = ExtractArchiveFile(drBookmark.HTMLImagePage(False).Substring(3).Replace("/", "\"), SelectedFavoriteDir)
                End If

                ' When Menu is Nothing the thumbnail appears after 5 ms; otherwise after the
                ' configured delay, and a thumbnail already visible is reloaded in place instead
                ' of waiting.
                If Menu Is Nothing Then
                    tmrToolTipWait.Interval = 5
                    tmrToolTipWait.Tag = strKey
                    tmrToolTipWait.Start()
                Else
                    tmrToolTipWait.Interval = My.Settings.Option_ToolTip_Delay * 1000
                    If mnuToolTip.Visible Then
                        mForm_FoundMenu.LoadBookmark(strKey)
                        mForm_FoundMenu.RefreshView()
                    Else
                        tmrToolTipWait.Tag = strKey
                        tmrToolTipWait.Start()
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region " Drive Detection Events "

    Private Sub m_DriveDetector_DeviceArrived(ByVal sender As Object, ByVal e As DriveDetectorEventArgs) Handles m_DriveDetector.DeviceArrived
    End Sub

    ''' <summary>
    ''' Exits when the removed drive's name equals the drive the program runs from; the string
    ''' comparison is exact and case-sensitive.
    ''' </summary>
    Private Sub m_DriveDetector_DeviceRemoved(ByVal sender As Object, ByVal e As DriveDetectorEventArgs) Handles m_DriveDetector.DeviceRemoved
        ' Close the application when its drive is removed
        If DriveToWatch = e.Drive Then
            ExitApplication()
        End If
    End Sub

    ''' <summary>
    ''' The same check runs on the removal query, so the application is closed before the drive goes
    ''' away.
    ''' </summary>
    Private Sub m_DriveDetector_QueryRemove(ByVal sender As Object, ByVal e As DriveDetectorEventArgs) Handles m_DriveDetector.QueryRemove
        ' Close the application before its drive is removed
        If DriveToWatch = e.Drive Then
            ExitApplication()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Signature used with Me.Invoke in mnuMenu_MouseEnter to call ShowBookmarkThumbnail with a
    ''' key.
    ''' </summary>
    Public Delegate Sub OpenBookmarkDelegate(ByVal strKey As String)

End Class
