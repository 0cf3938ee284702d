''' <summary>
''' Asks the user to choose between the Standard and Pro upgrade. Each link stores its choice in
''' _Result, closes the parent form and tags it with a Yes dialog button. The caller reads the
''' choice through GetUpgradeChoice. SetUpgradeChoice presets the value, which is what comes back if
''' neither link is clicked.
''' </summary>
Public NotInheritable Class UpgradePromptPanel
    Private _Result As UpgradeChoice

    Private Sub _lnkUpgradeStandard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUpgradeStandard.Click
        _Result = UpgradeChoice.Standard
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Private Sub _lnkUpgradePro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUpgradePro.Click
        _Result = UpgradeChoice.Pro
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Public Function GetUpgradeChoice() As UpgradeChoice
        Return _Result
    End Function
    Public Sub SetUpgradeChoice(ByVal result As UpgradeChoice)
        _Result = result
    End Sub
End Class
