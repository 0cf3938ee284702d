Imports ComponentFactory.Krypton.Toolkit

Namespace Dialogs

    Partial Public Class frmProperties
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " General Events "

#Region " Control Events "

        Private Sub SetComboBoxHighlight( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs)

            ' Set on StateCommon so the highlight shows in every control state until reset.
            NameComboBox.StateCommon.ComboBox.Border.Color1 = Color.Orange
            NameComboBox.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End Sub

        ' Restore default coloring

        Private Sub ResetComboBoxColors( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs)
            ' Never assigned, so c holds the default Color (Color.Empty), which clears the colours
            ' SetComboBoxHighlight set.
            Dim c As Color
            NameComboBox.StateCommon.ComboBox.Border.Color1 = c
            NameComboBox.StateCommon.ComboBox.Back.Color1 = c
        End Sub

#End Region

#Region " Right-Click Events "

        ''' <summary>
        ''' Sender must be a KryptonContextMenuItem; DirectCast throws InvalidCastException for
        ''' anything else.
        ''' </summary>
        Private Sub HandleClipboardMenuClick( _
          ByVal sender As Object, _
          ByVal e As System.EventArgs)

            'Try casting 'Sender' to a Krypton ContextMenuItem.
            Dim item As KryptonContextMenuItem = DirectCast(sender, KryptonContextMenuItem)

            'Assign a temporary Krypton RichTextBox for use after code if/else.
            Dim richTextBox As KryptonRichTextBox = Nothing

            'Here we are saying that 'richtextbox' is equal to the rich text box
            'that has focus.
            If RichTextBox1.Focused = True Then
                richTextBox = RichTextBox1
            ElseIf RichTextBox2.Focused = True Then
                richTextBox = RichTextBox2
            ElseIf RichTextBox3.Focused = True Then
                richTextBox = RichTextBox3
            End If

            ' When none of the three boxes has focus, the click is ignored.
            If richTextBox IsNot Nothing Then
                ' The items are matched by reference, so only the cmsCopy, cmsCut and cmsPaste
                ' instances act; any other item does nothing.
                Dim b As Boolean = True
                'This will determine what type of rich text action is done

                If b = Object.ReferenceEquals(item, cmsCopy) Then
                    richTextBox.Copy()
                ElseIf b = Object.ReferenceEquals(item, cmsCut) Then
                    richTextBox.Cut()
                ElseIf b = Object.ReferenceEquals(item, cmsPaste) Then
                    richTextBox.Paste()
                End If
            End If
        End Sub

#End Region

#End Region

        Friend Delegate Sub PropertiesState( _
            ByVal p As String)
    End Class

End Namespace
