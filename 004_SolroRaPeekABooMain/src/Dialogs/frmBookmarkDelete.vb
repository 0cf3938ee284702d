Imports SolroRa.PeekABoo.Data.Bookmarks, SolroRa.PeekABoo.Data.BLL.BookmarkDB, SolroRa.PeekABoo.Common.Bookmark.HTML

Namespace Dialogs
Public Class frmBookmarkDelete
	Private blnFading As Boolean
	Private drpDialogResult As DialogResult
	Private tmrAutoClose As Timer
	Private tmrFade As Timer
	Private bkmT As peek_bookmarksRow
	Private fldT As peek_foldersRow

	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
	End Sub

	Public Sub New(ByVal Key As String)
		MyBase.New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

		If Key IsNot Nothing Then
			If Key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
				MessageLabel.Text = LocalizedResources.GetText057()

				VisitCountLabel.Visible = False
				LastUpdatedLabel.Visible = False
				BookmarkCountLabel.Visible = True

				fldT = GetFolderByKey(Key)

				If fldT IsNot Nothing Then
					NameLabel.Values.ExtraText = fldT.folder_name
					BookmarkCountLabel.Values.ExtraText = CStr(GetBookmarkCount(fldT))
				End If
			Else
				bkmT = GetBookmarkByKey(Key)

				' If the key matches no bookmark, the designer's default labels and text stay on
				' screen.
				If bkmT IsNot Nothing Then
					MessageLabel.Text = LocalizedResources.GetText056()

					' A last-update date equal to this fixed date is shown as localized text
					' instead of a formatted date.
					If bkmT.date_last_updated = #1/1/2010# Then
						LastUpdatedLabel.Values.ExtraText = LocalizedResources.GetText1184()
					Else
						LastUpdatedLabel.Values.ExtraText = bkmT.date_last_updated.ToString(My.Resources.Common.General.DateTimeFormatShortUK)
					End If

					VisitCountLabel.Visible = True
					VisitCountLabel.Values.ExtraText = bkmT.count_visited.ToString()

					LastUpdatedLabel.Visible = True
					BookmarkCountLabel.Visible = False

					NameLabel.Values.ExtraText = bkmT.bookmark_name
				End If
			End If
		End If
	End Sub

	' Return the total number of bookmarks in a folder and its subfolders
	Private Function GetBookmarkCount(ByVal Folder As peek_foldersRow) As Integer
		Dim idxBookmarks As Integer
		Dim arrFoldersChildren() As peek_foldersRow
		Dim itmFolderChildren As peek_foldersRow

		' Counts this folder's own bookmarks, then recurses into each child. For example, 3
		' bookmarks plus one subfolder holding 2 returns 5.
		idxBookmarks += Folder.Getpeek_bookmarksRows.Length()

		arrFoldersChildren = DirectCast(ds.peek_folders.Select(String.Format("folder_parent_key = '{0}'", Folder.folder_id)), peek_foldersRow())

		For Each itmFolderChildren In arrFoldersChildren
			idxBookmarks += GetBookmarkCount(itmFolderChildren)
		Next itmFolderChildren

		Return idxBookmarks
	End Function

	Private Sub NoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoButton.Click
		' The result is only applied once the fade-out reaches zero opacity.
		drpDialogResult = System.Windows.Forms.DialogResult.No
		blnFading = False

		' Start timer for fading mechanism
		tmrFade.Start()
	End Sub

	Private Sub YesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YesButton.Click
		drpDialogResult = System.Windows.Forms.DialogResult.Yes
		blnFading = False

		' Start timer for fading mechanism
		tmrFade.Start()
	End Sub

	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetLabelImages()

		' Start with form being completely invisible
		Me.Opacity = 0

		' Ensure that the form cannot get a dialog result
		NoButton.DialogResult = DialogResult.None

		' Set to fade in
		blnFading = True

		' Initialise tmrFade 
		tmrFade = New Timer()
		tmrFade.Interval = 10
		AddHandler tmrFade.Tick, AddressOf HandleFadeInOut
		tmrFade.Start()

		' Initialise tmrAutoClose 
		tmrAutoClose = New Timer()
		tmrAutoClose.Interval = 90000
		AddHandler tmrAutoClose.Tick, AddressOf HandleAutoClose
		tmrAutoClose.Start()

    End Sub

    Private Sub SetLabelImages()
        LastUpdatedLabel.Values.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Last_Visited_16
        NameLabel.Values.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Page_16
        VisitCountLabel.Values.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Schedule_16
    End Sub

    Private Sub frmBookmarkDelete_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keep the name label aligned with the last updated label
        NameLabel.Left = LastUpdatedLabel.Left

        If fldT IsNot Nothing Then
            IconPicture.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_256
        ElseIf bkmT Is Nothing Then
            IconPicture.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Page_NoImage_128
        Else
            ' The image is rebuilt on every resize so it matches the picture box, which is
            ' anchored on all four sides.
            IconPicture.Image = bkmT.GetHTMLImage(IconPicture.Width, IconPicture.Height, Nothing, True)
        End If
    End Sub

	' Stop and autoclose the dialog
	Private Sub HandleAutoClose(ByVal sender As Object, ByVal e As EventArgs)
		tmrAutoClose.Stop()

		blnFading = False
		tmrFade.Start()
	End Sub

	' Invoked repeatedly by the tmrFade Timer to progressively ramp the Opacity of the form
	Private Sub HandleFadeInOut(ByVal sender As Object, ByVal e As EventArgs)
		' Don't do anything if the Form is being disposed
		If Me.Disposing Then Return

    If (blnFading) Then
      ' Window is fading in, increase Opacity
      Me.Opacity += 0.04

      ' Steps of 0.04 from zero reach full opacity after 25 ticks. The setter clamps at 1.0, so
      ' this test is always passed.
      If (Me.Opacity >= 0.99) Then
        ' If the Opacity is now fully visible then stop the timer
        ' The form will remain fully visible
        tmrFade.Stop()
        Me.Refresh()
        blnFading = False
        ' The fade-out that follows ticks every 5 ms, twice the fade-in rate.
        tmrFade.Interval = 5
      End If
    Else
      ' Window is fading out, decrease Opacity
      Me.Opacity -= 0.04
      IconPicture.Refresh()

      ' The Opacity setter clamps values below zero to zero, so the repeated subtraction lands
      ' exactly on 0.0 and this equality test can end the fade-out.
      If (Me.Opacity = 0.0) Then
        ' Opacity is now 0% so stop the timer
        tmrFade.Stop()
        tmrAutoClose.Stop()
        ' Auto-close never sets drpDialogResult, so in that case it keeps its default,
        ' DialogResult.None.
        Me.DialogResult = drpDialogResult
        Me.Close()
      End If
    End If
	End Sub

End Class
End Namespace
