' Defines a fading notification dialog that shows a bookmark or folder, lets the user confirm,
' cancel, fetch notes or request a schedule, and then fades itself out. The constructor chosen
' decides which item is held and which buttons show. Load starts from full transparency and starts
' two timers. The OK button, the Cancel button and the idle timeout all share FadeHandler, which
' closes the form with FadeResult once opacity falls to zero.
Namespace Dialogs
Public Class frmNewBookmark

#Region "Class Constructors"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Plain message form: no bookmark or folder is held, so SetBookmark must be called before
    ''' SetScheduleButton is clicked.
    ''' </summary>
    Public Sub New(ByVal Heading As String, ByVal Message As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = Heading
        Me.TextExtra = Message

    End Sub

    Public Sub New(ByVal bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow, ByVal Heading As String, ByVal Message As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = Heading
        Me.TextExtra = Message
        Me.CurrentBookmark = bookmark
        SetScheduleButton.Visible = False
        GetNotesButton.Visible = True
        IconPicture.Image = bookmark.GetHTMLImage(IconPicture.Width, IconPicture.Height, Nothing, True)

    End Sub

    ''' <summary>
    ''' GetNotesButton is made visible and then hidden, so a folder dialog ends up with neither the
    ''' notes nor the schedule button.
    ''' </summary>
    Public Sub New(ByVal folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow, ByVal Heading As String, ByVal Message As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = Heading
        Me.TextExtra = Message
        Me.CurrentFolder = folder
        SetScheduleButton.Visible = False
        GetNotesButton.Visible = True
        IconPicture.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_256
        GetNotesButton.Visible = False
    End Sub

#End Region
#Region "Properties"
    Friend Function GetBookmark() As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        Return CurrentBookmark
    End Function

    Friend Sub SetBookmark(ByVal value As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        CurrentBookmark = value
    End Sub


    ''' <summary>
    ''' Carries the bookmark's Key to listeners added through AddChosenHandler when
    ''' SetScheduleButton is clicked.
    ''' </summary>
    Friend Event EvtSetSchedule As BookmarkChosenHandler

    Friend Sub AddChosenHandler(ByVal handler As BookmarkChosenHandler)
        AddHandler EvtSetSchedule, handler
    End Sub

#End Region
#Region "Private Methods"
    Private Sub frmNewBookmark_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim workArea As Size = SystemInformation.WorkingArea.Size

        'Ajust working area for transparent setting for taskbar
        If Me.StartPosition = FormStartPosition.Manual Then
            ' With manual placement, the form sits 50 pixels in from the bottom-right corner of
            ' the working area.
            Me.Top = workArea.Height - (Me.Height + 50)
            Me.Left = workArea.Width - (Me.Width + 50)
        End If
        Me.Opacity = 0

        ' Clearing the cancel result stops the Cancel button from closing the form at once, so
        ' CancelButton_Click can run the fade-out first.
        Me.CancelButton.DialogResult = DialogResult.None
        ' A folder shows its own name; without a bookmark or folder the label keeps its text.
        If Me.CurrentBookmark IsNot Nothing Then
            NameLabel.Values.Text = Me.CurrentBookmark.bookmark_name
        ElseIf Me.CurrentFolder IsNot Nothing Then
            NameLabel.Values.Text = Me.CurrentFolder.folder_name
        End If
        System.Media.SystemSounds.Question.Play()

        FadingIn = True
        FadeTimer = New Timer
        FadeTimer.Interval = 10
        AddHandler FadeTimer.Tick, AddressOf FadeHandler
        FadeTimer.Start()
        ' 90000 ms means an untouched dialog starts fading out after 90 seconds.
        IdleTimer = New Timer
        IdleTimer.Interval = 90000
        AddHandler IdleTimer.Tick, AddressOf IdleTimeoutHandler
        IdleTimer.Start()
    End Sub

    Private Sub frmNewBookmark_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'the bounding rectangle for the image...
        If Not CurrentBookmark Is Nothing Then
            ' Re-renders the bookmark image at the picture box's new size, so it is not stretched.
            ' A folder icon is left as it is.
            Me.IconPicture.Image = CurrentBookmark.GetHTMLImage(IconPicture.Width, IconPicture.Height, Nothing, True)
        End If
    End Sub
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        FadeResult = DialogResult.No
        FadingIn = False
        FadeTimer.Start()
    End Sub
    Private Sub GetNotesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetNotesButton.Click
        Dim optionsHelper As New InternetOptionsHelper
        ' The placeholder is painted with Refresh before GetNotes runs, since the UI cannot
        ' repaint until that call returns.
        NotesTextBox.Text = "Extracting Information..."
        NotesTextBox.Refresh()
        NotesTextBox.Text = optionsHelper.GetNotes(CurrentBookmark)
    End Sub
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        FadeResult = DialogResult.OK
        FadingIn = False
        FadeTimer.Start()
    End Sub

    Private Sub SetScheduleButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetScheduleButton.Click
        ' GetBookmark returns Nothing unless a bookmark was supplied, so this needs SetBookmark or
        ' the bookmark constructor.
        RaiseEvent EvtSetSchedule(GetBookmark().Key)
    End Sub
    Private Sub IdleTimeoutHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        IdleTimer.Stop()
        FadingIn = False
        ' A new 5 ms timer fades out about twice as fast as a button press. FadeResult is left
        ' unchanged, so with no button pressed the dialog closes with the field's default, None.
        FadeTimer = New Timer
        FadeTimer.Interval = 5
        AddHandler FadeTimer.Tick, AddressOf FadeHandler
        FadeTimer.Start()
    End Sub
    Private Sub FadeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ticks can still arrive while the form is being torn down, so a disposing form is left
        ' untouched.
        If Me.Disposing Then
            Exit Sub
        End If

        If FadingIn Then
            Me.Opacity = Me.Opacity + 0.04
            ' At 0.04 per 10 ms tick, the fade-in takes about 25 ticks. FadingIn is then cleared
            ' so that the next FadeTimer.Start fades out.
            If Me.Opacity >= 0.99 Then
                FadeTimer.Stop()
                Me.Refresh()
                FadingIn = False
            End If
        Else
            Me.Opacity = Me.Opacity - 0.04
            Me.IconPicture.Refresh()
            ' Each tick takes 0.04 off, so from full opacity the form closes after about 25 ticks,
            ' and both timers are stopped first.
            If Me.Opacity = 0 Then
                FadeTimer.Stop()
                IdleTimer.Stop()
                Me.DialogResult = FadeResult
                Me.Close()
            End If
        End If
    End Sub

#End Region

#Region "Private Declarations"
    Private CurrentBookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
    Private CurrentFolder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow
    Private FadingIn As Boolean
    Private FadeResult As DialogResult
    Private IdleTimer As Timer
    Private FadeTimer As Timer
#End Region

    ''' <summary>
    ''' The bookmark's Key, passed as a string, identifies which bookmark to schedule.
    ''' </summary>
    Friend Delegate Sub BookmarkChosenHandler(ByVal bookmarkKey As String)
End Class
End Namespace
