Imports ComponentFactory.Krypton.Toolkit

Namespace Community

''' <summary>
''' Lists the computers whose bookmarks the community account holds. OK raises, for each computer
''' picked, SyncDeleteLocal (drop the local copies) and/or SyncDeleteServer (drop them from the
''' account), as the two boxes ask; the owner carries the deletes out.
''' </summary>
Public Class frmCommunityDelete
    Inherits KryptonForm

    Friend Event SyncDeleteLocal(ByVal sender As Object, ByVal e As MessageEventArgs)
    Friend Event SyncDeleteServer(ByVal sender As Object, ByVal e As MessageEventArgs)

    Friend WithEvents CommunityUserList As New ListBox() With {.SelectionMode = SelectionMode.MultiExtended, .IntegralHeight = False}
    Friend WithEvents DeleteLocalCheckBox As New KryptonCheckBox()
    Friend WithEvents DeleteServerCheckBox As New KryptonCheckBox()
    Friend WithEvents OkButton As New KryptonButton()
    Friend WithEvents CancelBtn As New KryptonButton()

    Private _registrationCode As String

    Public Property RegistrationCode() As String
        Get
            Return _registrationCode
        End Get
        Set(ByVal value As String)
            _registrationCode = value
        End Set
    End Property

    Public Sub New()
        Text = "Remove computers"
        ClientSize = New Size(360, 300)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        CommunityUserList.SetBounds(10, 10, 340, 180)
        DeleteLocalCheckBox.SetBounds(10, 198, 340, 20)
        DeleteLocalCheckBox.Values.Text = "Remove their bookmarks from this computer"
        DeleteLocalCheckBox.Checked = True
        DeleteServerCheckBox.SetBounds(10, 222, 340, 20)
        DeleteServerCheckBox.Values.Text = "Remove them from the community account"
        DeleteServerCheckBox.Checked = True
        OkButton.SetBounds(164, 264, 90, 25)
        OkButton.Values.Text = LocalizedResources.GetText679()
        CancelBtn.SetBounds(260, 264, 90, 25)
        CancelBtn.Values.Text = LocalizedResources.GetText123()
        CancelBtn.DialogResult = DialogResult.Cancel
        AcceptButton = OkButton
        CancelButton = CancelBtn
        Dim panel As New KryptonPanel() With {.Dock = DockStyle.Fill}
        panel.Controls.AddRange(New Control() {CommunityUserList, DeleteLocalCheckBox, DeleteServerCheckBox, OkButton, CancelBtn})
        Controls.Add(panel)
    End Sub

    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        For Each item As KryptonListItem In CommunityUserList.SelectedItems.Cast(Of KryptonListItem)().ToList()
            If DeleteLocalCheckBox.Checked Then RaiseEvent SyncDeleteLocal(Me, New MessageEventArgs(item.ShortText))
            If DeleteServerCheckBox.Checked Then RaiseEvent SyncDeleteServer(Me, New MessageEventArgs(item.ShortText))
            CommunityUserList.Items.Remove(item)
        Next
        DialogResult = DialogResult.OK
    End Sub

End Class

End Namespace
