Imports System.Reflection
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

Public Class DockingLayoutTests
    Inherits DataTestBase

    Private Shared Function Member(Of T)(ByVal form As frmMain, ByVal name As String) As T
        Return CType(GetType(frmMain).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), T)
    End Function

    ' The start over a new profile builds the docking layout; with the details pane hidden,
    ' View > Reset Layout brings back the folders and details pages on their edges.
    <Fact>
    Public Sub ResetLayoutAfterTheStartBringsBackFoldersAndDetails()
        KryptonMessageBox.Answer = DialogResult.OK
        Try
            Using form As New frmMain()
                form.Show()
                Dim manager As KryptonDockingManager = Member(Of KryptonDockingManager)(form, "_dockingManager")
                Member(Of KryptonRibbonGroupButton)(form, "_viewDetailsPanelButton").PerformClick()
                Assert.False(manager.Cells(2).Visible)
                Member(Of KryptonRibbonGroupButton)(form, "_viewResetLayoutButton").PerformClick()
                Assert.Equal({"Categories Left", "Favorites Bottom"}, manager.CellsDocked.Where(Function(c) c.Visible).Select(Function(c) c.Pages(0).UniqueName & " " & c.Dock.ToString()))
                form.Close()
            End Using
        Finally
            KryptonMessageBox.Answer = Nothing
        End Try
    End Sub
End Class
