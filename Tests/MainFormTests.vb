Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

''' <summary>
''' The main window's licence check, ValidateLicense, in a fresh home (the registry and the trial
''' dates it keeps); its message boxes are answered OK.
''' </summary>
Public Class MainFormTests
    Inherits DataTestBase

    Private Shared Function ValidateLicense(ByVal code As String, ByVal name As String) As String
        KryptonMessageBox.Answer = DialogResult.OK
        Try
            Using form As New frmMain()
                Return GetType(frmMain).GetMethod("ValidateLicense", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {code, name}).ToString()
            End Using
        Finally
            KryptonMessageBox.Answer = Nothing
        End Try
    End Function

    <Fact>
    Public Sub NoCodeOnAFreshStoreGetsTheTrial()
        Assert.Equal("TrialLicense", ValidateLicense(Nothing, Nothing))
    End Sub

    <Fact>
    Public Sub MadeUpCodeIsNotRegistered()
        Assert.NotEqual("Registered", ValidateLicense(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes("made-up registration code 1234")), "someone"))
    End Sub
End Class
