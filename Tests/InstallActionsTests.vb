Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Peek_A_Boo.Install.Actions
Imports Xunit

Public Class InstallActionsTests
    ' The uninstall helper's job as the program runs it: frmDisplay's Load asks, then removes the data folder only on Yes.
    <Theory>
    <InlineData(DialogResult.Yes, False)>
    <InlineData(DialogResult.No, True)>
    Public Sub DataFolderIsRemovedOnlyOnYes(answer As DialogResult, kept As Boolean)
        Dim home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", home)
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Peek-A-Boo")
        Assert.StartsWith(home, folder)
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "bookmarks.db"), "data")
        KryptonMessageBox.Answer = answer
        Try
            Using form As New frmDisplay
                form.Show()
            End Using
            ' frmDisplay's Application.Exit leaves a quit message that would end the next test's modal dialog at once.
            Application.DoEvents()
        Finally
            KryptonMessageBox.Answer = Nothing
        End Try
        Assert.Equal(kept, Directory.Exists(folder))
    End Sub
End Class
