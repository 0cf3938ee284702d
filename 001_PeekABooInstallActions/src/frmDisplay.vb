''' <summary>
''' On load, asks whether to delete the per-user application data folder and deletes it on Yes, then
''' opens a web page and exits; failures in those steps are swallowed so the exit still runs.
''' </summary>
Public Class frmDisplay

    Private Sub frmDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the form before the confirmation dialog so that it appears during load.
        Me.Show()
        Try
            If System.IO.Directory.Exists(String.Format("{0}\Peek-A-Boo", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))) Then
                If ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Are you sure you want to remove all preview and application data files", "Removing Application Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' True deletes recursively, including every file and subfolder.
                    System.IO.Directory.Delete(String.Format("{0}\Peek-A-Boo", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)), True)
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            ' Opens the page in the default browser through the shell.
            Process.Start("http://www.vendor.example/uninstall.aspx")
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono finds xdg-open but does not start it: the page goes to xdg-open directly.
            Process.Start("xdg-open", "http://www.vendor.example/uninstall.aspx")
        Catch ex As Exception
        End Try
        ' Exits right after load, so the form is never used interactively.
        Application.Exit()
    End Sub
End Class
