Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL

Namespace Dialogs

''' <summary>
''' Properties of a folder: its name, notes, whether its previews are kept up to date, and a
''' schedule that OK gives to every bookmark in it.
''' </summary>
Public Class frmFolderProperties
    Inherits KryptonForm

    ''' <summary>
    ''' Raised after OK gave the folder's bookmarks a new schedule.
    ''' </summary>
    Friend Event ScheduleUpdated(ByVal enable As Boolean)

    Friend WithEvents txtName As New KryptonTextBox()
    Friend WithEvents lblPath As New KryptonLabel()
    Friend WithEvents txtNotes As New KryptonRichTextBox()
    Friend WithEvents chkNoPreviews As New KryptonCheckBox()
    Friend WithEvents lblSchedule As New KryptonLabel() With {.AutoSize = False}
    Friend WithEvents btnSchedule As New KryptonButton()
    Friend WithEvents btnOK As New KryptonButton()
    Friend WithEvents btnCancel As New KryptonButton()

    Private ReadOnly _folderRow As Bookmarks.peek_foldersRow
    Private _schedule As ScheduleItem
    Private _scheduleChosen As Boolean

    Public Sub New(ByVal key As String)
        _folderRow = BookmarkDB.GetFolderByKey(key)
        ClientSize = New Size(400, 330)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        Dim panel As New KryptonPanel() With {.Dock = DockStyle.Fill}
        Dim y As Integer = 10
        For Each row As KeyValuePair(Of String, Control) In New Dictionary(Of String, Control) From {{"Name:", txtName}, {"Folder:", lblPath}, {"Notes:", txtNotes}}
            Dim caption As New KryptonLabel() With {.Location = New Point(10, y)}
            caption.Values.Text = row.Key
            row.Value.SetBounds(80, y, 310, If(row.Value Is txtNotes, 90, 21))
            panel.Controls.AddRange(New Control() {caption, row.Value})
            y += If(row.Value Is txtNotes, 100, 30)
        Next
        chkNoPreviews.SetBounds(10, y, 380, 20)
        chkNoPreviews.Values.Text = "Do not update the previews"
        lblSchedule.SetBounds(10, y + 30, 280, 60)
        btnSchedule.SetBounds(300, y + 30, 90, 25)
        btnSchedule.Values.Text = LocalizedResources.GetText979()
        btnOK.SetBounds(204, 294, 90, 25)
        btnOK.Values.Text = LocalizedResources.GetText679()
        btnCancel.SetBounds(300, 294, 90, 25)
        btnCancel.Values.Text = LocalizedResources.GetText123()
        btnCancel.DialogResult = DialogResult.Cancel
        AcceptButton = btnOK
        CancelButton = btnCancel
        panel.Controls.AddRange(New Control() {chkNoPreviews, lblSchedule, btnSchedule, btnOK, btnCancel})
        Controls.Add(panel)
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If _folderRow Is Nothing Then Return
        Text = _folderRow.folder_name
        txtName.Text = _folderRow.folder_name
        lblPath.Values.Text = _folderRow.PathFull
        txtNotes.Text = If(_folderRow.IsnotesNull, String.Empty, _folderRow.notes)
        chkNoPreviews.Checked = Not _folderRow.Isdo_not_update_previewsNull AndAlso _folderRow.do_not_update_previews
        lblSchedule.Values.Text = LocalizedResources.GetText974()
    End Sub

    Private Sub OnScheduleClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSchedule.Click
        Using dlg As New frmSetSchedule()
            dlg.Schedule = If(_schedule Is Nothing, New ScheduleItem(), New ScheduleItem(_schedule.GetData()))
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                _schedule = dlg.Schedule
                _scheduleChosen = True
                lblSchedule.Values.Text = If(_schedule Is Nothing, LocalizedResources.GetText974(), _schedule.DisplayText())
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A new name that another folder beside this one already has is not taken.
    ''' </summary>
    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If _folderRow IsNot Nothing Then
            Dim newName As String = txtName.Text.Trim()
            If newName.Length > 0 AndAlso newName <> _folderRow.folder_name AndAlso Not _folderRow.RenameCheck(newName) Then _folderRow.Rename(newName)
            _folderRow.notes = txtNotes.Text
            _folderRow.do_not_update_previews = chkNoPreviews.Checked
            If _scheduleChosen Then
                For Each bookmark As Bookmarks.peek_bookmarksRow In _folderRow.Getpeek_bookmarksRows()
                    bookmark.schedule = If(_schedule Is Nothing, String.Empty, _schedule.GetData())
                Next
            End If
            BookmarkDB.UpdateDS(False)
            If _scheduleChosen Then RaiseEvent ScheduleUpdated(True)
        End If
        DialogResult = DialogResult.OK
    End Sub

End Class

End Namespace
