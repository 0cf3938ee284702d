''' <summary>
''' Lets the user pick a browser whose bookmarks to sync with. Each of the three links stores IE,
''' Firefox or Chrome in one shared field, closes the hosting form and tags that form with a Yes
''' dialog button. The caller then reads the pick through GetSelectedBookmarkType.
''' SetSelectedBookmarkType presets the same field, so if no link is clicked the getter returns that
''' preset, or the enum default if nothing was set.
''' </summary>
Public NotInheritable Class BookmarkSyncPanel
    Private _ExportAs As SolroRa.PeekABoo.Data.BLL.TypeOfBookmark

    Private Sub _lnkSyncWithIE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSyncWithIE.Click
        _ExportAs = SolroRa.PeekABoo.Data.BLL.TypeOfBookmark.IE
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Private Sub _lnkSyncFirefox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSyncWithFirefox.Click
        _ExportAs = SolroRa.PeekABoo.Data.BLL.TypeOfBookmark.Firefox
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Private Sub _lnkSyncChrome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSyncWithChrome.Click
        _ExportAs = SolroRa.PeekABoo.Data.BLL.TypeOfBookmark.Chrome
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Friend Function GetSelectedBookmarkType() As SolroRa.PeekABoo.Data.BLL.TypeOfBookmark
        Return _ExportAs
    End Function

    Friend Sub SetSelectedBookmarkType(ByVal value As SolroRa.PeekABoo.Data.BLL.TypeOfBookmark)
        _ExportAs = value
    End Sub
End Class
