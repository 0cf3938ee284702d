' Partial main-form code that carries user options between the saved settings and the form's
' ribbon buttons, menus, grid columns and panels, and searches the page shown in the embedded
' browser. OptionsUpdate reloads the settings through UpdateFolderViewDisplay, which sets the
' controls from them and calls ApplyThumbnailView and ApplyDisplayView. It then applies the theme,
' rebuilds the folder view when its grouping changed, and writes or removes the logon start entry
' in the registry. Option_Closing runs the other way, reading the controls back into the same
' settings before saving. Several options are bit masks or small integer codes, so the loading and
' saving paths must agree on them.
#Region "Imports"

Imports System.Collections.Specialized
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit

#End Region ' Imports

Namespace Forms

Partial Public Class frmMain
    Inherits KryptonForm

#Region "Members"

    ''' <summary>
    ''' Search text of the previous ListPageFind call, used to tell a new search from a repeat of
    ''' the last one.
    ''' </summary>
    Private _lastSearchText As String

    ''' <summary>
    ''' The registry key, under the current user, of the programs Windows starts at logon, and the
    ''' command kept there for this program.
    ''' </summary>
    Private Const STARTUP_SUBKEY As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    ''' <summary>
    ''' {0} takes the executable path; the quotes keep a path containing spaces together as one
    ''' command.
    ''' </summary>
    Private Const StartUpParameters As String = """{0}"""

#End Region ' Members

#Region "Dll Imports"

#End Region ' Dll Imports

#Region " Options Update Display to user "

    ''' <summary>
    ''' Applies the saved options to the form.
    ''' </summary>
    ''' <param name="sender">Sender of Call</param>
    ''' <param name="e">EventArgs</param>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Private Sub OptionsUpdate(ByVal sender As Object, ByVal e As EventArgs)
        ' This runs first because it reloads the settings from storage, so the theme, folder view
        ' and startup steps below read the reloaded values.
        UpdateFolderViewDisplay(CType(My.Settings.Option_Folder_View, Defaults.FolderGrouping))
        ' Theme codes 0 to 10 match the theme gallery's indexes, which Option_Closing saves back;
        ' any other code falls back to Office 2010 blue here.
        Select Case My.Settings.Option_Theme
            Case 0
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
            Case 1
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
            Case 2
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Black
            Case 3
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Blue
            Case 4
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Silver
            Case 5
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Black
            Case 6
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
            Case 7
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
            Case 8
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparklePurple
            Case 9
                ThemeManager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
            Case 10
                ThemeManager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem

            Case Else
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
        End Select

        ApplyTheme()

        ' _lastFolderView remembers the grouping last built, so the folder view is rebuilt only
        ' when the saved grouping differs; a last value of 1 and a setting of 1 skip the rebuild.
        If _lastFolderView <> My.Settings.Option_Folder_View Then
            _lastFolderView = My.Settings.Option_Folder_View
            RefreshFolderView(CType(My.Settings.Option_Folder_View, Defaults.FolderGrouping), False)
        End If

        Dim rkSubKey As RegistryKey = Nothing

        ' The demand stands outside the Try, so a refusal leaves the method here, before the
        ' registry or the search list below is touched.
        Dim permission As New RegistryPermission(RegistryPermissionAccess.AllAccess, STARTUP_SUBKEY)
        permission.Demand()

        Try
            ' The key is opened writable. If the Run key is missing, OpenSubKey gives Nothing, the
            ' SetValue or DeleteValue call then throws, and the empty Catch absorbs the exception.
            rkSubKey = My.Computer.Registry.CurrentUser.OpenSubKey(STARTUP_SUBKEY, True)
            If My.Settings.Option_Start_On_Windows_Startup Then
                ' The value name is the assembly name, so each toggle of start-on-logon overwrites
                ' or removes the same single entry.
                rkSubKey.SetValue(My.Application.Info.AssemblyName, String.Format(StartUpParameters, Application.ExecutablePath.ToString))
            Else
                ' False keeps the delete silent when no entry exists, so turning the option off
                ' twice does not throw.
                rkSubKey.DeleteValue(My.Application.Info.AssemblyName, False)
            End If
        Catch ex As Exception

            ' Any permission problems are a user issue and shouldn't cause Peek-A-Boo to error
        Finally
            ' Closing in Finally releases the key handle whether the write succeeded or threw.
            If rkSubKey IsNot Nothing Then rkSubKey.Close()
            rkSubKey = Nothing
        End Try

        ' Clearing before adding stops the combo box from holding each saved search twice, because
        ' UpdateFolderViewDisplay has already filled it.
        If Not My.Settings.Search_String_List Is Nothing Then
            _searchComboBox.Items.Clear()
            Dim searchText As String
            For Each searchText In My.Settings.Search_String_List
                _searchComboBox.Items.Add(searchText)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets the option controls from the saved settings; the parameter only chooses which set of
    ''' grouping buttons is checked.
    ''' </summary>
    Private Sub UpdateFolderViewDisplay(ByVal e As Defaults.FolderGrouping)
        ' Reload discards unsaved in-memory changes, so everything below shows the values last
        ' saved.
        My.Settings.Reload()

        ApplyThumbnailView()

        ' All eight grouping buttons are cleared first, so only the ones the Select Case below
        ' picks stay checked; a grouping that matches no case leaves none of them checked.
        _viewByFolderButton.Checked = False
        _viewByAtoZButton.Checked = False
        _viewByWebSiteButton.Checked = False
        _viewByTagsButton.Checked = False
        _favoriteSortByFolderButton.Checked = False
        _favoriteSortByWebSiteButton.Checked = False
        _favoriteSortByAtoZButton.Checked = False
        _favoriteSortByTagsButton.Checked = False

        ' Browser filter
        If My.Settings.Option_Browser_Filter = 0 Then
            ' A value of zero, meaning no browser, becomes 7, meaning all three, so the filter
            ' never starts empty; Option_Closing stores 0 when every browser button is off.
            My.Settings.Option_Browser_Filter = 7
        End If

        ' The bits are 1 for Internet Explorer, 2 for Firefox and 4 for Chrome, and each bit
        ' drives one ribbon button and one menu item. For example, 5 checks Internet Explorer and
        ' Chrome and leaves Firefox off.
        _ieOptionsButton.Checked = (My.Settings.Option_Browser_Filter And 1) <> 0
        _viewIeMenuItem.Checked = (My.Settings.Option_Browser_Filter And 1) <> 0

        _firefoxOptionsButton.Checked = (My.Settings.Option_Browser_Filter And 2) <> 0
        _viewFirefoxMenuItem.Checked = (My.Settings.Option_Browser_Filter And 2) <> 0

        _chromeOptionsButton.Checked = (My.Settings.Option_Browser_Filter And 4) <> 0
        _viewChromeMenuItem.Checked = (My.Settings.Option_Browser_Filter And 4) <> 0

        ' Folder Viewby
        Select Case e
            ' Each grouping checks one view-by button, one favorites sort button and one radio
            ' button; Option_Closing saves the grouping from the favorites sort buttons.
            Case Defaults.FolderGrouping.List
                _viewByFolderButton.Checked = True
                _favoriteSortByFolderButton.Checked = True
                _sortByFolderRadioButton.Checked = True
            Case Defaults.FolderGrouping.Thumbnail
                _viewByWebSiteButton.Checked = True
                _favoriteSortByWebSiteButton.Checked = True
                _sortBySiteNameRadioButton.Checked = True
            Case Defaults.FolderGrouping.Icon
                _viewByAtoZButton.Checked = True
                _favoriteSortByAtoZButton.Checked = True
                _sortByAtoZRadioButton.Checked = True
            Case Defaults.FolderGrouping.Detail
                _viewByTagsButton.Checked = True
                _favoriteSortByTagsButton.Checked = True
                _sortByTagsRadioButton.Checked = True
        End Select

        ' Repeats the theme codes used in OptionsUpdate and also moves the gallery selection; an
        ' unknown code selects index 0 here.
        Select Case My.Settings.Option_Theme
            Case 0
                _themeRibbonGroupGallery.SelectedIndex = 0
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
            Case 1
                _themeRibbonGroupGallery.SelectedIndex = 1
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
            Case 2
                _themeRibbonGroupGallery.SelectedIndex = 2
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2010Black
            Case 3
                _themeRibbonGroupGallery.SelectedIndex = 3
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Blue
            Case 4
                _themeRibbonGroupGallery.SelectedIndex = 4
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Silver
            Case 5
                _themeRibbonGroupGallery.SelectedIndex = 5
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Black
            Case 6
                _themeRibbonGroupGallery.SelectedIndex = 6
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
            Case 7
                _themeRibbonGroupGallery.SelectedIndex = 7
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
            Case 8
                _themeRibbonGroupGallery.SelectedIndex = 8
                ThemeManager.GlobalPaletteMode = PaletteModeManager.SparklePurple
            Case 9
                _themeRibbonGroupGallery.SelectedIndex = 9
                ThemeManager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
            Case 10
                _themeRibbonGroupGallery.SelectedIndex = 10
                ThemeManager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                ' Only this code sets a palette object, _office2003Palette, in addition to the
                ' mode.
                ThemeManager.GlobalPalette = _office2003Palette
            Case Else
                _themeRibbonGroupGallery.SelectedIndex = 0
                ThemeManager.GlobalPaletteMode = PaletteModeManager.Office2007Blue
        End Select
        ApplyTheme()

        ' Code 0, the image preview, is not set here; Option_Closing stores 0 when
        ' _previewByImageRadioButton is checked.
        _previewByWebArchiveRadioButton.Checked = My.Settings.Option_View_By_Type = 1
        _previewByUrlRadioButton.Checked = My.Settings.Option_View_By_Type = 2

        ' The widths come from the comma list that Option_Closing writes, with one entry per
        ' column from index 0 and a trailing comma that leaves an empty last element.
        Dim ListColumn() As String = My.Settings.Option_Column_List_Widths.Split(","c)
        ' Column 0 and the last column are never shown, hidden or resized by this loop.
        For Count As Integer = 1 To _linksDataGridView.ColumnCount - 2
            ' Bit Count of the mask shows column Count. For example, Count 3 tests 2^3 = 8, so a
            ' mask of 10 shows columns 1 and 3; the context menu item with the same index mirrors
            ' the column.
            _linksDataGridView.Columns(Count).Visible = (My.Settings.Option_Column_List_Display And Math.Pow(2, Count)) <> 0
            CType(_columnsContextMenu.Items(Count), ToolStripMenuItem).Checked = (My.Settings.Option_Column_List_Display And Math.Pow(2, Count)) <> 0
            ' A width is used only when it is present, numeric and not zero, so the empty trailing
            ' element or a short list keeps the grid's current width.
            If ListColumn.Length > Count AndAlso IsNumeric(ListColumn(Count)) AndAlso Integer.Parse(ListColumn(Count)) <> 0 Then
                _linksDataGridView.Columns(Count).Width = Integer.Parse(ListColumn(Count))
            End If
            ' Columns 0 and 1 are held at 20 pixels wide; whenever column 1 has any other width,
            ' the four leading columns return to 20, 20, 180 and 120.
            If Not _linksDataGridView.Columns(1).Width = 20 Then
                _linksDataGridView.Columns(0).Width = 20
                _linksDataGridView.Columns(1).Width = 20
                _linksDataGridView.Columns(2).Width = 180
                _linksDataGridView.Columns(3).Width = 120
            End If
        Next Count

        ' The search default bits are 1 match case, 2 whole word, 4 title, 8 HTML, 16 notes and 32
        ' regular expressions. For example, 6 checks whole word and title.
        _searchCaseCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 1)
        _searchWholeWordCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 2)
        _searchTitleCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 4)
        _searchHtmlCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 8)
        _searchNotesCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 16)
        _useRegExCheckBox.Checked = CBool(My.Settings.Option_Default_Search_Settings And 32)

        ' Preview Default Layout
        Select Case My.Settings.Option_Preview_View
            ' The chosen layout is the one button set to Unchecked, and Option_Closing finds it
            ' again as the first Unchecked button in the order default, width, height; any code
            ' other than 1 or 2 means height.
            Case 1
                _previewDefaultButton.Checked = ButtonCheckState.Unchecked
            Case 2
                _previewWidthButton.Checked = ButtonCheckState.Unchecked
            Case Else
                _previewHeightButton.Checked = ButtonCheckState.Unchecked
        End Select

        With _thumbnailZoomSliderBar.Tracker
            ' A range of 7 with a step of 1 covers the seven sizes from -3 to 3; a saved size
            ' outside that range is shown as 0, so both 5 and -4 become 0.
            .Range = 7
            .Steps = 1
            .Value = CInt(IIf((My.Settings.Option_Display_Size > -4 AndAlso My.Settings.Option_Display_Size < 4), My.Settings.Option_Display_Size, 0))
            .Margin = New Padding(0)
        End With

        With _thumbnailZoomBSlider
            .Range = 7
            .Steps = 1
            .Value = CInt(IIf((My.Settings.Option_Display_Size > -4 AndAlso My.Settings.Option_Display_Size < 4), My.Settings.Option_Display_Size, 0))
            .Margin = New Padding(0)
        End With

        ' This runs after the sliders are set, because the thumbnail branch shows the tracker and
        ' enables the slider.
        ApplyDisplayView()

        ' The recent lists filter and sort the bookmarks by hidden strings; where these are not
        ' decoded the select fails, which is logged and leaves the list empty.
        Try
        ' Codes 1 to 4 pick the updated, changed, popular and day-of-week lists, and any other
        ' code falls back to popular, which is later saved as 3. Only index and data exceptions
        ' are caught; any other exception leaves OptionsUpdate.
        Select Case My.Settings.Option_RecentList_Display
            Case 1
                _recentListUpdatedContextMenuItem.Checked = True
                RebuildRecentByUpdated(False)
            Case 2
                _recentListChangedContextMenuItem.Checked = True
                RebuildRecentDocuments(False)
            Case 3
                _recentListPopularContextMenuItem.Checked = True
                RebuildRecentByVisits(False)
            Case 4
                _recentListHistoryContextMenuItem.Checked = True
                RebuildRecentByDayOfWeek(False)
            Case Else
                _recentListPopularContextMenuItem.Checked = True
                RebuildRecentByVisits(False)
        End Select
        Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is System.Data.DataException
            MessageBoxHelper.LogEntry(ex)
        End Try

        ' PerformClick lets the button's own handler enter full screen instead of repeating that
        ' work here.
        If My.Settings.Option_FullScreen Then _viewFullScreenButton.PerformClick()

        ' These two fields hold the notify window's slider value and location until Option_Closing
        ' writes them back.
        _currentPageIndex = My.Settings.Option_NotifyWindow_SliderValue
        _anchorPoint = My.Settings.Option_NotifyWindow_Location

        ' Print code 0 means standard and anything else means detailed, matching the 0 or 1 that
        ' Option_Closing writes.
        Select Case My.Settings.Option_Print_View
            Case 0
                _printOptionStandardRadioButton.Checked = True
            Case Else
                _printOptionDetailRadioButton.Checked = True
        End Select

        ' Codes other than 0 and 1 leave both update radio buttons as they are.
        Select Case My.Settings.Option_Update_Notification
            Case 0
                _updateSilentRadioButton.Checked = True
            Case 1
                _updateNotifyRadioButton.Checked = True
        End Select

        If Not My.Settings.Search_String_List Is Nothing Then
            _searchComboBox.Items.Clear()
            Dim searchText As String
            For Each searchText In My.Settings.Search_String_List
                _searchComboBox.Items.Add(searchText)
            Next
        Else
            ' Creating an empty collection here lets later code add to the list without a null
            ' check.
            My.Settings.Search_String_List = New StringCollection
        End If
    End Sub

#End Region ' Options

    ''' <summary>
    ''' Checks the thumbnail size button that Option_Thumbnail_View names.
    ''' </summary>
    Private Sub ApplyThumbnailView()
        ' Clearing all three buttons first leaves exactly one checked: 0 is half, 1 is third and
        ' anything else is quarter, the same codes that Option_Closing saves.
        _viewThumbnailHalfButton.Checked = False
        _viewThumbnailThirdButton.Checked = False
        _viewThumbnailQuarterButton.Checked = False
        Select Case My.Settings.Option_Thumbnail_View
            Case 0
                _viewThumbnailHalfButton.Checked = True
            Case 1
                _viewThumbnailThirdButton.Checked = True
            Case Else
                _viewThumbnailQuarterButton.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Shows the bookmarks the way Option_Display_ViewBy names: 1 thumbnails, 2 the details list,
    ''' 3 the carousel.
    ''' </summary>
    Private Sub ApplyDisplayView()
        'Set the Preview View
        _gridListPanel.Visible = False
        ' Every panel starts hidden so only the chosen view shows; a code other than 1, 2 or 3
        ' leaves all four panels hidden.
        _thumbnailViewerPanel.Visible = False
        _browserPanel.Visible = False
        _previewPanel.Visible = False
        ' The page changes hide the list's header; the list and thumbnails show it again.
        _bookmarkContentsGroup.HeaderVisiblePrimary = True
        Select Case My.Settings.Option_Display_ViewBy
            Case 1
                _thumbnailViewerPanel.Visible = True
                _viewViewThumbnailButton.Checked = True
                _favoriteViewThumbnailButton.Checked = True
                _viewViewDetailsButton.Checked = False
                _favoriteViewDetailsButton.Checked = False
                ' The thumbnail view disables the ribbon zoom-level control and turns the zoom
                ' slider and tracker on; the details view does the reverse through
                ' UpdateSliderLayout.
                _zoomLevelRibbonGroupCustomControl.Enabled = False
                _thumbnailZoomSliderBar.Tracker.Visible = True
                _thumbnailZoomBSlider.Enabled = True

                ' The footer takes whatever width is left beside the two columns and the three margins.
                FitNotesWidth()
                ' _previewPage is hidden with the thumbnails and shown with the details list.
                _previewPage.Visible = False

            Case 2
                _gridListPanel.Visible = True
                _viewViewThumbnailButton.Checked = False
                _favoriteViewThumbnailButton.Checked = False
                _viewViewDetailsButton.Checked = True
                _favoriteViewDetailsButton.Checked = True
                _zoomLevelRibbonGroupCustomControl.Enabled = True
                UpdateSliderLayout()

                _notesTableLayoutPanel.Width = 0
                FitNotesWidth()
                _previewPage.Visible = True

            Case 3
                ' The carousel is reached through its button's click, so that handler's own
                ' settings and checks apply.
                _viewViewCarouselButton.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' The carousel button's click: the carousel view (3) takes the place of the list and the
    ''' thumbnails, and only the carousel buttons stay checked.
    ''' </summary>
    Private Sub ShowCarousel()
        ' The code is written at once, so the setting already names the carousel before
        ' Option_Closing reads the buttons. Only the list and thumbnail panels are hidden here;
        ' the browser and preview panels keep their state.
        My.Settings.Option_Display_ViewBy = 3
        _gridListPanel.Visible = False
        _thumbnailViewerPanel.Visible = False
        _viewViewThumbnailButton.Checked = False
        _favoriteViewThumbnailButton.Checked = False
        _viewViewDetailsButton.Checked = False
        _favoriteViewDetailsButton.Checked = False
        _viewViewCarouselButton.Checked = True
        _favoriteViewCarouselButton.Checked = True
    End Sub

    ''' <summary>
    ''' The details list has no thumbnails, so their zoom slider and tracker rest.
    ''' </summary>
    Private Sub UpdateSliderLayout()
        _thumbnailZoomSliderBar.Tracker.Visible = False
        _thumbnailZoomBSlider.Enabled = False
    End Sub

    ' Saves the current options when closing
    Private Sub Option_Closing()
        ' The window state is stored as the integer value of its enumeration.
        My.Settings.Option_WindowState = CInt(Me.WindowState)
        My.Settings.Option_Window_Location = Me.Location
        My.Settings.Option_Window_Size = Me.Size

        My.Settings.Option_First_Run = False

        ' Select Case True takes the first checked button; when none is checked, the setting keeps
        ' its previous value, and the same holds for each Select Case True below.
        Select Case True
            Case _viewThumbnailHalfButton.Checked
                My.Settings.Option_Thumbnail_View = 0
            Case _viewThumbnailThirdButton.Checked
                My.Settings.Option_Thumbnail_View = 1
            Case _viewThumbnailQuarterButton.Checked
                My.Settings.Option_Thumbnail_View = 2
        End Select

        ' The grouping is read from the favorites sort buttons, in the order folder, website, A to
        ' Z, tags.
        Select Case True
            Case _favoriteSortByFolderButton.Checked
                My.Settings.Option_Folder_View = Defaults.FolderGrouping.DirectoryView
            Case _favoriteSortByWebSiteButton.Checked
                My.Settings.Option_Folder_View = Defaults.FolderGrouping.WebsiteView
            Case _favoriteSortByAtoZButton.Checked
                My.Settings.Option_Folder_View = Defaults.FolderGrouping.AlphabeticView
            Case _favoriteSortByTagsButton.Checked
                My.Settings.Option_Folder_View = Defaults.FolderGrouping.TaggedItemsView
        End Select

        ' The gallery index becomes the theme code that both theme Select Cases read.
        My.Settings.Option_Theme = _themeRibbonGroupGallery.SelectedIndex

        ' One width is written per column from index 0 to ColumnCount-2, each followed by a comma,
        ' so five columns give something like 20,20,180,120, and the loader skips the empty piece
        ' after the last comma.
        Dim ColumnWidths As New System.Text.StringBuilder
        For count As Integer = 0 To _linksDataGridView.ColumnCount - 2
            ColumnWidths.Append(_linksDataGridView.Columns(count).Width)
            ColumnWidths.Append(",")
        Next count
        My.Settings.Option_Column_List_Widths = ColumnWidths.ToString

        ' Each button's state is compared with Unchecked, so the first unchecked button of
        ' default, width and height decides 1, 2 or 3.
        Select Case ButtonCheckState.Unchecked
            Case _previewDefaultButton.Checked
                My.Settings.Option_Preview_View = 1
            Case _previewWidthButton.Checked
                My.Settings.Option_Preview_View = 2
            Case _previewHeightButton.Checked
                My.Settings.Option_Preview_View = 3
        End Select

        Select Case True
            Case _viewViewThumbnailButton.Checked
                My.Settings.Option_Display_ViewBy = 1
            Case _viewViewDetailsButton.Checked
                My.Settings.Option_Display_ViewBy = 2
            Case _viewViewCarouselButton.Checked
                My.Settings.Option_Display_ViewBy = 3
        End Select
        ' The loader accepts only sizes from -3 to 3 and shows any other size as 0.
        My.Settings.Option_Display_Size = _thumbnailZoomSliderBar.Value

        Select Case True
            Case _recentListUpdatedContextMenuItem.Checked
                My.Settings.Option_RecentList_Display = 1
            Case _recentListChangedContextMenuItem.Checked
                My.Settings.Option_RecentList_Display = 2
            Case _recentListPopularContextMenuItem.Checked
                My.Settings.Option_RecentList_Display = 3
            Case _recentListHistoryContextMenuItem.Checked
                My.Settings.Option_RecentList_Display = 4
        End Select

        ' Unlike the loader, this also stores 0 for the image preview.
        Select Case True
            Case _previewByImageRadioButton.Checked
                My.Settings.Option_View_By_Type = 0
            Case _previewByWebArchiveRadioButton.Checked
                My.Settings.Option_View_By_Type = 1
            Case _previewByUrlRadioButton.Checked
                My.Settings.Option_View_By_Type = 2
        End Select
        My.Settings.Option_FullScreen = _viewFullScreenButton.Checked

        ' NotifyWindow
        My.Settings.Option_NotifyWindow_Size = _activePopup.Size
        My.Settings.Option_NotifyWindow_SliderValue = _currentPageIndex
        My.Settings.Option_NotifyWindow_Location = _anchorPoint

        ' Print View
        My.Settings.Option_Print_View = If(_printOptionStandardRadioButton.Checked, 0, 1)

        ' Update Notification
        Select Case True
            Case _updateSilentRadioButton.Checked
                My.Settings.Option_Update_Notification = 0
            Case _updateNotifyRadioButton.Checked
                My.Settings.Option_Update_Notification = 1
        End Select

        ' Copies the search combo box entries
        If My.Settings.Search_String_List Is Nothing Then
            ' A missing list is created and an existing one is emptied, so the saved list holds
            ' the combo box items in their order.
            My.Settings.Search_String_List = New StringCollection
        Else
            My.Settings.Search_String_List.Clear()
        End If
        Dim searchText As String
        ' The items were added as strings, so each one converts back to String here.
        For Each searchText In _searchComboBox.Items
            My.Settings.Search_String_List.Add(searchText)
        Next

        ' The mask is rebuilt from the three buttons; for example, Internet Explorer and Chrome
        ' give 1 + 4 = 5. With none checked it stays 0, which the loader turns into 7.
        My.Settings.Option_Browser_Filter = 0
        If _ieOptionsButton.Checked Then
            My.Settings.Option_Browser_Filter = 1
        End If
        If _firefoxOptionsButton.Checked Then
            My.Settings.Option_Browser_Filter += 2
        End If
        If _chromeOptionsButton.Checked Then
            My.Settings.Option_Browser_Filter += 4
        End If

        Try
            ' A failed save is swallowed, and LoadOrSaveConfig(False) runs either way.
            My.Settings.Save()
        Catch ex As Exception
        End Try
        LoadOrSaveConfig(False)
    End Sub


    ''' <summary>
    ''' Searches the document in _currentWebBrowser through MSHTML, continuing from the current
    ''' selection when there is one, then selects the match and scrolls to it; the return value says
    ''' whether a match was found.
    ''' </summary>
    Private Function ListPageFind(ByVal Text As String, ByVal Down As Boolean, ByVal MatchCase As Boolean, ByVal WholeWord As Boolean) As Boolean
        Dim Found As Boolean = False
        Try
            ' With no document loaded, the result stays False.
            If _currentWebBrowser.Document IsNot Nothing Then
                Dim Body As mshtml.IHTMLBodyElement
                Dim HtmlDocument As mshtml.IHTMLDocument2 = TryCast(_currentWebBrowser.Document.DomDocument, mshtml.IHTMLDocument2)
                ' If DomDocument is not an HTML document, HtmlDocument is Nothing and reading body
                ' throws, which the outer Catch turns into False.
                Body = TryCast(HtmlDocument.body, mshtml.IHTMLBodyElement)
                If Body IsNot Nothing Then
                    Try
                        Dim Flags As Integer
                        Dim TextRange As mshtml.IHTMLTxtRange
                        If HtmlDocument.selection IsNot Nothing Then
                            TextRange = TryCast(HtmlDocument.selection.createRange(), mshtml.IHTMLTxtRange)
                            ' A new search text restarts the range from point 0,0 of the page; the
                            ' same text continues from the current selection.
                            If _lastSearchText <> Text Then
                                TextRange.moveToPoint(0, 0)
                            End If
                            ' Moving the start forward one unit, or the end back one unit when
                            ' searching up, steps past the current match so findText finds the
                            ' next one instead of the same one; the unit comes from a resource
                            ' string.
                            If Down Then
                                TextRange.moveStart(ResourceStrings.DecodeString(118694037), 1)
                            Else
                                TextRange.moveEnd(ResourceStrings.DecodeString(118694037), -1)
                            End If
                        Else
                            ' Without a selection, the search range is the whole body.
                            TextRange = Body.createTextRange()
                        End If
                        ' The text is stored even on the whole-body path, so the next call with
                        ' the same text continues from the new selection.
                        _lastSearchText = Text
                        Flags = 0
                        If MatchCase Then
                            Flags += 4
                        End If
                        If WholeWord Then
                            Flags += 2
                        End If
                        ' The count is a signed character limit: a positive value searches forward
                        ' and a negative one backward from the range. Flags adds 4 for MatchCase
                        ' and 2 for WholeWord, so both give 6 and neither gives 0.
                        Found = TextRange.findText(Text, If(Down, 999999, -999999), Flags)
                        If Found Then
                            TextRange.select()
                            ' Passing Not Down scrolls a forward match to the bottom of the view
                            ' and a backward match to the top.
                            TextRange.scrollIntoView(Not Down)
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any failure outside the inner Try gives False; a failure inside it keeps whatever
            ' value Found already had.
            Return False
        End Try
        Return Found
    End Function

End Class
End Namespace
