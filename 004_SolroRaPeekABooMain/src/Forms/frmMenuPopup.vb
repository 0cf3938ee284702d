' Popup form around a menu control. Each SettingChanged event from that control is re-raised as
' PopupRequest, passing the original sender and NamedValue through unchanged.
Namespace Forms

    Public Class frmMenuPopup

        Public Sub New()

            MyBase.New()
            InitializeComponent()

        End Sub

        Public Delegate Sub PopupRequestHandler(ByVal sender As Object, ByVal e As NamedValue)

        Public Event PopupRequest As PopupRequestHandler

        Private Sub MenuControl_SettingChanged(ByVal sender As Object, ByVal e As NamedValue) Handles MenuControl.SettingChanged
            RaiseEvent PopupRequest(sender, e)
        End Sub

    End Class

End Namespace
