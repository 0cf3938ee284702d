' Highlights the error text box while it has focus with an orange border and light yellow
' background, then drops both colours when focus leaves.
Imports ComponentFactory.Krypton.Toolkit

Public Partial Class ErrorReportControl

    Private Sub txtError_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtError.GotFocus
        Me.txtError.StateCommon.Border.Color1 = System.Drawing.Color.Orange
        Me.txtError.StateCommon.Back.Color1 = System.Drawing.Color.LightYellow
    End Sub

    Private Sub txtError_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtError.LostFocus
        ' An unassigned Color is Color.Empty, so this undoes the focus colours set above.
        Dim emptyColor As System.Drawing.Color
        Me.txtError.StateCommon.Border.Color1 = emptyColor
        Me.txtError.StateCommon.Back.Color1 = emptyColor
    End Sub
End Class
