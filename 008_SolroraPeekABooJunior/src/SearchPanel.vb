' A user control that turns clicks on its buttons, link and Krypton menu items into one
' ItemSelected event carrying a LabelPair. The pair's Title names the command, and its Description
' carries the clicked radio button's Tag or stays Nothing. Write-only properties work the other
' way: the host passes a stored option in, and the radio button at that position in a fixed list
' is checked, or for language the button whose Tag matches. Read-only properties expose the
' internal menus so the host can fill them. A timer raises "Refresh" on each tick while AutoScan
' is true, and stops itself on the first tick after it turns false.
Imports System
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit


Imports Solrora.PeekABoo
Imports Solrora.PeekABoo.Data


Public Partial Class SearchPanel
    Inherits UserControl

#Region "Events"
    ''' 
    ''' <param name="item">Selected item.</param>
    Friend Delegate Sub ItemSelectedHandler(sender As Object, item As LabelPair)
    ''' <summary>A command of the panel: Title names it, Description holds its choice (theme, size, view, language).</summary>
    Friend Event ItemSelected As ItemSelectedHandler
#End Region
#Region "Member Variables"
    Private m_ThumbnailClick As ItemSelectedHandler

#End Region
#Region "Properties"

    Private PageIndex As Integer
    Private CountofCallToSearchService As Integer
    Private SearchResultCount As Integer

    Private WebCrawlScanTimer As Timer
    Private SearchLastWebDocument As String
    ''' <summary>
    ''' Read on every timer tick: true keeps the periodic Refresh going, false makes the next tick
    ''' stop the timer.
    ''' </summary>
    Private AutoScan As Boolean
    Private SearchingforLastWebDocument As Boolean
    Private SearchingforLastWebSite As Boolean
#End Region
#Region "Constructors"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="SearchPanel" /> class.
    ''' </summary>
    Public Sub New()
        ' Required for Windows Form Designer support
        InitializeComponent()

        ' A Windows Forms timer is created disabled, so no tick fires until something starts it,
        ' and its Tick handler runs on the UI thread.
        WebCrawlScanTimer = New Timer()
        ' 90000 milliseconds gives one tick every 90 seconds.
        WebCrawlScanTimer.Interval = 90000
        AddHandler WebCrawlScanTimer.Tick, AddressOf WebCrawlScanTimer_Tick
    End Sub
#End Region


#Region "Menus and settings shown by the panel"
    ''' <summary>The bookmark menu that frmMain fills; the Bookmarks button opens it.</summary>
    Friend ReadOnly Property mnuBookmarks As ContextMenuStrip
        Get
            Return cmsBookmarks
        End Get
    End Property

    Friend ReadOnly mnuFound As New ContextMenuStrip
    Friend ReadOnly mnuMessages As New ContextMenuStrip

    ''' <summary>The bookmark collections; frmMain adds one item for each and one for the local bookmarks.</summary>
    Friend ReadOnly Property mnuViewThumbnailFavoriteDirs As KryptonContextMenuItems
        Get
            Return kcmSource
        End Get
    End Property

    ''' <summary>Work offline: bookmarks open from their archived pages.</summary>
    Friend ReadOnly Property mnuViewArchived As KryptonContextMenuItem
        Get
            Return kcmSettingsWorkOffLine
        End Get
    End Property

    ''' <summary>The browser filters: bookmark types 0 (Internet Explorer), 1 (Firefox) and 2 (Chrome).</summary>
    Friend ReadOnly Property mnuViewLocal As KryptonContextMenuCheckBox
        Get
            Return chkBrowserFilterIE
        End Get
    End Property

    Friend ReadOnly Property mnuViewFavorites As KryptonContextMenuCheckBox
        Get
            Return chkBrowserFilterFirefox
        End Get
    End Property

    Friend ReadOnly Property mnuViewNetwork As KryptonContextMenuCheckBox
        Get
            Return chkBrowserFilterChrome
        End Get
    End Property

    ''' <summary>How the remote computers' bookmarks are grouped: by folder, by first letter or by web site.</summary>
    Friend ReadOnly mnuViewThumbnailComputer As New KryptonContextMenuRadioButton With {.Checked = True}
    Friend ReadOnly mnuViewThumbnailNoSort As New KryptonContextMenuRadioButton
    Friend ReadOnly mnuViewThumbnailAddress As New KryptonContextMenuRadioButton

    ''' <summary>Option_Theme: the palette numbers of PaletteModeManager.</summary>
    Friend WriteOnly Property Theme As Integer
        Set(value As Integer)
            ' The position in this list is the palette number: 0 checks mrbThemeSystem and 3
            ' checks mrbThemeOffice2007Silver; any value outside 0 to 10 leaves all eleven
            ' unchecked.
            CheckOne(value, mrbThemeSystem, mrbThemeOffice2003, mrbThemeOffice2007Blue, mrbThemeOffice2007Silver, mrbThemeOffice2007Black, _
                     mrbThemeOffice2010Blue, mrbThemeOffice2010Silver, mrbThemeOffice2010Black, mrbThemeVistaBlue, mrbThemeVistaOrange, mrbThemeVistaPurple)
        End Set
    End Property

    ''' <summary>Option_Thumbnail_View: 0 large, 1 medium, 2 small.</summary>
    Friend WriteOnly Property ThumbnailView As Integer
        Set(value As Integer)
            ' The argument order is the mapping, so 1 checks mrbThumbnailSizeThirdSize; reordering
            ' these arguments changes which stored value selects which button.
            CheckOne(value, mrbThumbnailSizeHalfSize, mrbThumbnailSizeThirdSize, mrbThumbnailSizeQuarterSize)
        End Set
    End Property

    ''' <summary>Option_Display_View: 0 folders, 1 web sites, 2 alphabetical, 3 tags.</summary>
    Friend WriteOnly Property DisplayMode As Integer
        Set(value As Integer)
            ' This order, not the Handles order in mrbSortBy_Click, maps the stored value to a
            ' button: 2 checks mrbSortByAtoZListing.
            CheckOne(value, mrbSortByFolder, mrbSortByWebSite, mrbSortByAtoZListing, mrbSortByTags)
        End Set
    End Property

    Friend WriteOnly Property ShowArchived As Boolean
        Set(value As Boolean)
            kcmSettingsWorkOffLine.Checked = value
        End Set
    End Property

    Friend WriteOnly Property Language As String
        Set(value As String)
            ' Every item of kcmLanguage must be a KryptonContextMenuRadioButton, or the For Each
            ' conversion throws.
            For Each mrb As KryptonContextMenuRadioButton In kcmLanguage.Items
                ' The match ignores case, so "EN" checks a button tagged "en"; when no Tag
                ' matches, every language button ends unchecked.
                mrb.Checked = String.Equals(CStr(mrb.Tag), value, StringComparison.OrdinalIgnoreCase)
            Next
        End Set
    End Property

    Private Shared Sub CheckOne(ByVal index As Integer, ByVal ParamArray items() As KryptonContextMenuRadioButton)
        ' Every button is set, not just the chosen one, so the previously checked option is
        ' cleared; a negative or too-large index leaves none checked.
        For i As Integer = 0 To items.Length - 1
            items(i).Checked = (i = index)
        Next
    End Sub
#End Region

#Region "Handlers"
    Private Sub OnItemSelected(ByVal title As String, Optional ByVal description As String = Nothing)
        ' With no description given, the pair's Description stays Nothing, as for Exit, Close,
        ' Refresh, Archived, Hide and About.
        RaiseEvent ItemSelected(Me, New LabelPair(title, description))
    End Sub

    Private Sub btnFavorites_Click(sender As Object, e As EventArgs) Handles btnFavorites.Click
        ' The menu opens just below the button, at its lower-left corner in the button's own
        ' coordinates.
        cmsBookmarks.Show(btnFavorites, New Point(0, btnFavorites.Height))
    End Sub

    Private Sub lnlExitApplication_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlExitApplication.LinkClicked
        OnItemSelected("Exit")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        OnItemSelected("Close")
    End Sub

    Private Sub mrbTheme_Click(sender As Object, e As EventArgs) Handles mrbThemeSystem.Click, mrbThemeOffice2003.Click, mrbThemeOffice2007Blue.Click, mrbThemeOffice2007Silver.Click, _
        mrbThemeOffice2007Black.Click, mrbThemeOffice2010Blue.Click, mrbThemeOffice2010Silver.Click, mrbThemeOffice2010Black.Click, mrbThemeVistaBlue.Click, mrbThemeVistaOrange.Click, mrbThemeVistaPurple.Click
        ' sender is typed Object, so reading Tag here is late-bound and needs Option Strict off;
        ' the Tag text becomes the Description the host stores as the theme.
        OnItemSelected("Theme", CStr(sender.Tag))
    End Sub

    Private Sub mrbThumbnailSize_Click(sender As Object, e As EventArgs) Handles mrbThumbnailSizeHalfSize.Click, mrbThumbnailSizeThirdSize.Click, mrbThumbnailSizeQuarterSize.Click
        OnItemSelected("Thumbnail", CStr(sender.Tag))
    End Sub

    Private Sub mrbSortBy_Click(sender As Object, e As EventArgs) Handles mrbSortByFolder.Click, mrbSortByAtoZListing.Click, mrbSortByWebSite.Click, mrbSortByTags.Click
        OnItemSelected("Display", CStr(sender.Tag))
    End Sub

    Private Sub mrbLanguage_Click(sender As Object, e As EventArgs) Handles mrbLanguageEnglish.Click, mrbLanguageGerman.Click, mrbLanguageFrench.Click, mrbLanguageSpanish.Click, mrbLanguageRussian.Click
        OnItemSelected("Language", CStr(sender.Tag))
    End Sub

    ''' <summary>A changed browser filter rebuilds the menu, as Refresh does.</summary>
    Private Sub Refresh_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem1.Click, chkBrowserFilterIE.Click, chkBrowserFilterFirefox.Click, chkBrowserFilterChrome.Click
        OnItemSelected("Refresh")
    End Sub

    Private Sub kcmSettingsWorkOffLine_Click(sender As Object, e As EventArgs) Handles kcmSettingsWorkOffLine.Click
        OnItemSelected("Archived")
    End Sub

    Private Sub KryptonContextMenuItem2_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem2.Click
        OnItemSelected("Hide")
    End Sub

    Private Sub kcmSettingsAbout_Click(sender As Object, e As EventArgs) Handles kcmSettingsAbout.Click
        OnItemSelected("About")
    End Sub

    ''' <summary>Each tick asks for the menu to be rebuilt while AutoScan is on; otherwise the timer stops.</summary>
    Private Sub WebCrawlScanTimer_Tick(sender As Object, e As EventArgs)
        If AutoScan Then
            ' A tick raises the same Title with no Description as the Refresh menu item, so a
            ' handler cannot tell a timed refresh from a clicked one.
            OnItemSelected("Refresh")
        Else
            WebCrawlScanTimer.Stop()
        End If
    End Sub
#End Region

End Class
