' Shows the log, backup and trace files found in one folder in a grid, colours and counts rows by
' their fields, and lets the user save a copy, print, preview, copy rows and refresh. The caller
' supplies the folder through SetLogFolder before the form loads. Load fills the combo box and the
' File Open menu, then picks the first file. That selection raises SelectedIndexChanged, which
' clears the grid, points the watcher at the folder and calls LoadLogFile. Printing builds
' pPrinter in PageSetupAndPrint, and the PrintPage handler draws pages from it. A watcher reloads
' the open file whenever it changes on disk.
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports CoolPrintPreview
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports SolroRa.PeekABoo.Common.Classes.Settings
Imports SolroRa.PeekABoo.Resources


Namespace Forms
Public Class frmLogViewer
    Inherits KryptonForm
#Region "varaibles"
    ''' <summary>
    ''' Folder prefix for every log path. Paths are built by joining it directly to a file name with
    ''' no separator, so it must end with a directory separator.
    ''' </summary>
    Private pstrLogPath As String
    ''' <summary>
    ''' Built anew in PageSetupAndPrint for each print or preview. LogPrintDocument_PrintPage draws
    ''' from it, so it must be set before the document prints.
    ''' </summary>
    Private pPrinter As DataGridViewPrinter
#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the folder that holds the log files
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function GetLogFolder() As String
        Return pstrLogPath
    End Function

    ''' <summary>
    ''' Sets the folder that holds the log files
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SetLogFolder(ByVal strValue As String)
        pstrLogPath = strValue
    End Sub

    Private Sub frmLogViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops change events from reaching the form's controls while it closes.
        LogFilesWatcher.EnableRaisingEvents = False
    End Sub

    Private Sub frmLogViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SaveAsToolButton.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Save_Log_16
        PrintToolButton.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Print_16
        PrintPreviewToolButton.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Print_Preview_16
        RefreshToolButton.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Web_Refresh_16
        CloseToolButton.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Close_16
        SaveAsMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Save_Log_16
        PrintMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Print_16
        PrintPreviewMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Print_Preview_16
        FileRefreshMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Web_Refresh_16
        CloseMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Close_16
        CopyMenuItem.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Edit_Copy_16
        ' The file list is built before a file is selected, and the watcher is enabled only after
        ' that first load.
        Call LoadLogFiles()
        If LogFilesComboBox.Items.Count > 0 Then
            ' Setting Text to an item selects it, which raises SelectedIndexChanged and loads that
            ' file.
            LogFilesComboBox.Text = CStr(LogFilesComboBox.Items(0))
        End If
        LogFilesWatcher.EnableRaisingEvents = True
    End Sub

    ''' <summary>
    ''' Loads all availible log files into the commo box and file menu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadLogFiles()
        ' Makes three passes over one folder listing: log files, then backups, then traces. Each
        ' match is inserted at index 0, so the last group added ends up first. For example, logs a
        ' and b with traces t1 and t2 give the order t2, t1, b, a. A name that starts with more
        ' than one prefix is listed once per matching prefix.
        Dim objFileInfo As FileInfo
        Dim arrFiles As String()
        Dim filePath As String
        Dim objFileMenu As ToolStripMenuItem

        'Load all availible files 
        arrFiles = Directory.GetFiles(Me.GetLogFolder())

        ' Empty our both our menus and combobox
        LogFilesComboBox.Items.Clear()
        ' The combo box and the menu are refilled in step so both show the same files in the same
        ' order.
        FileOpenMenuItem.DropDownItems.Clear()

        ' Read in the log files again
        For Each filePath In arrFiles
            objFileInfo = New FileInfo(filePath)

            ' Only add files whose name starts with the log file name
            If objFileInfo.Name.StartsWith(ApplicationSettings.LogFileName) Then
                ' Insert in position 0 to reverse the order since GetFiles returns order by name ascending
                LogFilesComboBox.Items.Insert(0, objFileInfo.Name)

                ' Add into file menu
                objFileMenu = New ToolStripMenuItem(objFileInfo.Name)
                ' The file name doubles as the item's Name, and btn_Click's Case Else uses it as
                ' the file to open.
                objFileMenu.Name = objFileInfo.Name
                ' These items share btn_Click with the fixed commands. Their names match none of
                ' the fixed cases, so they fall to Case Else.
                AddHandler objFileMenu.Click, AddressOf btn_Click
                FileOpenMenuItem.DropDownItems.Insert(0, objFileMenu)
            End If
        Next

        'Load backup files
        For Each filePath In arrFiles
            objFileInfo = New FileInfo(filePath)

            ' Only add files whose name starts with the backup file name
            If objFileInfo.Name.StartsWith(ApplicationSettings.LogBackupFileName) Then
                ' Insert in position 0 to reverse the order since GetFiles returns order by name ascending
                LogFilesComboBox.Items.Insert(0, objFileInfo.Name)

                ' Add into file menu
                objFileMenu = New ToolStripMenuItem(objFileInfo.Name)
                objFileMenu.Name = objFileInfo.Name
                AddHandler objFileMenu.Click, AddressOf btn_Click
                FileOpenMenuItem.DropDownItems.Insert(0, objFileMenu)
            End If
        Next

        ' Trace files are added last, so they appear at the top of both lists.
        For Each filePath In arrFiles
            objFileInfo = New FileInfo(filePath)

            ' Only add files whose name starts with the trace file name
            If objFileInfo.Name.StartsWith(ApplicationSettings.TraceFileName) Then
                ' Insert in position 0 to reverse the order since GetFiles returns order by name ascending
                LogFilesComboBox.Items.Insert(0, objFileInfo.Name)

                ' Add into file menu
                objFileMenu = New ToolStripMenuItem(objFileInfo.Name)
                objFileMenu.Name = objFileInfo.Name
                AddHandler objFileMenu.Click, AddressOf btn_Click
                FileOpenMenuItem.DropDownItems.Insert(0, objFileMenu)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Load choosen log file
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <remarks></remarks>
    Private Sub LoadLogFile(ByVal filePath As String)
        ' Splits each line on "|" and inserts its fields at grid row 0, so the last line of the
        ' file becomes the top row. Rows are added to whatever the grid already holds, which is
        ' why every caller clears it first. Counters start at zero on each call.
        Dim arrFields As String()
        Dim intAllLines, intNoFavorites, intNoUpdated, intNoErrors As Integer
        Dim strBarSeparator As String = "|"

        ' Enable buttons 
        SaveAsToolButton.Enabled = Not String.IsNullOrEmpty(filePath)
        PrintPreviewToolButton.Enabled = Not String.IsNullOrEmpty(filePath)
        PrintToolButton.Enabled = Not String.IsNullOrEmpty(filePath)
        SaveAsMenuItem.Enabled = Not String.IsNullOrEmpty(filePath)
        PrintPreviewMenuItem.Enabled = Not String.IsNullOrEmpty(filePath)
        PrintMenuItem.Enabled = Not String.IsNullOrEmpty(filePath)
        CopyMenuItem.Enabled = Not String.IsNullOrEmpty(filePath)
        SelectAllMenuItem.Enabled = Not String.IsNullOrEmpty(filePath)

        ' With an empty path the buttons are disabled and the grid and status labels are left
        ' untouched.
        If Not String.IsNullOrEmpty(filePath) Then
            'To read File
            Using objTextParser As TextFieldParser = New TextFieldParser(filePath)

                ' Set the parsing parameters
                objTextParser.SetDelimiters(strBarSeparator)

                ' Begin the parsing
                While Not objTextParser.EndOfData
                    ' A line the parser cannot split raises MalformedLineException, which is not
                    ' caught here.
                    arrFields = objTextParser.ReadFields()

                    ' Begin the processing of fields
                    intAllLines = intAllLines + 1

                    ' Add into grid
                    Me.LogGrid.Rows.Insert(0, arrFields)

                    ' Add styling to grid
                    If (arrFields.Length = 4 AndAlso arrFields(3).ToUpper.StartsWith("FAVORITE")) Then
                        ' Row 0 is the row just inserted. The first matching rule wins, so
                        ' "a|b|ERROR|Favorite sent" has four fields and counts as a favorite, not
                        ' an error.
                        Me.LogGrid.Rows(0).DefaultCellStyle.BackColor = System.Drawing.Color.MistyRose
                        Me.LogGrid.Rows(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                        intNoFavorites = intNoFavorites + 1
                    ElseIf (arrFields.Length >= 3 AndAlso arrFields(2).ToUpper = "UPDATED") Then
                        Me.LogGrid.Rows(0).DefaultCellStyle.BackColor = Color.Honeydew
                        Me.LogGrid.Rows(0).DefaultCellStyle.ForeColor = Color.Green
                        intNoUpdated = intNoUpdated + 1
                    ElseIf (arrFields.Length >= 3 AndAlso arrFields(2).ToUpper = "ERROR") Then
                        Me.LogGrid.Rows(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
                        Me.LogGrid.Rows(0).DefaultCellStyle.ForeColor = Color.DarkBlue
                        intNoErrors = intNoErrors + 1
                    End If
                End While
            End Using


            'set status
            FileStatusLabel.Text = String.Format("The following log is open: {0}", LogFilesComboBox.Text)
            ' This label shows the favorites count. All three counts cover only the rows styled by
            ' the rules above.
            NoLinesLabel.Text = String.Format("No favorites sent: {0}", intNoFavorites)
            NoUpdatedLabel.Text = String.Format("No updated: {0}", intNoUpdated)
            NoErrorLabel.Text = String.Format("No errors: {0}", intNoErrors)

        End If
    End Sub

#End Region

#Region "Grid print methods"
    ''' <summary>
    ''' Handles the commands of the menus, the tool bar and the log file menu items
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsMenuItem.Click, SaveAsToolButton.Click, CopyMenuItem.Click, PrintMenuItem.Click, PrintPreviewMenuItem.Click, CloseMenuItem.Click, SelectAllMenuItem.Click, RefreshToolButton.Click, FileRefreshMenuItem.Click, CloseToolButton.Click, PrintToolButton.Click, PrintPreviewToolButton.Click
        ' Every command is chosen by the Name of the clicked item. Menu items added by
        ' LoadLogFiles carry file names and reach Case Else.
        Dim objMenu As ToolStripItem = CType(sender, ToolStripItem)
        Dim objLogPreview As CoolPrintPreviewDialog
        Dim objLogFileDlg As SaveFileDialog
        Dim objException As Exception

        ' Check for each item
        Select Case objMenu.Name

            ' Copies the file on disk under a new name. Grid contents, sorting and selection are
            ' not used.
            Case SaveAsMenuItem.Name, SaveAsToolButton.Name
                ' Configure the save file dialog box
                objLogFileDlg = SaveFileDialogBox
                objLogFileDlg.Filter = "Log files (*.log)|*.log|All files (*.*)|*.*"
                objLogFileDlg.Title = strTitleSaveAs
                objLogFileDlg.FileName = LogFilesComboBox.Text
                objLogFileDlg.CheckPathExists = True
                objLogFileDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                ' Save the log file under new name
                If objLogFileDlg.ShowDialog(Me) = DialogResult.OK Then
                    Try
                        ' The copy overwrites an existing target, and any failure only shows a
                        ' message.
                        File.Copy(String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text), objLogFileDlg.FileName, True)
                    Catch objException
                        KryptonMessageBox.Show(String.Format("The log file could not be saved as {0}.", objLogFileDlg.FileName), strTitleError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                objLogFileDlg = Nothing

                'Print Document
            Case PrintMenuItem.Name, PrintToolButton.Name
                ' Returns False when no printer is installed or the user cancels the print dialog.
                If PageSetupAndPrint() Then
                    LogPrintDocument.Print()
                End If
                'Print PreVIew
            Case PrintPreviewToolButton.Name, PrintPreviewMenuItem.Name
                ' False skips the printer dialog, so the preview uses the dialog's current printer
                ' settings.
                If PageSetupAndPrint(False) Then
                    objLogPreview = New CoolPrintPreviewDialog()
                    With objLogPreview
                        ' The preview opens at this form's client size and position.
                        .ClientSize = Me.ClientSize
                        .Left = Me.Left
                        .Top = Me.Top
                        .Document = LogPrintDocument
                        .ShowDialog(Me)
                    End With
                End If
                'Close
            Case CloseMenuItem.Name, CloseToolButton.Name
                Me.Close()
                'Copy to clipboard
            Case CopyMenuItem.Name
                Dim objClipboardText As StringBuilder = New StringBuilder
                Dim objDataRow As Windows.Forms.DataGridViewRow
                Dim objDataCells As Windows.Forms.DataGridViewCell

                ' Each selected row becomes one line of formatted cell values, each followed by
                ' "|". For example, cells A and B give "A|B|" plus a newline.
                For Each objDataRow In LogGrid.SelectedRows
                    If objDataRow.Selected Then
                        For Each objDataCells In objDataRow.Cells
                            objClipboardText.AppendFormat("{0}|", objDataCells.FormattedValue)
                        Next objDataCells
                        objClipboardText.Append(Environment.NewLine)
                    End If
                Next objDataRow

                ' The clipboard is cleared even when nothing is selected, so no older content is
                ' left behind.
                My.Computer.Clipboard.Clear()
                If objClipboardText.Length > 0 Then My.Computer.Clipboard.SetText(objClipboardText.ToString, TextDataFormat.Text)

            Case SelectAllMenuItem.Name
                LogGrid.SelectAll()

            Case RefreshToolButton.Name, FileRefreshMenuItem.Name
                ' Clears first because LoadLogFile adds to existing rows. With no file chosen, the
                ' folder is rescanned instead of reloading a file.
                LogGrid.Rows.Clear()
                If String.IsNullOrEmpty(LogFilesComboBox.Text) Then
                    LoadLogFiles()
                Else
                    'Load logfile
                    LoadLogFile(String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text))
                End If

            Case Else
                ' The item's Name is the file name set in LoadLogFiles, so it is used both as the
                ' combo box text and as the path suffix.
                LogFilesComboBox.Text = objMenu.Name
                LogGrid.Rows.Clear()
                'Load logfile
                LoadLogFile(String.Format("{0}{1}", GetLogFolder(), objMenu.Name))

        End Select
    End Sub

    ''' <summary>
    ''' Checks for a printer, restricts the dialog to whole-document printing, and optionally shows
    ''' it. It then copies the chosen settings to LogPrintDocument, with 40-unit margins on every
    ''' side and landscape pages, and builds the grid printer. A False return means nothing should
    ''' print.
    ''' </summary>
    Private Function PageSetupAndPrint(Optional ByVal bPrinter As Boolean = True) As Boolean
        If (Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0) Then
            KryptonMessageBox.Show(Me, strNoPrintToolInst, "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Set the printer name in the print dialog
        With PrintDialogBox
            ' These settings leave only whole-document printing, because page ranges, the current
            ' page, the selection and print-to-file are all turned off.
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = False
            .PrintToFile = False
            .ShowHelp = False
            .ShowNetwork = False
        End With

        ' Ask the user to choose a printer if bPrinter is True
        If bPrinter Then
            If PrintDialogBox.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
        End If
        ' Set the printer name to the printer document
        With LogPrintDocument
            .DocumentName = strReportName
            ' The page settings come from the chosen printer before margins and orientation are
            ' applied. Changing that order would let the printer defaults replace them.
            .PrinterSettings = PrintDialogBox.PrinterSettings
            .DefaultPageSettings = PrintDialogBox.PrinterSettings.DefaultPageSettings
            .DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 40, 40, 40)
            .DefaultPageSettings.Landscape = True
        End With
        ' A new DataGridViewPrinter is bound to LogGrid and LogPrintDocument for every print or
        ' preview run.
        pPrinter = New DataGridViewPrinter(LogGrid, LogPrintDocument, False, True, strReportName, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True)
        Return True
    End Function

    Private Sub LogPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles LogPrintDocument.PrintPage
        Dim bMorePages As Boolean
        ' DrawDataGridView reports whether pages remain. HasMorePages starts False for each page,
        ' so only the True case needs setting.
        bMorePages = pPrinter.DrawDataGridView(e.Graphics)
        If bMorePages = True Then
            e.HasMorePages = True
        End If
    End Sub

#End Region

#Region "Control Button events"
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        ' Clears before loading because LoadLogFile adds rows. The path is always folder plus the
        ' combo box text.
        LogGrid.Rows.Clear()
        'Load logfile
        LoadLogFile(String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text))
    End Sub

#End Region
#Region "Monitor for changes events"
    ''' <summary>
    ''' Auto update user log when new data added, 
    ''' Remark this function don't auto scroll down to new data rows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LogFilesWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles LogFilesWatcher.Changed
        ' Only content changes are handled. Created, deleted and renamed events are ignored.
        Select Case e.ChangeType
            Case IO.WatcherChangeTypes.Changed
                ' Reloads only when the changed file is the one shown, comparing full paths
                ' without regard to case.
                If LogFilesComboBox IsNot Nothing AndAlso e.FullPath.ToLower = String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text).ToLower Then
                    'Prepare grid for update
                    Dim nRowIndex As Integer = LogGrid.FirstDisplayedScrollingRowIndex
                    ' Keeps the scroll position and selected rows from before the reload so they
                    ' can be restored after it.
                    Dim dgRowSelected As DataGridViewSelectedRowCollection = LogGrid.SelectedRows

                    'Suspend grid and hide scrollbars for smooth updatea
                    LogGrid.SuspendLayout()
                    ' Scroll bars are hidden during the clear and reload, and they come back at
                    ' the end.
                    LogGrid.ScrollBars = ScrollBars.None
                    'Add data to grid
                    LogGrid.Rows.Clear()
                    Call LoadLogFile(String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text))

                    'Return to last position
                    If nRowIndex >= 0 AndAlso nRowIndex < LogGrid.Rows.Count Then LogGrid.FirstDisplayedScrollingRowIndex = nRowIndex
                    'Select row again!
                    For Each dgvRowSel As DataGridViewRow In dgRowSelected
                        ' A row is reselected when its first two cell values equal those of a
                        ' previously selected row. Only the first such row is selected for each
                        ' old row.
                        For Each dgvRow As DataGridViewRow In LogGrid.Rows
                            If Object.Equals(dgvRow.Cells(0).Value, dgvRowSel.Cells(0).Value) AndAlso Object.Equals(dgvRow.Cells(1).Value, dgvRowSel.Cells(1).Value) Then
                                dgvRow.Selected = True
                                Exit For
                            End If
                        Next
                    Next

                    ' Restores horizontal scrolling only, whatever the grid showed before.
                    LogGrid.ScrollBars = ScrollBars.Horizontal
                    LogGrid.ResumeLayout()
                End If
        End Select
    End Sub

#End Region

#Region "Combobox menu seletection click events"
    ''' <summary>
    ''' Each new selection clears the grid, points the watcher at the log folder and loads the
    ''' chosen file.
    ''' </summary>
    Private Sub LogFilesComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogFilesComboBox.SelectedIndexChanged
        'Clear grid
        LogGrid.Rows.Clear()
        'Set log path for watcher
        LogFilesWatcher.Path = GetLogFolder()
        'Load logfile
        LoadLogFile(String.Format("{0}{1}", GetLogFolder(), LogFilesComboBox.Text))
    End Sub

#End Region

End Class
End Namespace
