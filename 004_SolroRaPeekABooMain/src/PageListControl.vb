' Builds a row of check buttons in a flow panel, one per page key, where adding a key that is
' already present enlarges and recounts its existing button instead of adding another. Each
' button's Tag holds its page path. Clicking a button, or calling SelectFirstPage, checks it,
' stores that path as the selected page and raises PageSelected. ClearPages empties the panel so a
' new set can be built.
Imports ComponentFactory.Krypton.Toolkit

Public Partial Class PageListControl
    Public Delegate Sub PageSelectedHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public Event PageSelected As PageSelectedHandler

    Private selectedPage As String

    Friend Sub ClearPages()
        Me.flpMain.Controls.Clear()
    End Sub

    Friend Sub AddPageButton(ByVal caption As String, ByVal pagePath As String, ByVal pageKey As String)
        Dim btn As KryptonCheckButton = Nothing
        For Each pageButton As KryptonCheckButton In Me.flpMain.Controls
            ' Names have the form btnHtmlDoc_key_count, so cutting at the last underscore leaves
            ' the key part. For example, "btnHtmlDoc_ab_3" becomes "btnHtmlDoc_ab", and keys that
            ' contain underscores still match.
            If pageButton.Name.Substring(0, pageButton.Name.LastIndexOf("_")) = String.Format("btnHtmlDoc_{0}", pageKey) Then
                btn = pageButton
                ' Each repeat of a key makes the caption one point larger until it reaches 28
                ' points, after which the text turns red instead.
                If btn.StateCommon.Content.ShortText.Font Is Nothing OrElse btn.StateCommon.Content.ShortText.Font.Size < 28 Then
                    btn.StateCommon.Content.ShortText.Font = New Font(btn.StateCommon.Content.ShortText.Font.Name, btn.StateCommon.Content.ShortText.Font.Size + 1)
                Else
                    btn.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Red
                End If
                Exit For
            End If
        Next
        If btn Is Nothing Then
            btn = New KryptonCheckButton()
            With btn
                ' The trailing 1 counts how many times this key has been added.
                .Name = String.Format("btnHtmlDoc_{0}_{1}", pageKey, 1)
                .Tag = pagePath
                .Text = caption
                .StateNormal.Border.Draw = InheritBool.False
                .StateNormal.Back.Draw = InheritBool.False
                ' The default control font supplies only the family name; the next line sets the
                ' size to 10.
                .StateCommon.Content.ShortText.Font = System.Windows.Forms.Control.DefaultFont
                .StateCommon.Content.ShortText.Font = New Font(.StateCommon.Content.ShortText.Font.Name, 10)
                .StateCommon.Border.Rounding = 6
                .StateNormal.Border.Rounding = 6
                .StateTracking.Border.Rounding = 6
                .StateTracking.Border.Draw = InheritBool.False
                .StateTracking.Border.Color1 = System.Drawing.Color.Coral
                .AutoSize = True
                .PaletteMode = PaletteMode.Global
                ' One handler serves every button and tells them apart by sender.
                AddHandler .Click, AddressOf btn_Click
            End With
            Me.flpMain.Controls.Add(btn)
            'Add tooltip
            Me.ttMain.SetToolTip(btn, LocalizedResources.GetText090())
        Else
            ' Reads the count after the last underscore and adds one, so "btnHtmlDoc_ab_2" is
            ' renamed "btnHtmlDoc_ab_3" and its tooltip shows 3.
            Dim num As Integer = CInt(btn.Name.Substring(btn.Name.LastIndexOf("_") + 1)) + 1
            btn.Name = String.Format("btnHtmlDoc_{0}_{1}", pageKey, num)
            Me.ttMain.SetToolTip(btn, String.Format(My.Resources.ttResultsCnt, num))
        End If
    End Sub

    Friend Sub SelectFirstPage()
        ' An empty panel selects nothing and raises no event.
        If Me.flpMain.Controls.Count > 0 Then
            ' Unlike btn_Click, this does not uncheck the other buttons first.
            Dim curbtn As KryptonCheckButton = DirectCast(Me.flpMain.Controls.Item(0), KryptonCheckButton)
            curbtn.Checked = True
            SetSelectedPage(CStr(curbtn.Tag))
            RaiseEvent PageSelected(curbtn, New EventArgs())
        End If
    End Sub

    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unchecks every button so only the clicked one stays checked.
        For Each btn As KryptonCheckButton In Me.flpMain.Controls
            btn.Checked = False
        Next
        Dim curbtn As KryptonCheckButton = DirectCast(sender, KryptonCheckButton)
        curbtn.Checked = True
        SetSelectedPage(CStr(curbtn.Tag))

        'Raise the selected event
        RaiseEvent PageSelected(sender, e)
    End Sub

    ''' <summary>
    ''' Returns Nothing until a page has been selected or set.
    ''' </summary>
    Friend Function GetSelectedPage() As String
        Return selectedPage
    End Function

    Friend Sub SetSelectedPage(ByVal value As String)
        selectedPage = value
    End Sub

End Class
