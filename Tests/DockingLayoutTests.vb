Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon
Imports Xunit

Public Class DockingLayoutTests
    Inherits DataTestBase

    ' The start over a new profile builds the docking layout; with the details pane hidden,
    ' View > Reset Layout brings back the folders and details pages on their edges.
    <Fact>
    Public Sub ResetLayoutAfterTheStartBringsBackFoldersAndDetails()
        WithMainWindow(Sub(form)
                           Dim manager As KryptonDockingManager = CType(Member(form, "_dockingManager"), KryptonDockingManager)
                           CType(Member(form, "_viewDetailsPanelButton"), KryptonRibbonGroupButton).PerformClick()
                           Assert.False(manager.Cells(2).Visible)
                           CType(Member(form, "_viewResetLayoutButton"), KryptonRibbonGroupButton).PerformClick()
                           Assert.Equal({"Categories Left", "Favorites Bottom"}, manager.CellsDocked.Where(Function(c) c.Visible).Select(Function(c) c.Pages(0).UniqueName & " " & c.Dock.ToString()))
                       End Sub)
    End Sub

    ' Reset Layout takes out the page that holds the focused list, or the thumbnail that is the form's
    ' active control (Mono then moved the focus into the emptied cell and threw); the list comes back
    ' shown in the workspace cell.
    <Fact>
    Public Sub ResetLayoutWithTheListFocusedBringsTheListBack()
        AddFavorite("News", "Daily", "http://example.com/Daily")
        WithMainWindow(Sub(form)
                           Dim list = CType(Member(form, "_linksDataGridView"), DataGridView)
                           CType(Member(form, "_favoriteViewDetailsButton"), KryptonRibbonGroupButton).PerformClick()
                           ListFolder(form, "News")
                           Assert.True(list.Rows.Count = 1 AndAlso list.Focus())
                           CType(Member(form, "_viewResetLayoutButton"), KryptonRibbonGroupButton).PerformClick()
                           Assert.Same(Member(form, "_listPage"), CType(Member(form, "_dockingManager"), KryptonDockingManager).Cells(0).SelectedPage)
                           Assert.True(list.Visible)
                           ' A clicked thumbnail stays the form's active control while its hover preview has the focus.
                           Dim panel = CType(Member(form, "_thumbnailFlowPanel"), Control)
                           CType(Member(form, "_favoriteViewThumbnailButton"), KryptonRibbonGroupButton).PerformClick()
                           ListFolder(form, "News")
                           form.ActiveControl = panel.Controls(0)
                           Using other As New Form()
                               other.Show()
                               other.Activate()
                               Application.DoEvents()
                               Assert.False(form.ContainsFocus)
                               CType(Member(form, "_viewResetLayoutButton"), KryptonRibbonGroupButton).PerformClick()
                           End Using
                           Assert.Same(Member(form, "_listPage"), CType(Member(form, "_dockingManager"), KryptonDockingManager).Cells(0).SelectedPage)
                           Assert.True(panel.Visible)
                       End Sub)
    End Sub
End Class
