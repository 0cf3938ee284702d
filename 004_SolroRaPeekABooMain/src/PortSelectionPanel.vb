''' <summary>
''' Offers three port choices as links and returns the one picked. Clicking a link stores PortOnly,
''' PortPreviews or PortAll in _Result, closes the parent form and tags it with a Yes dialog button,
''' and the caller reads the choice through GetPortSelection. SetPortSelection presets the value
''' that is returned if no link is clicked. SetUseAltLabels switches all three link captions between
''' two sets of localized texts. It writes to the link controls directly, so the panel's controls
''' must already exist, and captions change only when it is called, not when the flag is read.
''' </summary>
Public NotInheritable Class PortSelectionPanel
    Private _Result As PortSelection
    Private _UseAltLabels As Boolean

    Public Function GetPortSelection() As PortSelection
        Return _Result
    End Function
    Public Sub SetPortSelection(ByVal result As PortSelection)
        _Result = result
    End Sub

    Public Function GetUseAltLabels() As Boolean
        Return _UseAltLabels
    End Function
    Public Sub SetUseAltLabels(ByVal value As Boolean)
        _UseAltLabels = value
        If (_UseAltLabels) Then
            lnkPortAll.Text = LocalizedResources.GetText494()
            lnkPortOnly.Text = LocalizedResources.GetText493()
            lnkPortPreviews.Text = LocalizedResources.GetText492()
        Else
            lnkPortAll.Text = LocalizedResources.GetText398()
            lnkPortOnly.Text = LocalizedResources.GetText397()
            lnkPortPreviews.Text = LocalizedResources.GetText396()
        End If
    End Sub

    Private Sub _lnkPortOnly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkPortOnly.Click
        _Result = PortSelection.PortOnly
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Private Sub _lnkPortPreviews_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkPortPreviews.Click
        _Result = PortSelection.PortPreviews
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

    Private Sub _lnkPortAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkPortAll.Click
        _Result = PortSelection.PortAll
        Me.ParentForm.Close()
        Me.ParentForm.Tag = New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Yes)
    End Sub

End Class
