' Holds the bookmark properties dialog's event handlers. They highlight the URL box while it has
' focus and send Copy, Cut and Paste menu clicks to whichever text box has focus. On load, each
' column of _bookmarkRow is copied into its control, with empty text or zero used for null
' columns. A stored schedule is parsed into _schedule, which ShowSchedule mirrors into the
' interval text and label. On OK the controls are written back, tags are rebuilt if they changed,
' the data set is saved, and ScheduleUpdated is raised only when the schedule text differs from
' the stored one.
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL

Namespace Dialogs

    Partial Public Class frmProperties
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " General Events "

#Region " Control Events "

        Private Sub SetComboBoxHighlight( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmbURL.Enter

            ' These colors mark the URL box as active; ResetComboBoxColors undoes both on Leave.
            cmbURL.StateCommon.ComboBox.Border.Color1 = Color.Orange
            cmbURL.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End Sub

        ' Restore default coloring

        Private Sub ResetComboBoxColors( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmbURL.Leave
            ' c is never assigned, so it holds the Color structure's default, Color.Empty, and
            ' both properties get that.
            Dim c As Color
            cmbURL.StateCommon.ComboBox.Border.Color1 = c
            cmbURL.StateCommon.ComboBox.Back.Color1 = c
        End Sub

#End Region

#Region " Right-Click Events "

        ''' <summary>
        ''' One handler serves all three menu items; DirectCast throws InvalidCastException if
        ''' sender is not a KryptonContextMenuItem.
        ''' </summary>
        Private Sub HandleClipboardMenuClick( _
          ByVal sender As Object, _
          ByVal e As System.EventArgs) Handles mncEditCopy.Click, mncEditCut.Click, mncEditPaste.Click

            'Try casting 'Sender' to a Krypton ContextMenuItem.
            Dim item As KryptonContextMenuItem = DirectCast(sender, KryptonContextMenuItem)

            'Assign a temporary Krypton RichTextBox for use after code if/else.
            Dim richTextBox As KryptonRichTextBox = Nothing

            'Here we are saying that 'richtextbox' is equal to the rich text box
            'that has focus.
            If txtName.Focused = True Then
                richTextBox = txtName
            ElseIf txtNotes.Focused = True Then
                richTextBox = txtNotes
            ElseIf txtTags.Focused = True Then
                richTextBox = txtTags
            End If

            ' Only the name, notes and tags boxes take part, so when another control such as the
            ' URL box has focus, richTextBox stays Nothing and the click does nothing.
            If richTextBox IsNot Nothing Then
                ' The items are matched by reference, so only the mncEditCopy, mncEditCut and mncEditPaste
                ' instances act; any other item does nothing.
                Dim b As Boolean = True
                'This will determine what type of rich text action is done

                If b = Object.ReferenceEquals(item, mncEditCopy) Then
                    richTextBox.Copy()
                ElseIf b = Object.ReferenceEquals(item, mncEditCut) Then
                    richTextBox.Cut()
                ElseIf b = Object.ReferenceEquals(item, mncEditPaste) Then
                    richTextBox.Paste()
                End If
            End If
        End Sub

#End Region

#End Region

#Region " Load and Save "

        ''' <summary>
        ''' Fills every page from the bookmark the dialog was opened for. A form built with New()
        ''' has no bookmark and stays empty.
        ''' </summary>
        Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Without this guard every With member below would throw on a Nothing row.
            If _bookmarkRow Is Nothing Then Return
            With _bookmarkRow
                Me.Text = .bookmark_name
                txtName.Text = .bookmark_name
                ' Nullable columns are tested with their Is...Null methods first, because reading
                ' a null column of a typed DataRow throws StrongTypingException.
                cmbURL.Text = If(.IsurlNull, String.Empty, .url)
                ' When a date column is null, ShowDate returns early and both pickers keep their
                ' designer values.
                ShowDate(dsrCreatedDate, tsrCreatedDate, .Isdate_createdNull, .date_created)
                ShowDate(dsrLastUpdated, tsrLastUpdated, .Isdate_last_updatedNull, .date_last_updated)
                ShowDate(dsrLastVisited, tsrLastVisited, .Isdate_last_visitedNull, .date_last_visited)
                ShowDate(dsrLastNotify, tsrLastNotify, .Isdate_last_notificationNull, .date_last_notification)
                nudVisitCount.Value = .count_visited
                txtNotes.Text = If(.IsnotesNull, String.Empty, .notes)
                ' NumericUpDown.Value throws ArgumentOutOfRangeException if the stored number lies
                ' outside the control's Minimum and Maximum.
                nudPercentChanged.Value = If(.Isnotify_changed_percentNull, 0, .notify_changed_percent)
                nudStarRating.Value = If(.Isstar_ratingNull, 0, .star_rating)
                chkUpdated.Checked = .is_updated
                chkNoSync.Checked = .do_not_sync
                chkDeadLink.Checked = .page_is_dead
                chkSoftError.Checked = .page_soft_error
                chkErrorSecurity.Checked = .page_req_security
                txtLocation.Text = .FolderLocation()
                nupPercentageChanged.Value = .html_changed_percent
                ' The page text is the one kept with the latest update.
                Dim latest As Bookmarks.peek_update_historyRow = .Getpeek_update_historyRows().OrderByDescending(Function(h) h.update_date).FirstOrDefault()
                ' With no history rows, txtPageText keeps whatever text it already had.
                If latest IsNot Nothing Then txtPageText.Text = latest.bookmark_text
                txtUserName.Text = If(.Issecurity_user_nameNull, String.Empty, .security_user_name)
                txtPassword.Text = If(.Issecurity_passwordNull, String.Empty, .security_password)
                txtDomain.Text = If(.Issecurity_domainNull, String.Empty, .security_domain)
                txtTags.Text = .GetTags()
                ' An empty schedule string counts as no schedule, so _schedule stays as it was and
                ' ShowSchedule shows the default text.
                If Not .IsscheduleNull AndAlso .schedule.Length > 0 Then
                    _schedule = New ScheduleItem()
                    _schedule.SetData(.schedule)
                End If
            End With
            ShowSchedule()
        End Sub

        ''' <summary>
        ''' Both pickers receive the same full Date value.
        ''' </summary>
        Private Shared Sub ShowDate(ByVal datePicker As KryptonDateTimePicker, ByVal timePicker As KryptonDateTimePicker, ByVal isNull As Boolean, ByVal value As Date)
            If isNull Then Return
            datePicker.Value = value
            timePicker.Value = value
        End Sub

        ''' <summary>
        ''' No schedule of its own means the bookmark follows the default schedule.
        ''' </summary>
        Private Sub ShowSchedule()
            ' txtInterval holds the schedule in its GetData form, because OnOkClick compares it
            ' with the stored schedule column and saves it as is.
            txtInterval.Text = If(_schedule Is Nothing, String.Empty, _schedule.GetData())
            lblIntervalDisplay.Values.Text = If(_schedule Is Nothing, LocalizedResources.GetText974(), _schedule.DisplayText())
        End Sub

        Private Sub OnScheduleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntervalCheck.Click
            Using dlg As New frmSetSchedule()
                ' The dialog edits a copy rebuilt from GetData, so Cancel leaves _schedule
                ' untouched.
                dlg.Schedule = If(_schedule Is Nothing, New ScheduleItem(), New ScheduleItem(_schedule.GetData()))
                If dlg.ShowDialog(Me) = DialogResult.OK Then
                    _schedule = dlg.Schedule
                    ShowSchedule()
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Writes the pages back to the bookmark and saves the data set. A new name that another
        ''' bookmark in the folder already has is not taken.
        ''' </summary>
        Private Sub OnOkClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            ' With no bookmark, nothing is saved and only DialogResult is set.
            If _bookmarkRow IsNot Nothing Then
                Dim scheduleChanged As Boolean
                With _bookmarkRow
                    Dim newName As String = txtName.Text.Trim()
                    ' For example, a bookmark named "News" with "  News  " typed in trims to
                    ' "News", equals the current name and is not renamed, as is an empty box.
                    If newName.Length > 0 AndAlso newName <> .bookmark_name AndAlso Not .RenameCheck(newName) Then .Rename(newName)
                    .url = cmbURL.Text
                    .notes = txtNotes.Text
                    ' CInt rounds the Decimal to the nearest integer, with halves going to the
                    ' even number.
                    .notify_changed_percent = CInt(nudPercentChanged.Value)
                    .star_rating = CInt(nudStarRating.Value)
                    .is_updated = chkUpdated.Checked
                    .do_not_sync = chkNoSync.Checked
                    .page_is_dead = chkDeadLink.Checked
                    .page_soft_error = chkSoftError.Checked
                    .page_req_security = chkErrorSecurity.Checked
                    .security_user_name = txtUserName.Text
                    .security_password = txtPassword.Text
                    .security_domain = txtDomain.Text
                    ' This must run before the next line overwrites the column. A null schedule
                    ' and an empty box count as unchanged, but the column then becomes "" instead
                    ' of null.
                    scheduleChanged = txtInterval.Text <> If(.IsscheduleNull, String.Empty, .schedule)
                    .schedule = txtInterval.Text
                    ' Tags are rebuilt only when the text differs from GetTags. Every old tag row
                    ' is deleted, then each trimmed, non-empty comma piece is added, so "a, ,b"
                    ' gives the tags "a" and "b".
                    If txtTags.Text <> .GetTags() Then
                        For Each tag As Bookmarks.peek_tagsRow In .Getpeek_tagsRows()
                            tag.Delete()
                        Next
                        For Each tag As String In txtTags.Text.Split(","c)
                            If tag.Trim().Length > 0 Then BookmarkDB.ds.peek_tags.Addpeek_tagsRow(_bookmarkRow, tag.Trim())
                        Next
                    End If
                End With
                ' The save runs only after every column and tag change above has been made.
                BookmarkDB.UpdateDS(False)
                ' The event is raised after the save, so handlers see the stored schedule.
                If scheduleChanged Then RaiseEvent ScheduleUpdated(True)
            End If
            ' Setting DialogResult closes the form when it was shown with ShowDialog.
            Me.DialogResult = DialogResult.OK
        End Sub

#End Region

        Friend Delegate Sub PropertiesState( _
            ByVal p As String)
    End Class

End Namespace
