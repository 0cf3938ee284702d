Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Community
Imports Xunit

Public Class CommunityJoinTests
    Inherits DataTestBase

    ' Community > Library: the join wizard's load lists the user's own bookmarks, here four local favourites,
    ' and its A to Z view lists them all again, "2024" (no letter in its name) among them.
    <Fact>
    Public Sub JoinWizardListsTheLocalBookmarks()
        For Each name In {"Daily", "Weekly", "Calculator", "2024"}
            AddFavorite("", name, "http://example.com/" & name)
        Next
        DAL.BookMarkDB.DatabaseVerify()
        BookmarkDB.LoadBookmarks(True)
        Using form As New frmCommunityJoin()
            form.Show()
            Dim grid = CType(form.Controls.Find("dgvLinks", True).Single(), DataGridView)
            Assert.Equal({"2024", "Calculator", "Daily", "Weekly"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Tag IsNot Nothing).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) n))
            CType(Member(form, "ViewAtoZButton"), ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup).PerformClick()
            Assert.Equal({"2024", "Calculator", "Daily", "Weekly"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Tag IsNot Nothing).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) n))
        End Using
    End Sub
End Class
