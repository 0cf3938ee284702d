' A Krypton-styled dialog for renaming either a bookmark row or a folder row: it shows the current
' name and an icon, and flags a typed name as in use. On load it fades in through a 10 ms timer
' that raises the form's opacity. OK, Cancel or a 90-second timer reverse the fade. The form
' closes with the stored result only once opacity reaches zero.
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data

Namespace Dialogs
Public Class frmBookmarkRename

    ''' <summary>
    ''' Sets the direction of OnFadeCheck: True raises opacity, False lowers it.
    ''' </summary>
    Private _FadingIn As Boolean

    ''' <summary>
    ''' Kept aside until the fade-out ends, because assigning DialogResult on a modal form would
    ''' close it at once.
    ''' </summary>
    Private _CloseDialogResult As DialogResult

    Private _AutoCloseTimer As Timer
    Private _FaderCheck As Timer

#Region " Bookmark information "

    Private _Bookmark As Bookmarks.peek_bookmarksRow

    Private _Folder As Bookmarks.peek_foldersRow

#End Region

    Sub New()
        'Required by the Windows Form Designer
        InitializeComponent()
    End Sub

    Sub New(ByVal bookmark As Bookmarks.peek_bookmarksRow)
        'Required by the Windows Form Designer
        InitializeComponent()

        ' With no bookmark, both rows stay Nothing, so the name check and the resize redraw do
        ' nothing.
        If bookmark Is Nothing Then Exit Sub
        Me._Bookmark = bookmark
        Me.NameHintLabel.Values.ExtraText = bookmark.bookmark_name
        Me.NewNameBox.Text = bookmark.bookmark_name
        Me.NewNameBox.SelectAll()
        Me.IconBox.Image = bookmark.GetHTMLImage(Me.IconBox.Width, Me.IconBox.Height, Nothing, True)

    End Sub

    Sub New(ByVal folder As Bookmarks.peek_foldersRow)
        'Required by the Windows Form Designer
        InitializeComponent()

        If folder Is Nothing Then Exit Sub
        Me.NameHintLabel.Values.ExtraText = folder.folder_name
        Me.NewNameBox.Text = folder.folder_name
        Me.NewNameBox.SelectAll()

        Me._Folder = folder

        ' Folders use a fixed resource icon, which is why the resize handler redraws only bookmark
        ' images.
        Me.IconBox.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_256

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        ' Cancel ends the dialog with No, not Cancel, so callers must test for No.
        Me._CloseDialogResult = DialogResult.No
        Me._FadingIn = False

        ' Restarting the shared timer with _FadingIn False reverses the fade from the current
        ' opacity, even partway through the fade-in.
        Me._FaderCheck.Start()

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Me._CloseDialogResult = DialogResult.OK
        Me._FadingIn = False

        Me._FaderCheck.Start()

    End Sub

    Private Sub frmBookmarkRename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.SetLabelImages()

        Me.Opacity = 0
        ' Without this, the Cancel button would close the modal form immediately and skip the
        ' fade-out.
        Me.CancelButton.DialogResult = DialogResult.None
        Me._FadingIn = True

        Me._FaderCheck = New Timer
        Me._FaderCheck.Interval = 10
        AddHandler Me._FaderCheck.Tick, AddressOf OnFadeCheck
        Me._FaderCheck.Start()

        Me._AutoCloseTimer = New Timer
        ' After 90,000 ms the dialog fades out with whatever _CloseDialogResult holds; if no
        ' button was pressed, that is the field's default.
        Me._AutoCloseTimer.Interval = 90000
        AddHandler Me._AutoCloseTimer.Tick, AddressOf OnFadeTick
        Me._AutoCloseTimer.Start()

    End Sub

    Private Sub SetLabelImages()
        Me.NameHintLabel.Values.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Last_Visited_16
        Me.NewNameLabel.Values.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Last_Visited_16
    End Sub

    Private Sub OnFormResize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize

        If Me._Bookmark Is Nothing Then Exit Sub
        Me.NameHintLabel.Left = Me.NewNameLabel.Left
        Me.IconBox.Image = Me._Bookmark.GetHTMLImage(Me.IconBox.Width, Me.IconBox.Height, Nothing, True)

    End Sub

    Private Sub OnFadeTick(ByVal sender As Object, ByVal e As EventArgs)

        Me._AutoCloseTimer.Stop()

        Me._FadingIn = False
        ' Halves the tick interval for the automatic fade-out.
        Me._FaderCheck.Interval = 5
        Me._FaderCheck.Start()

    End Sub

    Private Sub OnFadeCheck(ByVal sender As Object, ByVal e As EventArgs)

        'Exit if the control is going to be (or is) disposed.
        If Me.Disposing Then Exit Sub

        If Me._FadingIn Then

            'Increase the Opacity property by a small amount.
            Me.Opacity = Me.Opacity + 0.04

            'Stop the timer when the Opacity is one.
            If Me.Opacity >= 0.99 Then
                Me._FaderCheck.Stop()
                Me.Refresh()

                Me._FadingIn = False
            End If

        Else

            'Decrease the Opacity property by a small amount.
            Me.Opacity = Me.Opacity - 0.04

            Me.IconBox.Refresh()

            ' Form.Opacity clamps negative values to zero, so repeated 0.04 steps end exactly at
            ' 0.0. For example, a full fade from 1.0 takes about 25 ticks.
            If Me.Opacity = 0.0 Then
                Me._FaderCheck.Stop()
                Me._AutoCloseTimer.Stop()

                ' This is the only place DialogResult is set, so the modal loop ends only after
                ' the fade-out.
                Me.DialogResult = Me._CloseDialogResult
                Me.Close()
            End If

        End If

    End Sub

    Private Sub NewNameBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles NewNameBox.GotFocus
        ' Highlights the box while it has focus; LostFocus resets both colors to Empty so the
        ' palette defaults apply again.
        DirectCast(sender, KryptonTextBox).StateCommon.Border.Color1 = Color.Orange
        DirectCast(sender, KryptonTextBox).StateCommon.Back.Color1 = Color.LightYellow
    End Sub

    Private Sub NewNameBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewNameBox.KeyUp
        If Not Me._Bookmark Is Nothing Then
            ' A True RenameCheck counts as in use unless the text equals the current name ignoring
            ' case. Renaming "News" to "news" is never flagged.
            If Me._Bookmark.RenameCheck(Me.NewNameBox.Text) AndAlso Me._Bookmark.bookmark_name.ToLower <> Me.NewNameBox.Text.ToLower Then
                Me.NameInUseLabel.Visible = True
                Me.NewNameBox.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 192)
            Else
                Me.NameInUseLabel.Visible = False
                Me.NewNameBox.StateCommon.Back.Color1 = Color.LightYellow
            End If
        End If
        ' Only one of the two rows is set, so at most one of these checks runs.
        If Not Me._Folder Is Nothing Then
            If Me._Folder.RenameCheck(Me.NewNameBox.Text) AndAlso Me._Folder.folder_name.ToLower <> Me.NewNameBox.Text.ToLower Then
                Me.NameInUseLabel.Visible = True
                Me.NewNameBox.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 192)
            Else
                Me.NameInUseLabel.Visible = False
                Me.NewNameBox.StateCommon.Back.Color1 = Color.LightYellow
            End If
        End If
    End Sub

    Private Sub NewNameBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles NewNameBox.LostFocus
        DirectCast(sender, KryptonTextBox).StateCommon.Border.Color1 = System.Drawing.Color.Empty
        DirectCast(sender, KryptonTextBox).StateCommon.Back.Color1 = System.Drawing.Color.Empty
    End Sub

End Class
End Namespace
