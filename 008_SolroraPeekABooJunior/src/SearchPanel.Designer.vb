Imports System.ComponentModel
Imports System.Windows.Forms

Imports Solrora.PeekABoo
Imports Solrora.PeekABoo.Data


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class SearchPanel
    Inherits System.Windows.Forms.UserControl

#Region "Windows Forms Designer generated code"

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.kgpMain = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.khdMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.btnFavorites = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lnlExitApplication = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.cmsBookmarks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxSource = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.kcmComputer = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading("Computer")
        Me.kcmSource = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.ctxSettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.kchSettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading("Settings")
        Me.kcmSettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.kcmSettingsSortBy = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Sort By")
        Me.mrbSortByFolder = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Folder") With {.Tag = "Folders"}
        Me.mrbSortByAtoZListing = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("A to Z Listing") With {.Tag = "Alphabetical"}
        Me.mrbSortByWebSite = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Web Site") With {.Tag = "WebSites"}
        Me.mrbSortByTags = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Tags") With {.Tag = "Tags"}
        Me.KryptonContextMenuSeparator1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.chkBrowserFilterIE = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox("Internet Explorer") With {.Checked = True}
        Me.chkBrowserFilterFirefox = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox("Firefox") With {.Checked = True}
        Me.chkBrowserFilterChrome = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox("Chrome") With {.Checked = True}
        Me.kcmSettingsThumbnailSize = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Thumbnail Size")
        Me.mrbThumbnailSizeHalfSize = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Half Size") With {.Tag = "Large"}
        Me.mrbThumbnailSizeThirdSize = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Third Size") With {.Tag = "Medium"}
        Me.mrbThumbnailSizeQuarterSize = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Quarter Size") With {.Tag = "Small"}
        Me.kcmSettingsTheme = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Theme")
        Me.mrbThemeSystem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("System") With {.Tag = "System"}
        Me.mrbThemeOffice2003 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2003") With {.Tag = "Office2003"}
        Me.mrbThemeOffice2007Blue = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2007 Blue") With {.Tag = "Office2007Blue"}
        Me.mrbThemeOffice2007Silver = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2007 Silver") With {.Tag = "Office2007Silver"}
        Me.mrbThemeOffice2007Black = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2007 Black") With {.Tag = "Office2007Black"}
        Me.mrbThemeOffice2010Blue = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2010 Blue") With {.Tag = "Office2010Blue"}
        Me.mrbThemeOffice2010Silver = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2010 Silver") With {.Tag = "Office2010Silver"}
        Me.mrbThemeOffice2010Black = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Office 2010 Black") With {.Tag = "Office2010Black"}
        Me.mrbThemeVistaBlue = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Vista Blue") With {.Tag = "SparkleBlue"}
        Me.mrbThemeVistaOrange = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Vista Orange") With {.Tag = "SparkleOrange"}
        Me.mrbThemeVistaPurple = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Vista Purple") With {.Tag = "SparklePurple"}
        Me.kcmSettingsSep1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.kcmSettingsWorkOffLine = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Work Offline") With {.CheckOnClick = True}
        Me.kcsLanguage = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.kcmLanguage = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Language")
        Me.mrbLanguageEnglish = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("English") With {.Tag = "en"}
        Me.mrbLanguageGerman = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("German") With {.Tag = "de"}
        Me.mrbLanguageFrench = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("French") With {.Tag = "fr"}
        Me.mrbLanguageSpanish = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Spanish") With {.Tag = "es"}
        Me.mrbLanguageRussian = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton("Russian") With {.Tag = "ru"}
        Me.kcmSettingsSep3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Refresh")
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("Hide")
        Me.kcmSettingsAbout = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem("About")
        Me.kgpMain.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxSource
        '
        Me.ctxSource.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.kcmComputer, Me.kcmSource})
        '
        'ctxSettings
        '
        Me.kcmSettingsSortBy.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.mrbSortByFolder, Me.mrbSortByAtoZListing, Me.mrbSortByWebSite, Me.mrbSortByTags, Me.KryptonContextMenuSeparator1, Me.chkBrowserFilterIE, Me.chkBrowserFilterFirefox, Me.chkBrowserFilterChrome})
        Me.kcmSettingsThumbnailSize.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.mrbThumbnailSizeHalfSize, Me.mrbThumbnailSizeThirdSize, Me.mrbThumbnailSizeQuarterSize})
        Me.kcmSettingsTheme.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.mrbThemeSystem, Me.mrbThemeOffice2003, Me.mrbThemeOffice2007Blue, Me.mrbThemeOffice2007Silver, Me.mrbThemeOffice2007Black, Me.mrbThemeOffice2010Blue, Me.mrbThemeOffice2010Silver, Me.mrbThemeOffice2010Black, Me.mrbThemeVistaBlue, Me.mrbThemeVistaOrange, Me.mrbThemeVistaPurple})
        Me.kcmLanguage.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.mrbLanguageEnglish, Me.mrbLanguageGerman, Me.mrbLanguageFrench, Me.mrbLanguageSpanish, Me.mrbLanguageRussian})
        Me.kcmSettings.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.kcmSettingsSortBy, Me.kcmSettingsThumbnailSize, Me.kcmSettingsTheme, Me.kcmSettingsSep1, Me.kcmSettingsWorkOffLine, Me.kcsLanguage, Me.kcmLanguage, Me.kcmSettingsSep3, Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.kcmSettingsAbout})
        Me.ctxSettings.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.kchSettings, Me.kcmSettings})
        '
        'khdMain
        '
        Me.khdMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.khdMain.Values.Heading = "Peek-A-Boo"
        Me.btnClose.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.khdMain.ButtonSpecs.Add(Me.btnClose)
        '
        'pnlSearch: the bookmark menu, the collections and the settings, and the exit link
        '
        Me.btnFavorites.Values.Text = "Bookmarks"
        Me.btnFavorites.SetBounds(8, 8, 110, 28)
        Me.btnSource.Values.Text = "Collection"
        Me.btnSource.KryptonContextMenu = Me.ctxSource
        Me.btnSource.SetBounds(126, 8, 110, 28)
        Me.btnSettings.Values.Text = "Settings"
        Me.btnSettings.KryptonContextMenu = Me.ctxSettings
        Me.btnSettings.SetBounds(8, 42, 110, 28)
        Me.lnlExitApplication.Values.Text = "Exit"
        Me.lnlExitApplication.Location = New System.Drawing.Point(126, 48)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSearch.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFavorites, Me.btnSource, Me.btnSettings, Me.lnlExitApplication})
        '
        'kgpMain
        '
        Me.kgpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kgpMain.Panel.Controls.Add(Me.pnlSearch)
        Me.kgpMain.Panel.Controls.Add(Me.khdMain)
        '
        'SearchPanel
        '
        Me.Controls.Add(Me.kgpMain)
        Me.Name = "SearchPanel"
        Me.Size = New System.Drawing.Size(246, 112)
        Me.pnlSearch.ResumeLayout(False)
        Me.kgpMain.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

#End Region
    Friend WithEvents ctxSettings As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents kchSettings As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents kcmSettings As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents kcmSettingsSortBy As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents kcmSettingsThumbnailSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents kcmSettingsTheme As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents kcmSettingsSep1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents kcmSettingsWorkOffLine As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents kcmSettingsSep3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents kcmSettingsAbout As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem


    Friend WithEvents khdMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnFavorites As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lnlExitApplication As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents btnSettings As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kgpMain As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents btnSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ctxSource As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents kcmComputer As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents kcmSource As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents cmsBookmarks As System.Windows.Forms.ContextMenuStrip


    Friend WithEvents kcsLanguage As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents mrbSortByFolder As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbSortByAtoZListing As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbSortByWebSite As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbSortByTags As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton

    Friend WithEvents mrbThumbnailSizeHalfSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThumbnailSizeThirdSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThumbnailSizeQuarterSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton

    Friend WithEvents mrbThemeOffice2010Blue As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2010Silver As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2010Black As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2007Blue As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2007Silver As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2007Black As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeVistaBlue As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeVistaOrange As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeVistaPurple As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeOffice2003 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThemeSystem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton

    Friend WithEvents kcmLanguage As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem

    Friend WithEvents mrbLanguageEnglish As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbLanguageGerman As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbLanguageFrench As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbLanguageSpanish As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbLanguageRussian As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents KryptonContextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents chkBrowserFilterIE As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox
    Friend WithEvents chkBrowserFilterFirefox As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox
    Friend WithEvents chkBrowserFilterChrome As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox

End Class
