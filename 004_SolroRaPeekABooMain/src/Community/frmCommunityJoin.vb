#Region " Imports Directives "

Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data.Bookmarks
Imports SolroRa.PeekABoo.Main.WSCommunity

#End Region

Namespace Community

Public Class frmCommunityJoin


#Region " Class Definitions "

    ''' <summary>
    '''     Enum - Grid view type available
    ''' </summary>
    Private Enum ViewGrouping
        FolderView
        WebsiteView
        AlphaView
    End Enum

    Private intStart As Integer                     'Current print position
    Private _blnCancel As Boolean                   'User cancelled the join
    Private intPage As Integer = 0                  'Current page of the wizard

#End Region

#Region " Property Defintions "

    Private _blnAddBookmarksOnly As Boolean         'User wants to just add bookmarks to current folder

    Public Property AddBookmarksOnly() As Boolean
        Get
            Return _blnAddBookmarksOnly
        End Get
        Set(ByVal Value As Boolean)
            _blnAddBookmarksOnly = Value
        End Set
    End Property

    Private _strRegistrationCode As String

    Public Property RegistrationCode() As String
        Get
            Return _strRegistrationCode
        End Get
        Set(ByVal Value As String)
            _strRegistrationCode = Value
        End Set
    End Property

    Private _colDeadBookmarks As Color          'Color of dead bookmarks
    Private _colUpdatedBookmarks As Color       'Color of updated bookmarks

    Friend Function GetUpdatedColor() As System.Drawing.Color
        Return Me._colUpdatedBookmarks
    End Function

    Friend Function GetDeadPageColor() As System.Drawing.Color
        Return Me._colDeadBookmarks
    End Function
    Friend Sub SetUpdatedColor(ByVal Value As System.Drawing.Color)
        Me._colUpdatedBookmarks = Value
    End Sub
    Friend Sub SetDeadPageColor(ByVal Value As System.Drawing.Color)
        Me._colDeadBookmarks = Value
    End Sub

#End Region

#Region " Methods "

    Public Sub New()
        MyBase.New()

        'This form cal is required by the Windows Form Designer
        InitializeComponent()

    End Sub

    Protected Overrides Sub Finalize()
        Try
            ' Exceptions during finalization are swallowed so they cannot escape the finalizer
            ' thread.
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Routines "

    ''' <summary>
    '''     Joins the selected bookmarks
    ''' </summary>
    ''' <remarks></remarks>
    Private Function JoinBookmarks() As Integer
        Dim intCountSelected As Integer
        Dim resultJoin As Integer

        Me.Cursor = Cursors.AppStarting

        Dim objFav As CommunityFavorite
        Dim wsCommunity As New WSCommunityProxy(Me.RegistrationCode)

        ' Rows are sent one at a time. The cancel flag is checked before each one, and the
        ' DoEvents call below lets a Cancel click be processed between rows.
        For Each dgrNext As DataGridViewRow In Me.SelectionGrid.Rows
            If Me._blnCancel = True Then
                Exit For
            End If
            objFav = New CommunityFavorite()
            With objFav
                .Name = CStr(dgrNext.Cells(FavoriteNameColumn.Name).Value)
                .Url = CStr(dgrNext.Cells(UrlColumn.Name).Value)
                .SiteUrl = CStr(dgrNext.Cells(SiteUrlColumn.Name).Value)
            End With

            wsCommunity.CommunityAddFavortie(objFav, resultJoin)

            ' Counts rows sent to the service. The value placed in resultJoin is not checked.
            intCountSelected += 1

            ' Percent done; for example, 3 of 12 rows gives 25.
            MainProgressBar.Position = CInt((intCountSelected / Me.SelectionGrid.Rows.Count) * 100)

            MainProgressBar.Text = String.Format("{0}%", (CInt((intCountSelected / Me.SelectionGrid.Rows.Count) * 100)))
            Application.DoEvents()
        Next

        Me.Cursor = Cursors.Default

        Return intCountSelected
    End Function


    Private Sub LoadGrid(ByVal eType As ViewGrouping)
        Dim blnOkay As Boolean
        Dim strGroup As String
        Dim intRowNumber As Integer
        Dim strGroupKey As String = String.Empty
        Dim intPos As Integer
        Dim dgrTemp As DataGridViewRow
        Dim blnFound As Boolean

        Cursor.Current = Cursors.WaitCursor

        Me.LinksGrid.Rows.Clear()

        ' Rows are read from the shared bookmark dataset, which the proxy and BookmarkDB also use.
        Dim drBookmarks() As PeekABoo.Data.Bookmarks.peek_bookmarksRow = PeekABoo.Data.BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format("bookmark_type = {0}", 0))

        For Each drNext As PeekABoo.Data.Bookmarks.peek_bookmarksRow In drBookmarks
            If drNext.bookmark_type = TypeOfBookmark.IE Then
                blnOkay = False

                '***
                '   Use the appropriate sorting function
                '***

                Select Case eType
                    Case ViewGrouping.AlphaView
                        intPos = 0

                        'Get first character
                        strGroup = " "
                        ' Skips leading characters until an uppercase A to Z is found, so "3D
                        ' Print" groups under "D". Lowercase letters count because each one is
                        ' upper-cased first. A name with no such letter groups under its last
                        ' character, an empty one under the blank.
                        While Not (Asc(strGroup) >= 65 And Asc(strGroup) <= 90) AndAlso intPos < drNext.bookmark_name.Length
                            strGroup = drNext.bookmark_name.Substring(intPos, 1).ToUpper
                            intPos += 1
                        End While

                        strGroupKey = strGroup
                        blnOkay = True
                    Case ViewGrouping.FolderView
                        blnOkay = True
                        ' The folder key comes out as "#" plus the id, so folder 7 is grouped
                        ' under "#7".
                        strGroupKey = String.Format("Folder id: {0}", drNext.folder_id)
                        strGroupKey = strGroupKey.Replace("Folder id: ", "#")

                    Case ViewGrouping.WebsiteView
                        blnOkay = True
                        strGroupKey = drNext.web_site

                End Select

                If blnOkay = True Then

                    ' A group header row is added only the first time its key appears. Every later
                    ' bookmark with the same key goes beneath that one header.
                    blnFound = False
                    For Each dgrTemp In Me.LinksGrid.Rows
                        If CStr(dgrTemp.Cells(LinkNameColumn.Name).Value) = strGroupKey Then
                            blnFound = True
                            Exit For
                        End If
                    Next

                    If blnFound = False Then
                        ' Header rows get an unchecked box and no Tag. SelectAction and
                        ' LoadSelectedGrid rely on the missing Tag to tell headers apart from
                        ' bookmarks.
                        intRowNumber = Me.LinksGrid.Rows.Add(False, strGroupKey)

                        'Make text appear different for a group
                        Dim dgrGroupHeader As DataGridViewRow
                        dgrGroupHeader = Me.LinksGrid.Rows(intRowNumber)
                        With dgrGroupHeader
                            .DefaultCellStyle.BackColor = Color.DarkGray
                            .DefaultCellStyle.ForeColor = Color.Black
                            .DefaultCellStyle.Font = New Font(Me.LinksGrid.Font, FontStyle.Bold)
                            .Visible = True
                        End With
                    End If

                    '***
                    '   Add bookmark
                    '***
                    intRowNumber = Me.LinksGrid.Rows.Add(True, drNext.bookmark_name, drNext.web_site, drNext.count_visited, IIf(drNext.date_last_visited.Equals(Date.MinValue), "Never", drNext.date_last_visited.ToString("MM/dd/yy")), drNext.star_rating)
                    Dim dgrSelect As DataGridViewRow
                    dgrSelect = Me.LinksGrid.Rows(intRowNumber)

                    With dgrSelect
                        ' The Tag holds the bookmark key, which LoadSelectedGrid uses to look the
                        ' row up again.
                        .Tag = drNext.Key

                        ' When a bookmark is both updated and dead, the updated colors win.
                        If drNext.is_updated = True Then
                            .DefaultCellStyle.ForeColor = GetUpdatedColor()
                            .DefaultCellStyle.BackColor = Color.LightBlue
                        ElseIf drNext.page_is_dead = True Then
                            .DefaultCellStyle.ForeColor = GetDeadPageColor()
                            .DefaultCellStyle.BackColor = Color.MistyRose
                        End If
                    End With
                End If
            End If

        Next

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ChangeCounter()
        Dim intCount As Integer

        For Each dgrNext As DataGridViewRow In Me.LinksGrid.Rows
            ' EditedFormattedValue includes a checkbox click that has not been committed yet.
            ' CellClick fires before the value commits, so Value would lag one click behind.
            If CType(dgrNext.Cells(0).EditedFormattedValue, Boolean) = True Then

                intCount += 1
            End If
        Next


        Me.FavSelectedLabel.Values.ExtraText = CStr(intCount)

        ' At least ten checked favorites are needed before Next is enabled.
        If intCount >= 10 Then
            Me.ErrorLabel.Visible = False
            Me.NextButton.Enabled = True
        Else
            Me.ErrorLabel.Visible = True
            Me.NextButton.Enabled = False
        End If
    End Sub

    Private Sub LoadSelectedGrid()
        Me.SelectionGrid.Rows.Clear()
        Dim intCountSelected As Integer

        For Each dgr As DataGridViewRow In Me.LinksGrid.Rows

            ' Only checked rows with a Tag are copied, so group header rows never reach the upload
            ' list.
            If CType(dgr.Cells(0).EditedFormattedValue, Boolean) = True AndAlso dgr.Tag IsNot Nothing Then
                Dim strData As String
                Dim drTemp As Data.Bookmarks.peek_bookmarksRow
                strData = dgr.Tag.ToString
                drTemp = BookmarkDB.GetBookmarkByKey(strData)

                intCountSelected += 1

                ' Values go in the order name, web site, url, matching the column order of
                ' SelectionGrid. JoinBookmarks reads them back by column name.
                Me.SelectionGrid.Rows.Add(drTemp.bookmark_name, drTemp.web_site, drTemp.url)
            End If
        Next
    End Sub

    Private Sub ChangeGroup()
        Dim intSelected As Integer

        ' Every panel is parked off-screen at x = -1000 and only the current page's panel is moved
        ' back to (12, 12). Buttons and labels are reset here, so each case turns on only what its
        ' page needs.
        Me.JoinHeaderGroup.Location = New Point(-1000, 12)
        Me.SelectHeaderGroup.Location = New Point(-1000, 12)
        Me.NewUserHeaderGroup.Location = New Point(-1000, 12)
        Me.SelectionHeaderGroup.Location = New Point(-1000, 12)
        Me.AgreeCheckBox.Visible = False
        Me.BackButton.Enabled = False
        Me.NextButton.Enabled = False
        Me.MainProgressBar.Visible = False
        Me.FavSelectedLabel.Visible = False
        Me.ProgressLabel.Visible = False
        Me.ErrorLabel.Visible = False
        Me.PrintSelectedButton.Visible = False

        Select Case intPage
            Case 0
                Me.JoinHeaderGroup.Location = New Point(12, 12)
                Me.AgreeCheckBox.Visible = True
                Me.NextButton.Enabled = True
            Case 1
                ' Without the agreement the wizard drops back to page 0 and redraws through a
                ' recursive call, then exits so the rest of this method does not run.
                If Me.AgreeCheckBox.Checked = False Then
                    Me.JoinHeaderGroup.Location = New Point(12, 12)
                    Me.AgreeCheckBox.Visible = True
                    Me.NextButton.Enabled = True
                    KryptonMessageBox.Show("You have to check the agreement checkbox in order to continue." & System.Environment.NewLine & _
                    "Please read this page and check the checkbox to continue.", "Please review agreement", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    intPage = 0
                    ChangeGroup()
                    Exit Sub
                Else
                    Me.NewUserHeaderGroup.Location = New Point(12, 12)
                    Me.BackButton.Enabled = True
                End If
            Case 2

                Me.SelectHeaderGroup.Location = New Point(12, 12)
                Me.FavSelectedLabel.Visible = True
                ' In add-only mode the first two pages were skipped, so Back stays disabled on
                ' this page.
                If AddBookmarksOnly = False Then
                    Me.BackButton.Enabled = True
                    Me.PrintSelectedButton.Visible = True
                End If
                Me.ErrorLabel.Visible = True
                Me.NextButton.Text = "Next"
                ChangeCounter()
            Case 3
                Me.SelectionHeaderGroup.Location = New Point(12, 12)
                LoadSelectedGrid()
                Me.SelectionHeaderGroup.ValuesPrimary.Heading = "Selected favorites to join"
                Me.SelectionHeaderGroup.ValuesSecondary.Heading = "Selection"
                Me.FavSelectedLabel.Visible = False
                Me.NextButton.Enabled = True
                Me.NextButton.Text = "Join"
            Case 4
                Me.BackButton.Enabled = False

                Me.SelectionHeaderGroup.ValuesPrimary.Heading = "Joining the community.."
                Me.SelectionHeaderGroup.ValuesSecondary.Heading = "Joinning.."
                Me.ProgressLabel.Visible = True

                Me.MainProgressBar.Visible = True
                Me.MainProgressBar.Position = 0
                Me.SelectionHeaderGroup.Location = New Point(12, 12)
                ' Repaints the progress panel before JoinBookmarks blocks the UI thread.
                Me.Refresh()

                ' A service that cannot be reached is reported, and the wizard goes back to the
                ' selection, whose Join button tries again.
                Try
                    intSelected = JoinBookmarks()
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    KryptonMessageBox.Show(Me, ex.Message, "Join", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    intPage -= 1
                    ChangeGroup()
                    Exit Sub
                End Try

                KryptonMessageBox.Show(Me, String.Format("Thank you for joining the community!{1}New favorites selected to add: {0}", intSelected, System.Environment.NewLine), "Joined", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' Setting DialogResult before Close lets the caller see OK, whatever number of
                ' favorites was sent.
                Me.DialogResult = DialogResult.OK
                Me.Close()
        End Select

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackButton.Click
        intPage -= 1
        ChangeGroup()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        ' CancelBtn also carries DialogResult.Cancel. The flag is what stops a join loop that is
        ' already running.
        _blnCancel = True
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        intPage += 1
        ChangeGroup()
    End Sub

    Private Sub ViewToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFolderButton.Click, ViewAtoZButton.Click, ViewWebSiteButton.Click
        Dim btnTemp As ButtonSpecHeaderGroup
        btnTemp = CType(sender, ButtonSpecHeaderGroup)

        Me.ViewFolderButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ViewAtoZButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ViewWebSiteButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked

        ' All three view buttons share this handler and are told apart by UniqueName, so those
        ' names must stay distinct.
        Select Case btnTemp.UniqueName
            Case Me.ViewFolderButton.UniqueName
                LoadGrid(ViewGrouping.FolderView)
            Case Me.ViewAtoZButton.UniqueName
                LoadGrid(ViewGrouping.AlphaView)
            Case Me.ViewWebSiteButton.UniqueName
                LoadGrid(ViewGrouping.WebsiteView)
        End Select
    End Sub

    Private Sub SelectAction(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllButton.Click, SelectNoneButton.Click, PrintButton.Click, PrintSelectedButton.Click, PrintPreviewButton.Click
        Dim dgrTemp As DataGridViewRow
        Dim btnTemp As ButtonSpecHeaderGroup
        btnTemp = CType(sender, ButtonSpecHeaderGroup)


        Select Case btnTemp.UniqueName
            Case Me.SelectAllButton.UniqueName
                For Each dgrTemp In Me.LinksGrid.Rows
                    ' Select All checks only bookmark rows, while Select None below also clears
                    ' any group header rows.
                    If Not dgrTemp.Tag Is Nothing Then
                        dgrTemp.Cells(Me.LinkCheckedColumn.Name).Value = True
                    End If
                Next

                ChangeCounter()
            Case Me.SelectNoneButton.UniqueName
                For Each dgrTemp In Me.LinksGrid.Rows
                    dgrTemp.Cells(Me.LinkCheckedColumn.Name).Value = False
                Next

                ChangeCounter()
            Case Me.PrintButton.UniqueName
                Me.PrintDoc.Print()
            Case Me.PrintPreviewButton.UniqueName
                Me.PrintPreview.ShowDialog()
            Case Me.PrintSelectedButton.UniqueName

        End Select
    End Sub

    Private Sub dgvLinks_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles LinksGrid.CellClick
        ChangeCounter()
    End Sub

    Private Sub dgvLinks_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles LinksGrid.CellEndEdit
        ChangeCounter()
    End Sub


    Private Sub docPrint_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
        ' Resets the print position so every print or preview starts at the first character.
        intStart = 0
    End Sub
    Private Sub docPrint_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        ' Print returns the index of the first character that did not fit on this page. Pages
        ' continue until that index reaches the end of the text.
        intStart = Me.ConditionsTextBox.Print(intStart, Me.ConditionsTextBox.TextLength, e)

        If intStart < Me.ConditionsTextBox.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

#End Region

#Region " New User & Misc "

    Private Sub frmJoin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wsCommunity As WSCommunityProxy
        LoadTheme()

        Me.JoinHeaderGroup.Location = New Point(-1000, 12)
        Me.SelectHeaderGroup.Location = New Point(-1000, 12)
        Me.NewUserHeaderGroup.Location = New Point(-1000, 12)
        Me.SelectionHeaderGroup.Location = New Point(-1000, 12)

        LoadGrid(ViewGrouping.FolderView)

        ' The form is shown and painted before the web service call below, which blocks.
        Me.Show()
        Application.DoEvents()

        wsCommunity = New WSCommunityProxy(Me.RegistrationCode)

        Try
            ' Add-only mode starts at the favorite selection page, skipping the conditions and
            ' user creation.
            If Me._blnAddBookmarksOnly = True Then
                Me.Text = "Add Bookmarks - Join Peek-A-Boo Community"
                intPage = 2
            Else
                intPage = 0
            End If

            ChangeGroup()


            Dim strConditions As String = wsCommunity.CommunityConditions()
            ' The service returns RTF as Base64 text of ASCII bytes. Any failure while loading it
            ' shows a fallback message instead.
            Me.ConditionsTextBox.Rtf = System.Text.Encoding.ASCII.GetString(System.Convert.FromBase64String(strConditions))

        Catch ex As Exception
            Me.ConditionsTextBox.Text = "There was a problem connecting to the Peek-A-Boo Community." & System.Environment.NewLine & _
            "Please try again later."
        End Try
    End Sub

    Private Sub LoadTheme()

        Me.NewUserHeaderGroup.ValuesPrimary.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Community_Add_24
        Me.JoinHeaderGroup.ValuesPrimary.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Community_Join_24
        Me.SelectHeaderGroup.ValuesPrimary.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Dir_24
        Me.SelectionHeaderGroup.ValuesPrimary.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Library_24

    End Sub

    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$")
    End Function

    Private Sub btnUserCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserCreateButton.Click
        Dim wsCommunity As WSCommunityProxy
        Dim strError As String
        Dim ctlFocus As ComponentFactory.Krypton.Toolkit.KryptonTextBox = Nothing
        Me.UserErrorLabel.Text = String.Empty
        Dim objMainForm As SolroRa.PeekABoo.Main.Forms.frmMain

        ' An empty color lets the palette border apply again, which clears red marks left by a
        ' previous attempt.
        Me.UserNameBox.StateCommon.Border.Color1 = Nothing
        Me.UserEmailBox.StateCommon.Border.Color1 = Nothing
        Me.UserPasswordBox.StateCommon.Border.Color1 = Nothing

        '***
        '   Check for errors
        '***
        If Me.UserEmailBox.Text.Length < 5 Then
            ctlFocus = Me.UserEmailBox
            Me.UserErrorLabel.Text = "Must supply an e-mail address with atleast 5 characters"
        ElseIf IsValidEmail(Me.UserEmailBox.Text) = False Then
            ctlFocus = Me.UserEmailBox
            Me.UserErrorLabel.Text = "E-mail supplied is not valid. Please check to see if it was entered correctly"
        ElseIf Me.UserNameBox.Text.Length < 3 Then
            ctlFocus = Me.UserNameBox
            Me.UserErrorLabel.Text = "Must supply a username with over 3 characters"
        ElseIf Me.UserPasswordBox.Text.Length < 7 Then
            ctlFocus = Me.UserPasswordBox
            Me.UserErrorLabel.Text = "Must supply a password with at least 7 characters"
        End If

        If Me.UserErrorLabel.Text.Length > 0 Then
            Beep()
            Me.UserErrorLabel.Visible = True

            If Not ctlFocus Is Nothing Then
                ' Focus runs first, so the orange border set by the GotFocus handler is then
                ' overwritten with red.
                ctlFocus.Focus()
                ctlFocus.StateCommon.Border.Color1 = Color.Red
            End If

            Exit Sub
        End If

        Me.PleaseWaitLabel.Values.Text = "Waiting..."
        Me.PleaseWaitLabel.Visible = True

        Me.LoadingSpinner.Visible = True
        wsCommunity = New WSCommunityProxy(Me.RegistrationCode)

        ' All three values are trimmed before they are sent. The length checks above run on the
        ' untrimmed text. A service that cannot be reached is shown as the service's errors are.
        Try
            strError = wsCommunity.CommunityCreateUser(Me.UserNameBox.Text.Trim, Me.UserEmailBox.Text.Trim, Me.UserPasswordBox.Text.Trim)
        Catch ex As Exception
            strError = "ERR: " & ex.Message
        End Try

        ' A reply starting with "ERR", in any case, is an error message and is shown as-is.
        If strError.StartsWith("ERR", StringComparison.OrdinalIgnoreCase) Then

            Me.UserErrorLabel.Visible = True
            Me.UserErrorLabel.Values.Text = strError
            Me.LoadingSpinner.Visible = False
            Me.PleaseWaitLabel.Visible = False

        Else

            'Update user data
            objMainForm = My.Forms.frmMain
            ' The first three characters of the reply are dropped, and the rest is passed as the
            ' second argument.
            objMainForm.SaveCommunityUser(Me.UserNameBox.Text.Trim, strError.Substring(3), Me.UserEmailBox.Text.Trim, Me.UserPasswordBox.Text.Trim)

            intPage += 1
            ChangeGroup()

            Me.UserErrorLabel.Visible = False
            Me.LoadingSpinner.Visible = False
            Me.PleaseWaitLabel.Visible = False

        End If

    End Sub

    Private Sub txtUser_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserPasswordBox.GotFocus, UserNameBox.GotFocus, UserEmailBox.GotFocus
        CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Border.Color1 = Color.Orange
    End Sub

    Private Sub txtUser_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserPasswordBox.LostFocus, UserNameBox.LostFocus, UserEmailBox.LostFocus
        Me.UserErrorLabel.Text = String.Empty
        CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Border.Color1 = Nothing
    End Sub

#End Region

End Class
End Namespace
