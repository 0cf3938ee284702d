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
    Friend WithEvents mrbThumbnailSizeThridSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents mrbThumbnailSizeQuaterSize As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton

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

    Friend WithEvents mrbLangaugeEnglish As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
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
