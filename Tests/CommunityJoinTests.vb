Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Community
Imports Xunit

Public Class CommunityJoinTests
    Inherits DataTestBase

    ' Community > Library: the join wizard's load lists the user's own bookmarks, here four local favourites,
    ' and its A to Z view lists them all again, "2024" (no letter in its name) among them. With the service out
    ' of reach, Create User shows the error and Join goes back to the selection.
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
            CType(Member(form, "UserEmailBox"), Control).Text = "tester@example.com"
            CType(Member(form, "UserNameBox"), Control).Text = "tester"
            CType(Member(form, "UserPasswordBox"), Control).Text = "secret12"
            CType(Member(form, "UserCreateButton"), KryptonButton).PerformClick()
            Assert.StartsWith("ERR", CType(Member(form, "UserErrorLabel"), Control).Text)
            Assert.False(CType(Member(form, "LoadingSpinner"), Control).Visible)
            CType(Member(form, "SelectAllButton"), ButtonSpecHeaderGroup).PerformClick()
            GetType(frmCommunityJoin).GetField("intPage", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, 3)
            GetType(frmCommunityJoin).GetMethod("ChangeGroup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            KryptonMessageBox.Answer = DialogResult.OK
            Try
                CType(Member(form, "NextButton"), KryptonButton).PerformClick()
            Finally
                KryptonMessageBox.Answer = Nothing
            End Try
            Assert.Equal("Join", CType(Member(form, "NextButton"), Control).Text)
        End Using
    End Sub
End Class
