Imports System.IO
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Main.Dialogs
Imports Xunit

Public Class OptionsTests
    Inherits DataTestBase

    ' Options > General's data location button: the folder dialog opens on the new folder and its OK is
    ' clicked as it shows; the copy's success box is answered OK. The page folder is named by the
    ' running program's product name, 004's (under the test runner each part reads its own). A page
    ' whose full path is 260 characters or longer is copied too.
    <Fact>
    Public Sub DataLocationButtonCopiesThePageFilesIntoTheChosenFolder()
        Dim page As String = Path.Combine(GetType(frmOptions).Assembly.GetCustomAttribute(Of AssemblyProductAttribute)().Product, "pc", "IE", "Page.mht")
        Dim longPage As String = Path.Combine(Path.GetDirectoryName(page), New String("p"c, 200), New String("q"c, 60) & ".mht")
        Dim chosen As String = Directory.CreateDirectory(Path.Combine(Home, "new")).FullName
        WithMainWindow(Sub(main)
                           Using form As New frmOptions
                               form.Show()
                               Dim location As KryptonTextBox = CType(Member(form, "TextBox1"), KryptonTextBox)
                               Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(location.Text, page)))
                               File.WriteAllText(Path.Combine(location.Text, page), "archive")
                               Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(location.Text, longPage)))
                               File.WriteAllText(Path.Combine(location.Text, longPage), "long archive")
                               File.WriteAllText(Path.Combine(location.Text, "Other.txt"), "")
                               CType(Member(form, "FolderBrowserDialog2"), FolderBrowserDialog).SelectedPath = chosen
                               AcceptingDialogs(Sub() CType(Member(form, "Button4"), KryptonButton).PerformClick())
                               Dim until As Date = Now.AddSeconds(30)
                               While Not form.Enabled AndAlso Now < until
                                   Application.DoEvents()
                               End While
                               Assert.Equal(chosen, location.Text)
                           End Using
                       End Sub)
        Assert.Equal("archive", File.ReadAllText(Path.Combine(chosen, page)))
        Assert.Equal("long archive", File.ReadAllText(Path.Combine(chosen, longPage)))
        Assert.False(File.Exists(Path.Combine(chosen, "Other.txt")))
    End Sub
End Class
