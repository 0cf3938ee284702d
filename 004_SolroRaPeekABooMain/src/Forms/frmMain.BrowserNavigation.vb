' Main-form logic for the embedded browser, the browser filter toggles, status-label shortcuts and
' the carousel bookmark lookup. Navigation events keep _currentDocument pointing at the loaded
' page, and because that field is WithEvents, each reassignment moves the Click handler onto the
' new document. Page clicks and navigations to other hosts both hand their target to OpenDocument.
' Filter changes keep menu items and option buttons in step, store a bit mask in the settings and
' then rebuild the folder view.
Imports SolroRa.IO
Imports SolroRa.Controls
Imports SolroRa.EntrySet
Imports SolroRa.EntrySet.Lists
Imports SolroRa.Drawing
Imports System.Web
Imports SolroRa.Windows
Imports SolroRa.Win32
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Workspace
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Main.Common
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data.Bookmarks
Imports System.Runtime.InteropServices
Imports System.Collections.Specialized
Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.Controls.ComboBox.EntrySet

Namespace Forms

    Partial Public Class frmMain
        Inherits KryptonForm

        Private WithEvents _currentDocument As HtmlDocument

        ''' <summary>
        ''' Returns the first bookmark, in the order of the keys held in the carousel Tag, whose
        ''' image page in either form equals the selected carousel page ignoring case. It returns
        ''' Nothing when Tag holds no list, nothing is selected or no key matches.
        ''' </summary>
        Private Function FindBookmarkForSelection() As peek_bookmarksRow

            Dim bookmark As peek_bookmarksRow
            Dim keys As List(Of String) = CType(CarouselView.Tag, List(Of String))
            Dim pages As StringCollection = CType(CarouselView.GetElementFlow().ItemsSource, StringCollection)

            If keys IsNot Nothing Then
                For Each key As String In keys
                    bookmark = BookmarkDB.GetBookmarkByKey(key)
                    If CarouselView.GetElementFlow().SelectedIndex >= 0 AndAlso bookmark IsNot Nothing Then
                        ' With SelectedIndex 3, HTMLImagePage(False) and then HTMLImagePage(True)
                        ' are lower-cased and compared with pages(3), and a match on either
                        ' returns at once.
                        If bookmark.HTMLImagePage(False).ToLower = pages(CarouselView.GetElementFlow().SelectedIndex).ToLower Then
                            Return bookmark
                        End If
                        If bookmark.HTMLImagePage(True).ToLower = pages(CarouselView.GetElementFlow().SelectedIndex).ToLower Then
                            Return bookmark
                        End If
                    End If
                Next
            End If

            Return Nothing

        End Function

        ''' <summary>
        ''' Shared handler for three menu-item and option-button pairs. Select Case True finds the
        ''' pair the sender belongs to and copies its checked state to the partner.
        ''' </summary>
        Private Sub SyncBrowserFilterMenu(ByVal sender As Object, ByVal e As EventArgs)

            Select Case True
                Case sender Is _viewIeMenuItem
                    _ieOptionsButton.Checked = _viewIeMenuItem.Checked
                Case sender Is _ieOptionsButton
                    _viewIeMenuItem.Checked = _ieOptionsButton.Checked
                Case sender Is _viewFirefoxMenuItem
                    _firefoxOptionsButton.Checked = _viewFirefoxMenuItem.Checked
                Case sender Is _firefoxOptionsButton
                    _viewFirefoxMenuItem.Checked = _firefoxOptionsButton.Checked
                Case sender Is _viewChromeMenuItem
                    _chromeOptionsButton.Checked = _viewChromeMenuItem.Checked
                Case sender Is _chromeOptionsButton
                    _viewChromeMenuItem.Checked = _chromeOptionsButton.Checked
            End Select

            ' The mask is rebuilt from zero on every call so unchecked options drop out. The bits
            ' are 1, 2 and 4, so the first and third checked give 1 + 4 = 5.
            SettingsAccessor.GetSettings().Option_Browser_Filter = 0

            If _ieOptionsButton.Checked Then
                SettingsAccessor.GetSettings().Option_Browser_Filter = 1
            End If
            If _firefoxOptionsButton.Checked Then
                SettingsAccessor.GetSettings().Option_Browser_Filter += 2
            End If
            If _chromeOptionsButton.Checked Then
                SettingsAccessor.GetSettings().Option_Browser_Filter += 4
            End If

            ' The folder view is redrawn in its stored mode after the mask changes.
            RefreshFolderView(SettingsAccessor.GetSettings().Option_Folder_View, False)

        End Sub

        Private Sub OnStatusLabelClick(ByVal sender As Object, ByVal e As EventArgs)

            Select Case True
                Case sender Is _bookmarksStatusLabel
                    ' The bookmarks label calls the page-button handler directly with
                    ' _showManageButton as sender, while the other labels simulate a button click.
                    OnShowPageButtonClick(_showManageButton, New EventArgs)
                Case sender Is _deadLinksStatusLabel
                    _showDeadButton.PerformClick()
                Case sender Is _duplicatesStatusLabel
                    _showDuplicatesButton.PerformClick()
            End Select

        End Sub

        Private Sub ToggleDropDown(ByVal sender As Object, ByVal e As EventArgs)

            ' ButtonClick comes from the button's own part only, so no check of the drop-down
            ' part (which Mono reports selected whenever the pointer is over the button).
            ' Tag remembers whether the drop-down is open, so each click flips between showing and
            ' hiding it.
            If _browserFilterButton.Tag = ResourceStrings.DecodeString(118697014) Then
                _browserFilterButton.HideDropDown()
                _browserFilterButton.Tag = ResourceStrings.DecodeString(118697018)
            Else
                _browserFilterButton.ShowDropDown()
                _browserFilterButton.Tag = ResourceStrings.DecodeString(118697014)
            End If

        End Sub

        Private Sub OnUpgradeRequested(ByVal sender As Object, ByVal e As EventArgs)
            _helpUpgradeButton.PerformClick()
        End Sub

        Private Sub OnDocumentNavigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs)
            ' Assigning the WithEvents field detaches OnDocumentClick from the previous document
            ' and attaches it to this one.
            _currentDocument = CType(_mainWebBrowser, WebBrowser).Document
        End Sub

        Private Sub OnDocumentClick(ByVal sender As Object, ByVal e As HtmlElementEventArgs) Handles _currentDocument.Click

            ' Any exception is swallowed, including a null element when nothing lies under the
            ' point, so a failed lookup does nothing.
            Try
                Dim el As HtmlElement = _currentDocument.GetElementFromPoint(_clickPoint)

                ' Upper-casing makes the tag match ignore case. Either of the two names opens the
                ' element's attribute value through OpenDocument.
                Dim src As String = el.TagName.ToUpper

                Select Case src
                    Case ResourceStrings.DecodeString(118726217), ResourceStrings.DecodeString(118697001) : OpenDocument(el.GetAttribute(ResourceStrings.DecodeString(118697043)), False)
                End Select

            Catch ex As Exception
            End Try

        End Sub

        Private Sub OnNavigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)

            ' Until the first Navigated event sets _currentDocument, nothing is cancelled here, so
            ' the initial page load goes through.
            If Not _currentDocument Is Nothing Then

                ' Two hosts may load inside the control. Any other navigation is cancelled and
                ' opened through OpenDocument instead.
                Select Case e.Url.Host

                    Case ResourceStrings.DecodeString(118697028)
                    Case ResourceStrings.DecodeString(118697062)

                    Case Else
                        e.Cancel = True
                        OpenDocument(e.Url.AbsoluteUri, False)

                End Select

            End If

        End Sub

        ''' <summary>
        ''' BookmarkRowHandler and BookmarkRowAction share a signature but are distinct delegate
        ''' types, so neither converts to the other without wrapping.
        ''' </summary>
        Private Delegate Sub BookmarkRowHandler(ByVal row As peek_bookmarksRow)
        Private Delegate Sub FolderRowHandler(ByVal row As peek_foldersRow)
        Private Delegate Sub TextHandler(ByVal text As String)
        Friend Delegate Sub DialogMode(ByVal sender As Object, ByVal e As ThumbnailImageEventArgs)
        Private Delegate Sub BookmarkRowAction(ByVal row As peek_bookmarksRow)
        Private Delegate Sub NavigateInvoker(ByVal url As String)

    End Class

End Namespace
