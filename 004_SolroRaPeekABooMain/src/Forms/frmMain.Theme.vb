' Applies the current Krypton palette to the main form's controls and holds a few small helpers:
' one reads a browser path from the registry, one sizes a window from the checked thumbnail-size
' button, and one deletes files through a directory tree while advancing a progress display.
' ApplyTheme works in three passes. It first sets baseline colours and styles from
' KryptonManager.CurrentGlobalPalette. It then overrides some of them per
' ThemeManager.GlobalPaletteMode, and finally colours the info labels and pushes _borderColor to
' the current viewer. It writes the form-wide colour members HighlightColor, SecondaryBackColor,
' TextColor and _borderColor, and dereferences the panels, tree, tooltip and carousel without
' checks, so those must exist before it runs.
#Region " Imports "

Option Strict On
Option Explicit On

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls
Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.EntrySet

#End Region
Namespace Forms

    Partial Public Class frmMain
        Inherits KryptonForm

#Region "Variables"

        ''' <summary>
        ''' Modes not named in the first Select Case keep every baseline value set above it. Because
        ''' the baseline is written first and the per-mode cases only overwrite parts of it, moving
        ''' a baseline assignment below the Select Case would undo the mode-specific look.
        ''' </summary>
        Private Sub ApplyTheme()
            ' The palette is read once here, and every palette lookup below queries this same
            ' instance.
            Dim pal As IPalette = KryptonManager.CurrentGlobalPalette

            ' Read once and reused by several Office cases as the tree node text colour and as the
            ' carousel's bookmark text brush.
            Dim shortcuttextColor As Drawing.Color = pal.GetContentShortTextColor1(CType(33, PaletteContentStyle), PaletteState.Normal)

            ' These two members feed the carousel gradient below. Most modes use them unchanged,
            ' but Office2010Silver, Custom and ProfessionalSystem replace some or all of the
            ' gradient stops.
            HighlightColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
            SecondaryBackColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)

            ' White is the baseline. The Black and all three Sparkle modes switch the thumbnail
            ' panel to Gainsboro.
            _thumbnailFlowPanel.BackColor = Drawing.Color.White
            ' The Office cases set the same style value again, while the Sparkle, Custom and
            ' ProfessionalSystem cases replace it on both the panel and the page palette.
            _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
            _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)

            _linksDataGridView.GridStyles.StyleBackground = CType(49, PaletteBackStyle)

            ' Custom and ProfessionalSystem assign this same style value again, so the preview
            ' panel ends with it in every mode.
            _previewPanel.PanelBackStyle = CType(57, PaletteBackStyle)

            ' Orange is the baseline selection border. Only the Sparkle modes change it, to Blue,
            ' OrangeRed or Purple, and the final value reaches _currentViewer at the end of the
            ' method.
            _borderColor = Drawing.Color.Orange
            Dim defaultTextColor As Drawing.Color
            ' This per-theme value is what the tree's ForeColor picks up near the end, before
            ' TextColor is reset.
            TextColor = pal.GetContentShortTextColor1(PaletteContentStyle.ButtonStandalone, PaletteState.Normal)

            ' Baseline tree styling: the normal background fades from the palette's first to
            ' second back colour. Hover and selection reuse the pressed state of standalone
            ' buttons, and both use the colour table's menu-item text colour.
            With _bookmarksTreeView.Style
                .NodeStyle.ForeColor = pal.GetContentShortTextColor1(CType(33, PaletteContentStyle), PaletteState.Normal)
                .NodeStyle.Font = pal.GetRibbonTextFont(CType(0, PaletteState))
                .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                .FillStyle = FillStyle.Simple
                .NodeStyle.HoverBackColor = pal.GetBackColor1(PaletteBackStyle.ButtonStandalone, PaletteState.Pressed)
                .NodeStyle.HoverForeColor = pal.ColorTable.MenuItemText
                .BorderColor = pal.GetBorderColor1(PaletteBorderStyle.ButtonStandalone, PaletteState.Pressed)
                .NodeStyle.SelectedForeColor = pal.ColorTable.MenuItemText
                .NodeStyle.SelectedBackColor = pal.GetBackColor1(PaletteBackStyle.ButtonStandalone, PaletteState.Pressed)
                .NodeStyle.SelectedBorderColor = pal.GetBorderColor1(PaletteBorderStyle.ButtonStandalone, PaletteState.Pressed)
            End With

            ' The carousel is a WPF element, so each System.Drawing colour is copied component by
            ' component into a System.Windows.Media colour. For example, A=255, R=10, G=20, B=30
            ' becomes Color.FromArgb(255, 10, 20, 30) with the same four bytes.
            With CarouselView
                ' The top and bottom stops take SecondaryBackColor and the upper-bottom stop takes
                ' HighlightColor, giving a light band between two outer stops of the same colour.
                .GetGradientUpperTop().Color = System.Windows.Media.Color.FromArgb(SecondaryBackColor.A, SecondaryBackColor.R, SecondaryBackColor.G, SecondaryBackColor.B)
                .GetGradientUpperBottom().Color = System.Windows.Media.Color.FromArgb(HighlightColor.A, HighlightColor.R, HighlightColor.G, HighlightColor.B)
                .GetGradientBottom().Color = System.Windows.Media.Color.FromArgb(SecondaryBackColor.A, SecondaryBackColor.R, SecondaryBackColor.G, SecondaryBackColor.B)
                ' White stays in effect for Office2010Black, the Sparkle modes and
                ' ProfessionalSystem, because those cases never reassign the bookmark text brush.
                .GetTxtBookmark().Foreground = System.Windows.Media.Brushes.White
            End With

            ' Each case overwrites only some of the baseline. A mode missing from this list, or a
            ' new palette mode, gets the baseline unchanged.
            Select Case ThemeManager.GlobalPaletteMode
                Case PaletteModeManager.Office2007Blue
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.office2007
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Simple
                    _bookmarksTreeView.Style.NodeStyle.ForeColor = shortcuttextColor
                    CarouselView.GetTxtBookmark().Foreground = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(shortcuttextColor.A, shortcuttextColor.R, shortcuttextColor.G, shortcuttextColor.B))
                ' Unlike Office2007Blue, this case leaves the tree's node ForeColor at its
                ' baseline and selects with the Office fill style.
                Case PaletteModeManager.Office2010Blue
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.office2007
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Office
                    CarouselView.GetTxtBookmark().Foreground = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(shortcuttextColor.A, shortcuttextColor.R, shortcuttextColor.G, shortcuttextColor.B))
                Case PaletteModeManager.Office2007Silver
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.silver
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Simple
                    CarouselView.GetTxtBookmark().Foreground = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(shortcuttextColor.A, shortcuttextColor.R, shortcuttextColor.G, shortcuttextColor.B))
                    TextColor = shortcuttextColor
                ' The only Office case that changes a carousel gradient stop: the upper-bottom
                ' stop becomes plain white instead of HighlightColor.
                Case PaletteModeManager.Office2010Silver
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.silver
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Gradient
                    CarouselView.GetTxtBookmark().Foreground = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(shortcuttextColor.A, shortcuttextColor.R, shortcuttextColor.G, shortcuttextColor.B))
                    CarouselView.GetGradientUpperBottom().Color = System.Windows.Media.Colors.White
                ' The Black modes repeat the tree's baseline back and fade colours and set
                ' TextColor explicitly, so the tree text contrasts with the Gainsboro thumbnail
                ' panel.
                Case PaletteModeManager.Office2007Black
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.classic
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _thumbnailFlowPanel.BackColor = Drawing.Color.Gainsboro
                    With _bookmarksTreeView.Style
                        .NodeStyle.SelectedFillStyle = FillStyle.Simple
                        .NodeStyle.ForeColor = shortcuttextColor
                        .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                    End With
                    CarouselView.GetTxtBookmark().Foreground = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(shortcuttextColor.A, shortcuttextColor.R, shortcuttextColor.G, shortcuttextColor.B))
                    TextColor = shortcuttextColor
                ' Node text is forced to black, but TextColor is white, so the tree's own
                ' ForeColor set near the end differs from the node style colour. The carousel
                ' bookmark text keeps its white baseline.
                Case PaletteModeManager.Office2010Black
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.classic
                    _searchPanel.PanelBackStyle = CType(49, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(49, PaletteBackStyle)
                    _thumbnailFlowPanel.BackColor = Drawing.Color.Gainsboro
                    With _bookmarksTreeView.Style
                        .NodeStyle.SelectedFillStyle = FillStyle.Gradient
                        .NodeStyle.ForeColor = Drawing.Color.Black
                        .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                    End With
                    TextColor = Drawing.Color.White
                ' The three Sparkle cases share one shape and differ only in their fixed colours.
                ' In each, the selected colour is darker than the hover colour on every component;
                ' for example, SparkleBlue uses selected (31, 72, 164) and hover (79, 180, 228).
                Case PaletteModeManager.SparkleBlue
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.classic
                    _searchPanel.PanelBackStyle = CType(53, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(53, PaletteBackStyle)
                    With _bookmarksTreeView.Style.NodeStyle
                        .SelectedFillStyle = FillStyle.Gradient
                        .SelectedForeColor = Drawing.Color.White
                        .SelectedBackColor = Drawing.Color.FromArgb(31, 72, 164)
                        .HoverBackColor = Drawing.Color.FromArgb(79, 180, 228)
                    End With
                    With _bookmarksTreeView.Style
                        .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                    End With
                    _thumbnailFlowPanel.BackColor = Drawing.Color.Gainsboro
                    _borderColor = Drawing.Color.Blue
                    TextColor = Drawing.Color.White
                Case PaletteModeManager.SparkleOrange
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.classic
                    _searchPanel.PanelBackStyle = CType(53, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(53, PaletteBackStyle)
                    With _bookmarksTreeView.Style.NodeStyle
                        .SelectedFillStyle = FillStyle.Gradient
                        .SelectedForeColor = Drawing.Color.White
                        .SelectedBackColor = Drawing.Color.FromArgb(162, 70, 30)
                        .HoverBackColor = Drawing.Color.FromArgb(219, 164, 72)
                    End With
                    With _bookmarksTreeView.Style
                        .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                    End With
                    _thumbnailFlowPanel.BackColor = Drawing.Color.Gainsboro
                    _borderColor = Drawing.Color.OrangeRed
                    TextColor = Drawing.Color.White
                Case PaletteModeManager.SparklePurple
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.classic
                    _searchPanel.PanelBackStyle = CType(53, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(53, PaletteBackStyle)
                    With _bookmarksTreeView.Style.NodeStyle
                        .SelectedFillStyle = FillStyle.Gradient
                        .SelectedForeColor = Drawing.Color.White
                        .SelectedBackColor = Drawing.Color.FromArgb(84, 36, 171)
                        .HoverBackColor = Drawing.Color.FromArgb(147, 111, 231)
                    End With
                    With _bookmarksTreeView.Style
                        .BackColor = pal.GetBackColor1(CType(49, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(49, PaletteBackStyle), PaletteState.Normal)
                    End With
                    _thumbnailFlowPanel.BackColor = Drawing.Color.Gainsboro
                    _borderColor = Drawing.Color.Purple
                    TextColor = Drawing.Color.White
                ' Custom uses the same panel style value as the preview panel for the search
                ' panel, page and tree background, instead of the value the Office cases use.
                Case PaletteModeManager.Custom
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.blue
                    _previewPanel.PanelBackStyle = CType(57, PaletteBackStyle)
                    _searchPanel.PanelBackStyle = CType(57, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(57, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Solid
                    With _bookmarksTreeView.Style.NodeStyle
                        .SelectedFillStyle = FillStyle.Solid
                        .ForeColor = Drawing.Color.Navy
                    End With
                    With _bookmarksTreeView.Style
                        .BackColor = pal.GetBackColor1(CType(57, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(57, PaletteBackStyle), PaletteState.Normal)
                    End With
                    ' These stops are copied from the tree style's BackColor and FadeColor, so
                    ' they must come after the two tree assignments just above. Moved earlier,
                    ' they would pick up the baseline tree colours.
                    CarouselView.GetGradientUpperTop().Color = System.Windows.Media.Color.FromArgb(_bookmarksTreeView.Style.BackColor.A, _bookmarksTreeView.Style.BackColor.R, _bookmarksTreeView.Style.BackColor.G, _bookmarksTreeView.Style.BackColor.B)
                    CarouselView.GetGradientUpperBottom().Color = System.Windows.Media.Color.FromArgb(_bookmarksTreeView.Style.BackColor.A, _bookmarksTreeView.Style.BackColor.R, _bookmarksTreeView.Style.BackColor.G, _bookmarksTreeView.Style.BackColor.B)
                    CarouselView.GetGradientBottom().Color = System.Windows.Media.Color.FromArgb(_bookmarksTreeView.Style.FadeColor.A, _bookmarksTreeView.Style.FadeColor.R, _bookmarksTreeView.Style.FadeColor.G, _bookmarksTreeView.Style.FadeColor.B)
                    CarouselView.GetTxtBookmark().Foreground = System.Windows.Media.Brushes.DarkBlue
                    TextColor = Drawing.Color.Navy
                ' Like Custom for panels and tree, but the carousel gets fixed grey stops (24,
                ' 122, 26 on each channel) that do not depend on the palette.
                Case PaletteModeManager.ProfessionalSystem
                    _superToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.professional
                    _previewPanel.PanelBackStyle = CType(57, PaletteBackStyle)
                    _searchPanel.PanelBackStyle = CType(57, PaletteBackStyle)
                    _searchPage.PagePalette.PanelBackStyle = CType(57, PaletteBackStyle)
                    _bookmarksTreeView.Style.NodeStyle.SelectedFillStyle = FillStyle.Solid
                    With _bookmarksTreeView.Style.NodeStyle
                        .SelectedFillStyle = FillStyle.Solid
                        .ForeColor = Drawing.Color.Black
                    End With
                    With _bookmarksTreeView.Style
                        .BackColor = pal.GetBackColor1(CType(57, PaletteBackStyle), PaletteState.Normal)
                        .FadeColor = pal.GetBackColor2(CType(57, PaletteBackStyle), PaletteState.Normal)
                    End With
                    With CarouselView
                        ' Dark outer stops around a mid-grey band, all fully opaque (alpha 255).
                        .GetGradientUpperTop().Color = System.Windows.Media.Color.FromArgb(255, 24, 24, 24)
                        .GetGradientUpperBottom().Color = System.Windows.Media.Color.FromArgb(255, 122, 122, 122)
                        .GetGradientBottom().Color = System.Windows.Media.Color.FromArgb(255, 26, 26, 26)
                    End With
                    TextColor = Drawing.Color.Black
            End Select

            ' The Sparkle themes get white text on all preview and info labels. Every other mode
            ' gets defaultTextColor. _changeStatusLink has only its short text set in both branches.
            Select Case ThemeManager.GlobalPaletteMode
                Case PaletteModeManager.SparkleBlue, PaletteModeManager.SparkleOrange, PaletteModeManager.SparklePurple
                    _nameHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _nameHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _urlHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _urlHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _folderHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _folderHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _webSiteHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _webSiteHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _siteLocationLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _siteLocationLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _statusHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _statusHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _savedOnHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _savedOnHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _lastVisitedHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _lastVisitedHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _timesVisitedHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _timesVisitedHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _lastUpdatedHeaderLabel.StateCommon.ShortText.Color1 = Drawing.Color.White
                    _lastUpdatedHeaderLabel.StateCommon.LongText.Color1 = Drawing.Color.White
                    _changeStatusLink.StateCommon.ShortText.Color1 = Drawing.Color.White
                Case Else
                    _nameHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _nameHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _urlHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _urlHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _folderHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _folderHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _webSiteHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _webSiteHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _siteLocationLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _siteLocationLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _statusHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _statusHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _savedOnHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _savedOnHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _lastVisitedHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _lastVisitedHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _timesVisitedHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _timesVisitedHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _lastUpdatedHeaderLabel.StateCommon.ShortText.Color1 = defaultTextColor
                    _lastUpdatedHeaderLabel.StateCommon.LongText.Color1 = defaultTextColor
                    _changeStatusLink.StateCommon.ShortText.Color1 = defaultTextColor
            End Select
            ' Only a viewer already assigned gets the new border colour. A viewer assigned after
            ' this call is not updated by this method.
            If _currentViewer IsNot Nothing Then
                _currentViewer.SelectedColor = _borderColor
            End If

            ' These four colours are fixed and do not depend on the palette or the mode.
            HighlightColor2 = Drawing.Color.Navy
            ErrorColor = Drawing.Color.Red
            ThemeBackColor = Drawing.Color.Brown
            CriticalColor = Drawing.Color.DarkRed
            ' TextColor at this point still holds the per-mode value, so the tree takes the
            ' theme-specific colour before it is overwritten below.
            _bookmarksTreeView.ForeColor = TextColor
            SetTreeNodeColor(NodeColorMode.All, _bookmarksTreeView.Nodes)
            ' This runs after the tree's ForeColor has been taken from TextColor, so the per-theme
            ' TextColor values above reach only the tree. Once the method returns, TextColor
            ' always holds the palette's button text colour. Themes that never assign TextColor in
            ' the first Select Case (Office2007Blue, Office2010Blue, Office2010Silver) therefore
            ' give the tree the current palette's button text colour, set before that Select Case.
            TextColor = pal.GetContentShortTextColor1(PaletteContentStyle.ButtonStandalone, PaletteState.Normal)
        End Sub

        ''' <summary>
        ''' Picks one of three registry reads from the name of the system's default browser. Each
        ''' read uses a different key, the same value name, and a per-browser fallback value.
        ''' </summary>
        Private Function GetDefaultBrowserPath() As String
            ' The comparisons below are exact string equality, so any name that matches neither of
            ' the two decoded strings falls through to the Else branch.
            Dim browserName As String = Browser.GetSystemDefaultBrowser()

            If browserName = ResourceStrings.DecodeString(118714525) Then
                ' GetValue takes the full key path, the value name and a default. The default is
                ' returned when the key exists but holds no such value, and CStr converts the
                ' returned object to the String result.
                Return CStr(My.Computer.Registry.GetValue(ResourceStrings.DecodeString(118705277), ResourceStrings.DecodeString(118705593), ResourceStrings.DecodeString(118705577)))
            ElseIf browserName = ResourceStrings.DecodeString(118714511) Then
                Return CStr(My.Computer.Registry.GetValue(ResourceStrings.DecodeString(118705658), ResourceStrings.DecodeString(118705593), ResourceStrings.DecodeString(118705456)))
            Else
                Return CStr(My.Computer.Registry.GetValue(ResourceStrings.DecodeString(118705472), ResourceStrings.DecodeString(118705593), ResourceStrings.DecodeString(118704783)))
            End If
        End Function

        ''' <summary>
        ''' Maps the checked thumbnail-size button to a content size, then adds fixed padding. Half
        ''' gives 512+13 by 384+120, that is 525 by 504. Third gives 354 by 376, and Quarter gives
        ''' 269 by 312.
        ''' </summary>
        Private Function GetWindowSize() As Size
            Dim finalheight, finalwidth As Integer

            ' The checks run in this order, so if more than one button is checked, the earliest
            ' wins. If none is checked, both values stay 0 and the result is 13 by 120.
            If _viewThumbnailHalfButton.Checked = True Then
                finalwidth = 512
                finalheight = 384
            ElseIf _viewThumbnailThirdButton.Checked = True Then
                finalwidth = 341
                finalheight = 256
            ElseIf _viewThumbnailQuarterButton.Checked = True Then
                finalwidth = 256
                finalheight = 192
            End If

            ' The padding is added outside the If chain, so it applies to every outcome, including
            ' the case where no button is checked.
            Return New Size(width:=finalwidth + 13, height:=finalheight + 120)
        End Function

        ''' <summary>
        ''' Walks the tree depth-first. Files in the given directory are handled first, then each
        ''' subdirectory through a recursive call. Only files are deleted, so the directories
        ''' themselves remain afterwards.
        ''' </summary>
        Private Sub DeleteFilesRecursive(ByVal path As String)
            Dim myDirectory As New DirectoryInfo(path)
            Dim finf As System.IO.FileInfo
            Dim EX As Exception
            Dim ext As String

            ' Each file is handled in its own Try, so a failure on one file (locked, access
            ' denied) is swallowed and the loop moves on to the next.
            For Each finf In myDirectory.GetFiles()
                Try
                    ' The extension, including its leading dot, is lower-cased before the
                    ' comparison, so the match does not depend on the file name's case.
                    ext = finf.Extension.ToLower
                    ' Files with this one extension are kept. Read-only files are also kept,
                    ' because only files whose IsReadOnly is False reach Delete.
                    If ext = ResourceStrings.DecodeString(118717074) Then
                    ElseIf finf.IsReadOnly = False Then
                        finf.Delete()
                    End If
                    ' The progress step of 10 is taken for every file that passes through without
                    ' an exception, whether it was deleted, skipped or read-only. A file whose
                    ' handling throws adds no progress.
                    MessageBoxHelper.IncrementProgress(10)
                Catch EX
                End Try
            Next

            Dim dinf As System.IO.DirectoryInfo
            ' Subdirectories are listed after the file loop and are not wrapped in a Try. An error
            ' from GetDirectories or from a deeper call stops the walk and propagates to the
            ' caller.
            For Each dinf In myDirectory.GetDirectories()
                Me.DeleteFilesRecursive(dinf.FullName)
            Next
        End Sub
#End Region

    End Class
End Namespace
