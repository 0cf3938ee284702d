Imports System.Reflection
Imports SolroRa.PeekABoo.Main.Dialogs
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

Public Class RegistrationTests
    Inherits DataTestBase

    ' Help > Register: the registration dialog, opened as RetryRegistration opens it, loads its birth years and Cancel closes it.
    <Fact>
    Public Sub RegistrationDialogLoadsAndCancelCloses()
        Dim years As Integer = -1
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog = Application.OpenForms.OfType(Of frmRegister).FirstOrDefault
                                       If dialog Is Nothing Then Return
                                       timer.Stop()
                                       years = CType(dialog.Controls.Find("cmbBirthYear", True).Single(), ComboBox).Items.Count
                                       CType(dialog.Controls.Find("btnCancel", True).Single(), Button).PerformClick()
                                   End Sub
            timer.Start()
            Using form As New frmMain()
                Assert.False(CBool(GetType(frmMain).GetMethod("RetryRegistration", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing)))
            End Using
        End Using
        Assert.Equal(101, years)
    End Sub
End Class
