Imports System.Runtime.InteropServices
Imports Solrora.SHDocVw
Imports SolroRa.EntrySet
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Workspace
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Common.Web
Imports SolroRa.PeekABoo.Common.Forms
Imports SolroRa.PeekABoo.Common.Controls
Imports SolroRa.PeekABoo.Common.Notification
Imports SolroRa.PeekABoo.Common.Features
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports System.Management
Imports System.Net
Imports System.IO
Imports SolroRa.PeekABoo.Common.Utils
Imports SolroRa.PeekABoo.Data.AppData
Imports ComponentFactory.Krypton.Navigator.Menu
Imports System.Runtime.CompilerServices
Imports SolroRa.PeekABoo.Main.WSCommunity

Namespace Forms
 Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "  Workspace plumbing APIs "

    ''' <summary>
    ''' The file, in the program's data folder, that keeps the layout of the docked windows.
    ''' </summary>
    Private Const gWorkspaceConfigFilename As String = "\Workspace.xml"

#End Region

    Private Sub LoadOrSaveConfig(ByVal load As Boolean)
        Dim configFile As String
        Dim AppDataFolder As String = _
            String.Format("{0}\{1}", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), AppServices.GetApplication().Info.ProductName)
        configFile = String.Format("{0}" & gWorkspaceConfigFilename, AppDataFolder)

        ' Any failure while loading or saving is swallowed, so a bad or locked file leaves the
        ' layout as it is.
        Try
            If load Then
                ' On first run there is no file yet, so the layout built in code is kept.
                If File.Exists(configFile) Then
                    _dockingManager.LoadConfigFromFile(configFile)
                End If
            Else
                ' write the cells to the configuration file.
                _dockingManager.SaveConfigToFile(configFile)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BuildDockingLayout()
        _adsenseHeaderGroup.Dock = DockStyle.Right

        _dockableWorkspace.Dock = DockStyle.Fill
        Dim workspace As KryptonDockingWorkspace = _dockingManager.ManageWorkspace(_dockableWorkspace)

        ' Add the content panel so it can be either docked or floated
        _dockingManager.ManageControl(_mainPanel, workspace)
        _dockingManager.ManageFloating(Me)

        ' Create a page that contains the main navigator (the list, duplicates, dead links and search)
        _listPage = New KryptonPage("frmMain_pageList_Name")

        With _listPage
            .Controls.Add(_mainNavigator)
            .Name = "pageList"
            ' The docking manager matches pages by UniqueName, including when it loads a saved
            ' layout, so these names must stay stable.
            .UniqueName = _listPage.Name
        End With
        _mainNavigator.Dock = DockStyle.Fill

        _dockingManager.AddToWorkspace("Workspace", New KryptonPage() {_listPage})

        ' Cells(0) is the workspace cell just created for the list page; hiding its close button
        ' keeps the main list from being closed.
        With _dockingManager.Cells(0)
            .Button.CloseButtonDisplay = ButtonDisplay.Hide
            .Button.ContextButtonAction = ContextButtonAction.None
            .NavigatorMode = NavigatorMode.Panel
        End With

        ' Create a page that shows the folder tree; "Categories" is the name the Folders Pane button asks for
        _foldersPage = New KryptonPage("Folders")

        With _foldersPage
            .Name = "Categories"
            .TextTitle = "Folders"
            .UniqueName = .Name

            ' Remove Features from the page flags so default context is not presented; the
            ' layout of the folders and details pages is kept in the saved configuration
            .ClearFlags(KryptonPageFlags.PageInOverflowBarForOutlookMode Or KryptonPageFlags.DockingAllowWorkspace)
            .Controls.Add(_bookmarkTreePanel)
        End With
        _dockingManager.AddDockspace("Control", DockingEdge.Left, New KryptonPage() {_foldersPage})

        ' Create a page that shows the bookmark's details; "Favorites" is the name the Details Pane button asks for
        _detailsPage = New KryptonPage("Details")

        With _detailsPage
            .Name = "Favorites"
            .TextTitle = "Details"
            .UniqueName = .Name

            ' Remove Features from the page flags so default context is not presented
            .ClearFlags(KryptonPageFlags.PageInOverflowBarForOutlookMode Or KryptonPageFlags.DockingAllowWorkspace)
            .Controls.Add(_bookmarkDetailsPanel)
        End With
        _dockingManager.AddDockspace("Control", DockingEdge.Bottom, New KryptonPage() {_detailsPage})

        ' Cells(2) is the details cell only because it is the third cell created, after the workspace
        ' and the left dockspace; reordering those calls changes the index.
        _dockingManager.Cells(2).StarSize = "170"

        ' Only the docked cells get header groups; the workspace cell stays in Panel mode.
        For Each cell As KryptonWorkspaceCell In _dockingManager.CellsDocked
            cell.NavigatorMode = NavigatorMode.HeaderGroup
        Next

        ' The saved layout is applied after every page exists, so it can place pages by their
        ' UniqueName.
        LoadOrSaveConfig(True)

        ' Enabled again after loading, whatever state the saved layout left the cells in.
        _dockingManager.Cells(0).Enabled = True
        _dockingManager.Cells(1).Enabled = True
        _dockingManager.Cells(2).Enabled = True
    End Sub

    ' Restore our cells to our default docking positions
    Private Sub ResetDockingLayout()
        ' Remove all content from across the whole workspace
        _dockingManager.RemovePages(New KryptonPage() {_listPage, _foldersPage, _detailsPage}, False)

        ' Add the main page back into the workspace
        _dockingManager.AddToWorkspace("Workspace", New KryptonPage() {_listPage})

        ' Set correct properties for the workspace cells
        With _dockingManager.Cells(0).Button
            .CloseButtonDisplay = ButtonDisplay.Hide
            .ContextButtonAction = ContextButtonAction.None
        End With

        _dockingManager.Cells(0).NavigatorMode = NavigatorMode.Panel
        _dockingManager.Cells(0).Enabled = True

        ' Add the folders and details back into spaces
        _dockingManager.AddDockspace("Control", DockingEdge.Left, New KryptonPage() {_foldersPage})
        _dockingManager.AddDockspace("Control", DockingEdge.Bottom, New KryptonPage() {_detailsPage})

        _dockingManager.Cells(2).StarSize = "170"

        _dockingManager.Cells(1).Enabled = True
        _dockingManager.Cells(2).Enabled = True

        For Each cell As KryptonWorkspaceCell In _dockingManager.CellsDocked
            cell.NavigatorMode = NavigatorMode.HeaderGroup
        Next
    End Sub


#Region "License Related Code"

    Private Sub OnAccountSummaryListCompleted(ByVal sender As Object, ByVal e As AccountSummaryListCompletedEventArgs)
        ' Stays at Date.MinValue, year 1, when there are no rows or the call failed; the check
        ' below relies on that.
        Dim LastRenewal As Date

        Dim smallFont As New System.Drawing.Font(SystemFonts.MenuFont, FontStyle.Regular)
        ' Two points below the menu font, for example 9 pt becomes 7 pt.
        Dim smallerFont As New System.Drawing.Font(SystemFonts.MenuFont.FontFamily.Name, smallFont.Size - 2, FontStyle.Regular)

        ' Cleared first so a repeated completion does not add the same products twice.
        _syncBookmarksItems.Items.Clear()

        ' Sum over all rows, for example rows of 3 and 2 users give 5.
        Dim userCount As Integer

        Try
            If (e.Error Is Nothing) Then
                For Each dr As System.Data.DataRow In e.Result.Tables("AccountSummaryList").Rows
                    userCount += CType(dr("UserCount"), Integer)
                    ' Keeps the latest renewal date across all rows.
                    If LastRenewal < CType(dr("RenewDate"), Date) Then LastRenewal = CType(dr("RenewDate"), Date)

                    'Create checkboxes for License dropdown
                    Dim kb As New KryptonContextMenuItem(CType(dr("ProductName"), String))

                    With kb
                        .StateNormal.ItemTextAlternate.LongText.Font = smallerFont
                        .ExtraText = String.Format(LocalizedResources.GetText234(), dr("Name"), Environment.NewLine, dr("UserCount"), dr("RenewDate"))
                        .Tag = dr("ProductName")
                        ' The entry matching this computer's name is shown unchecked and cannot be
                        ' toggled.
                        If CType(dr("ProductName"), String) = AppServices.GetComputer().Name Then
                            .Checked = False
                            .Enabled = False
                        Else
                            .Checked = True
                        End If
                        .CheckOnClick = True
                    End With

                    _syncBookmarksItems.Items.Add(kb)
                Next
            End If

            ' This also runs when e.Error is set, so the labels then show 0 users and the first
            ' payment text.
            _favoriteTotalLabel.TextLine1 = String.Format(LocalizedResources.GetText745() & ": {0}", userCount)

            If LastRenewal.Year = 1 Then
                _favoriteDateLabel.TextLine1 = "(First Payment Outstanding)"
            Else
                _favoriteDateLabel.TextLine1 = String.Format(LocalizedResources.GetText1079() & ": {0} {1}", LastRenewal.ToShortDateString, LastRenewal.ToShortTimeString)
            End If
        Catch cex As WebException
            ' A WebException ends the handler with no message, and the labels keep their previous
            ' text.
            Exit Sub
        Catch ex As Exception
            ' Only an inner message starting with this text switches the form offline; the error
            ' is still shown either way.
            If (ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message.StartsWith(LocalizedResources.GetText1135())) Then
                SetOnlineState(False)
            End If
            MessageBoxHelper.ShowMessage(String.Format("Error loading license information: {0}", ex.ToString()), LocalizedResources.GetText356(), True)
        End Try
    End Sub

#End Region


End Class
End Namespace
