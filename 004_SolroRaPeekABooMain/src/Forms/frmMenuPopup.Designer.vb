Namespace Forms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmMenuPopup
        Inherits Form

        Private components As System.ComponentModel.IContainer

        Friend WithEvents MenuControl As SettingsPanel

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)

            Try
                If disposing = True Then
                    If Not components Is Nothing Then
                        components.Dispose()
                    End If

                End If

            Finally
                MyBase.Dispose(disposing)
            End Try

        End Sub

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.MenuControl = New SettingsPanel()
            Me.SuspendLayout()
            '
            'MenuControl
            '
            Me.MenuControl.ForeColor = SystemColors.ActiveCaptionText
            Me.MenuControl.Location = New Point(0, 0)
            Me.MenuControl.Name = ResourceStrings.DecodeString(118697352)
            Me.MenuControl.SetSortByIndex(0)
            Me.MenuControl.SetThemeIndex(0)
            Me.MenuControl.SetThumbnailSizeIndex(0)
            Me.MenuControl.SetWorkOffline(False)
            Me.MenuControl.Size = New Size(201, 209)
            Me.MenuControl.TabIndex = 0
            '
            'frmMenuPopup
            '
            Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = AutoScaleMode.Font
            Me.ClientSize = New Size(202, 162)
            Me.Controls.Add(Me.MenuControl)
            Me.FormBorderStyle = FormBorderStyle.None
            Me.Name = ResourceStrings.DecodeString(118697381)
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.Text = ResourceStrings.DecodeString(118697430)
            Me.TopMost = True
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
