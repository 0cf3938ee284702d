' Dialog for entering a new bookmark's name, URL, tags and notes, and optionally choosing a folder
' from a tree. It fades in when loaded. The OK and Cancel buttons, and a 90-second idle timer,
' start a fade-out; FadeHandler closes the form only once opacity reaches zero. The fields shared
' between these handlers say which direction to fade and which result to return. SetTreeVisible
' must be called before the form loads, because the load handler fills the folder tree only when
' that flag is set.
Imports System.Text.RegularExpressions
Imports SolroRa.ControlsV.VDialog
Imports SolroRa.ControlsV
Imports SolroRa.EntrySet.Lists

Namespace Dialogs
Partial Public Class frmAddNewBookmark
    ''' <summary>
    ''' Fade direction read by FadeHandler: True raises opacity, False lowers it and eventually
    ''' closes the form.
    ''' </summary>
    Private m_FadingIn As Boolean
    ''' <summary>
    ''' Result assigned to DialogResult only when the fade-out finishes. It stays at its default
    ''' unless OK or Cancel set it first, so an idle close returns that default.
    ''' </summary>
    Private m_FadeDialogResult As DialogResult
    Private m_IdleTimer As Timer
    Private m_FadeTimer As Timer

    Sub New()
        InitializeComponent()
    End Sub

    Sub New(ByVal Heading As String)
        InitializeComponent()
        Me.Text = Heading
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closing is deferred to the fade-out; the form closes once opacity reaches zero.
        m_FadeDialogResult = DialogResult.No
        m_FadingIn = False
        m_FadeTimer.Start()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles btnOK.Click

        Dim vdWarning As New SolroRa.ControlsV.VDialog.VDialog

        ' The name must have at least three characters before the URL is checked. Shorter names
        ' get a warning and leave the dialog open.
        If txtNewName.Text.Length > 2 Then
            Dim bValid As Boolean = IsMatch(cmbNewURL.Text)
            If bValid Then
                m_FadeDialogResult = DialogResult.Yes
                m_FadingIn = False
                m_FadeTimer.Start()
            Else
                With vdWarning
                    .TopMost = True
                    .WindowTitle = LocalizedResources.GetText1217()
                    .MainIcon = VDialogIcon.Warning
                    .MainInstruction = LocalizedResources.GetText518()
                    .Content = LocalizedResources.GetText519()
                    .Buttons = New VDialogButton(0) {New VDialogButton(VDialogResult.OK)}
                    .Show()
                End With
            End If
        Else
            With vdWarning
                .TopMost = True
                .WindowTitle = LocalizedResources.GetText617()
                .MainIcon = VDialogIcon.Warning
                .MainInstruction = LocalizedResources.GetText617()
                .Content = LocalizedResources.GetText1126()
                .Buttons = New VDialogButton(0) {New VDialogButton(VDialogResult.OK)}
                .Show()
            End With
        End If

    End Sub

    Private Function IsMatch(ByVal strText As String) As Boolean

        Dim pattern As New System.Text.StringBuilder
        With pattern
            .Append("^(http://www\.|http://|www\.|https://)")
            .Append("([a-zA-Z0-9_-]+\.)")
            .Append("*")
            .Append("[a-zA-Z]{2,6}")
            .Append("[\w\-\./:?#@!$&'()*+,;=%~]*$")
        End With

        Return Regex.IsMatch(strText, pattern.ToString)

    End Function

    Private Sub AddNewBookmark_Load(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Load

        ' In manual placement the form sits 50 px in from the bottom-right of the working area.
        ' For example, a 1920x1040 area with a 400x300 form gives Top 690 and Left 1470.
        Dim screen As Size = SystemInformation.WorkingArea.Size
        If (Me.StartPosition = FormStartPosition.Manual) Then
            Me.Top = screen.Height - (Me.Height + 50)
            Me.Left = screen.Width - (Me.Width + 50)
        End If
        imgList.Images.Clear()
        imgList.Images.Add(Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_16)

        ' Starting fully transparent lets the fade timer bring the form into view.
        Me.Opacity = 0
        ' Without this, clicking Cancel would close the form at once and skip the fade-out that
        ' btnCancel_Click starts.
        btnCancel.DialogResult = DialogResult.None
        trvFolders.Style.NodeStyle.Font = ComponentFactory.Krypton.Toolkit.KryptonManager.CurrentGlobalPalette.GetContentShortTextFont(ComponentFactory.Krypton.Toolkit.PaletteContentStyle.ButtonStandalone, ComponentFactory.Krypton.Toolkit.PaletteState.ContextNormal)
        If IsTreeVisible() = True Then
            BookmarkTreeBuilder.PopulateBookmarkTree(trvFolders)
            ' If the tree's Tag holds a node key, that node is preselected and scrolled into view.
            If trvFolders.Tag IsNot Nothing Then
                trvFolders.SelectedNode = trvFolders.GetNodeByKey(trvFolders.Tag.ToString)
                If trvFolders.SelectedNode IsNot Nothing Then trvFolders.SelectedNode.EnsureVisible()
            End If
        End If
        m_FadingIn = True
        m_FadeTimer = New Timer
        m_FadeTimer.Interval = 10
        AddHandler m_FadeTimer.Tick, AddressOf FadeHandler
        m_FadeTimer.Start()
        m_IdleTimer = New Timer
        ' After 90 seconds the idle handler fades the form out even if the user is still working.
        m_IdleTimer.Interval = 90000
        AddHandler m_IdleTimer.Tick, AddressOf UserNotTalkingHandler
        m_IdleTimer.Start()
        LoadURLs()
    End Sub

    Private Sub LoadURLs()
        Try
            ' Reads numbered registry values (index 1, 2, 3, …) until one is missing. Only entries
            ' beginning with "http:" are added to the combo, so "https:" entries are skipped. Any
            ' exception is swallowed, which can leave the list empty or partly filled.
            Dim urlRegistry As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(WebsiteStrings.URLsRegistrySection)
            If urlRegistry IsNot Nothing Then
                Dim iCount As Int32 = 1
                Dim strURL As String = urlRegistry.GetValue(String.Format(WebsiteStrings.regValue, iCount)).ToString
                While strURL IsNot Nothing
                    If strURL.StartsWith("http:", StringComparison.OrdinalIgnoreCase) Then
                        Me.cmbNewURL.Items.Add(strURL.Trim)
                    End If
                    iCount += 1
                    strURL = CStr(urlRegistry.GetValue(String.Format(WebsiteStrings.regValue, iCount)))
                End While
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UserNotTalkingHandler(ByVal sender As Object, _
                                      ByVal e As System.EventArgs)
        ' The idle fade-out uses a faster 5 ms interval than the 10 ms fade-in. It does not set
        ' m_FadeDialogResult.
        m_IdleTimer.Stop()
        m_FadingIn = False
        m_FadeTimer = New Timer
        m_FadeTimer.Interval = 5
        AddHandler m_FadeTimer.Tick, AddressOf FadeHandler
        m_FadeTimer.Start()
    End Sub

    ''' <summary>
    ''' One handler serves both directions. When m_FadingIn is True, opacity rises by 0.04 per tick,
    ''' about 25 ticks from 0. When it is False, opacity falls and the form closes at zero.
    ''' </summary>
    Private Sub FadeHandler(ByVal sender As Object, _
                            ByVal e As EventArgs)

        ' Ticks can still arrive while the form is being disposed; those are ignored.
        If Me.Disposing Then Return
        If m_FadingIn Then
            Me.Opacity += 0.04
            If Me.Opacity >= 0.99 Then
                m_FadeTimer.Stop()
                Me.Refresh()
                m_FadingIn = False
            End If
        Else
            Me.Opacity -= 0.04
            ' Fade-out ends only when opacity reaches exactly zero. Both timers are stopped then,
            ' so neither fires after Close.
            If Me.Opacity = 0 Then
                m_FadeTimer.Stop()
                m_IdleTimer.Stop()
                Me.DialogResult = m_FadeDialogResult
                Me.Close()
            End If
        End If
    End Sub

    Private Sub cmbNewURL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewURL.GotFocus

        ' Focused inputs get an orange border and light-yellow background; the LostFocus handlers
        ' reset them.
        cmbNewURL.StateCommon.ComboBox.Border.Color1 = Color.Orange
        cmbNewURL.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
    End Sub

    Private Sub SwitchFocus(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                             Handles txtNewName.KeyDown, cmbNewURL.KeyDown

        If e.KeyCode = Keys.Enter Then
            Dim blnDirection As Boolean = True
            ' blnDirection is always True, so each test simply checks the sender. Enter in the
            ' name box moves focus to the URL combo, and Enter in the combo moves it to OK.
            If blnDirection = (sender Is txtNewName) Then
                cmbNewURL.Focus()
                Exit Sub
            End If

            If blnDirection = (sender Is cmbNewURL) Then
                btnOK.Focus()
            End If
        End If

    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click

        Dim mainForm As SolroRa.PeekABoo.Main.Forms.frmMain = My.Forms.frmMain
        If trvFolders.SelectedNode IsNot Nothing Then
            ' A selected node's Tag is treated as a folder row, and its key is passed in a
            ' one-item list. With nothing selected, an empty list is passed.
            Dim folderData As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = trvFolders.SelectedNode.Tag
            Dim selectedFolders As New List(Of String)
            selectedFolders.Add(folderData.Key)
            mainForm.AddFolder(selectedFolders)
        Else
            mainForm.AddFolder(New List(Of String))
        End If

    End Sub

    Friend Function IsTreeVisible() As Boolean

        Return m_TreeVisible

    End Function

    Private m_TreeVisible As Boolean

    ''' <summary>
    ''' Hiding the tree also shrinks the form to 128 px high. Showing it changes only the flag,
    ''' which the load handler reads.
    ''' </summary>
    Friend Sub SetTreeVisible(ByVal bValue As Boolean)

        If bValue = False Then
            Me.Height = 128
            trvFolders.Visible = False
        End If
        m_TreeVisible = bValue

    End Sub

    Friend Function GetSelectedFolderKey() As String

        ' With no selection, the Tag text of the first top-level node is returned.
        If trvFolders.SelectedNode Is Nothing Then
            Return trvFolders.Nodes(0).Tag.ToString
        Else
            ' A folder node's Tag is its row, a root's its key: the node's Key is the key for both.
            Return trvFolders.SelectedNode.Key
        End If

    End Function

    Private Sub txtNewName_GotFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles txtNewName.GotFocus
        txtNewName.StateCommon.Border.Color1 = Color.Orange
        txtNewName.StateCommon.Back.Color1 = Color.LightYellow
    End Sub

    Private Sub txtNewName_LostFocus(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles txtNewName.LostFocus

        txtNewName.StateCommon.Border.Color1 = Drawing.Color.Empty
        txtNewName.StateCommon.Back.Color1 = Drawing.Color.Empty

    End Sub

    Private Sub trvFolders_GotFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles trvFolders.GotFocus
        trvFolders.Style.BorderColor = Color.Orange
        trvFolders.Style.BackColor = Color.LightYellow
    End Sub

    Private Sub trvFolders_LostFocus(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles trvFolders.LostFocus
        ' The tree is reset to fixed LightGray/White colours, whereas the other inputs reset to
        ' Color.Empty.
        trvFolders.Style.BorderColor = Color.LightGray
        trvFolders.Style.BackColor = Color.White
    End Sub

    Private Sub cmbNewURL_LostFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles cmbNewURL.LostFocus

        cmbNewURL.StateCommon.ComboBox.Border.Color1 = Color.Empty
        cmbNewURL.StateCommon.ComboBox.Back.Color1 = Color.Empty

    End Sub

    Private Sub txtTags_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTags.GotFocus, txtNotes.GotFocus

        ' One pair of handlers serves both the tags and notes boxes; the sender identifies which
        ' box changed focus.
        Dim box As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox = sender
        box.StateCommon.Border.Color1 = Color.Orange
        box.StateCommon.Back.Color1 = Color.LightYellow

    End Sub

    Private Sub txtTags_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTags.LostFocus, txtNotes.LostFocus

        Dim box As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox = sender
        box.StateCommon.Border.Color1 = Color.Empty
        box.StateCommon.Back.Color1 = Color.Empty

    End Sub

    Private Sub cmbNewURL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewURL.SelectedIndexChanged

        Try
            ' Derives a default name from the URL's host, but only while the name box is empty.
            ' For example, a host reduced to "example.com" has its first dot at index 7, which is
            ' greater than 2, so the name becomes "example". A host like "ab.com", with the dot at
            ' index 2, is used whole.
            Dim address As Uri = New Uri(Me.cmbNewURL.Text)
            Dim strName As String = address.Host.Replace(WebsiteStrings.WWW, String.Empty)
            If Me.txtNewName.Text = String.Empty Then
                If strName.IndexOf(".") > 2 Then
                    Me.txtNewName.Text = strName.Substring(0, strName.IndexOf("."))
                Else
                    Me.txtNewName.Text = strName
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim descriptionHelper As New InternetOptionsHelper
            ' The notes box is overwritten with the fetched description on every selection. Any
            ' exception, including an unparsable URL, is swallowed.
            txtNotes.Text = descriptionHelper.GetDescription(Me.cmbNewURL.Text, Me.txtNewName.Text)
            Me.Cursor = Cursors.Default

        Catch ex As Exception
        End Try

    End Sub

End Class
End Namespace
