Imports System.Drawing.Drawing2D
Imports System.IO

Partial Public NotInheritable Class BookmarkPopup
    Inherits System.Windows.Forms.UserControl

    '==========================================================
    ' Private Constants and variables
    '==========================================================

    Private _notifyValue As Integer
    Private _timerCount As Integer
    Private _bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow


#Region "Dragable and Resizable Control"
    Private _isDragging As Boolean

#Region "Public - Rounded Control"

    Private _pageID As String
    Private _startSize As Size
    Private _startLocation As Point
    Private _showTimer As Timer

#End Region

#End Region

    Private WindowPath As GraphicsPath

    Public Sub New()
        InitializeComponent()

        PicIcon.Image = My.Resources.Resources.App_Page_NoImage_128
        LblName.Values.Image = My.Resources.Resources.Favorites_Manage_16

        ' Create the new control rounding 
        WindowPath = CreateRoundRectangle(Me.Width - 1, Me.Height - 1, 6)

        ' Rounded corners
        Me.Region = New Region(WindowPath)

        _showTimer = New Timer()
        ' The setting is in minutes, so 2 becomes 120000 ms. A result below 1 makes the Interval
        ' setter throw.
        _showTimer.Interval = SettingsAccessor.GetSettings().Option_Notification_Time * 60000
        AddHandler _showTimer.Tick, AddressOf ShowTimer_Tick
    End Sub

#Region "Public Methods"

    ''' <summary>
    ''' Gets the size of the popup.
    ''' </summary>
    ''' <returns>
    ''' A size object.
    ''' </returns>
    ''' <remarks></remarks>
    Friend Function GetPageSize() As Size
        ' Returns the last value passed to SetPageSize, not the current Size. It stays empty until
        ' that call.
        Return _startSize
    End Function

    ''' <summary>
    ''' Sets the size of the popup and redraws its rounded region.
    ''' </summary>
    ''' <param name="Value">The new size.</param>
    ''' <remarks></remarks>
    Friend Sub SetPageSize(ByVal Value As Size)
        _startSize = Value

        ' The size is still held to MinimumSize, 360 by 360, so the actual Size can differ from
        ' _startSize.
        Me.Size = _startSize

        ' Create the new control rounding 
        WindowPath = CreateRoundRectangle(Me.Width - 1, Me.Height - 1, 6)

        ' Rounded corners
        Me.Region = New Region(WindowPath)

        ' The thumbnail is drawn again at the picture box's new size only when its image file
        ' exists. Otherwise the current image stays.
        If _bookmark IsNot Nothing AndAlso File.Exists(_bookmark.HTMLImagePage(False)) Then
            PicIcon.Image = _bookmark.GetHTMLImage(PicIcon.Width, PicIcon.Height, Nothing, True)
        End If

    End Sub

    ''' <summary>
    ''' Gets the slider position applied when a bookmark is loaded.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function GetNotifyValue() As Integer
        ' Zero until SetNotifyValue is called. LoadBookmark applies it to the slider.
        Return _notifyValue
    End Function

    ''' <summary>
    ''' Sets the slider position applied when a bookmark is loaded.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SetNotifyValue(ByVal value As Integer)
        _notifyValue = value
    End Sub

    ''' <summary>
    ''' Paints the window
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The outline is drawn one pixel up and left. The transform is reset afterwards so nothing
        ' else painted with this Graphics keeps the offset.
        e.Graphics.TranslateTransform(-1, -1)
        Using ToolPen = New Pen(GrpMain.StateNormal.Border.Color1, 2)
            e.Graphics.DrawPath(ToolPen, Me.WindowPath)
        End Using
        e.Graphics.ResetTransform()
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Creates a round corner rectangle.
    ''' </summary>
    ''' <param name="Width">The width of the rectangle.</param>
    ''' <param name="Height">The height of the rectangle.</param>
    ''' <param name="Radius">The radius of the corners of the rectangle.</param>
    ''' <returns>
    ''' </returns>
    Private Shared Function CreateRoundRectangle(ByVal Width As Integer, ByVal Height As Integer, ByVal Radius As Integer) As GraphicsPath
        ' Each arc box is the corner diameter, so a radius of 6 gives 12 by 12.
        Dim Diameter As Integer = Radius << 1

        Dim CurrentPath As New GraphicsPath
        With CurrentPath
            .StartFigure()
            .AddArc(New Rectangle(0, 0, Diameter, Diameter), 180, 90)
            .AddLine(Radius, 0, Width - Radius, 0)
            .AddArc(New Rectangle(Width - Diameter, 0, Diameter, Diameter), 270, 90)
            ' The right and bottom edges sit one pixel past Width and Height. Callers pass
            ' Me.Width - 1, so a 360 wide control gets its right edge at x = 360.
            .AddLine(Width + 1, Radius, Width + 1, Height - Radius)
            .AddArc(New Rectangle(Width - Diameter, Height - Diameter, Diameter, Diameter), 0, 90)
            .AddLine(Width - Radius, Height + 1, Radius, Height + 1)
            .AddArc(New Rectangle(0, Height - Diameter, Diameter, Diameter), 90, 90)
            .AddLine(0, Height - Radius, 0, Radius)
            .CloseFigure()
        End With

        ' Return the new path, the key point here is not to   
        ' use is outline, therefore we are returning the path  
        ' to create the desired region for the control.         
        Return CurrentPath
    End Function


#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Shows the page as pending a change review.
    ''' </summary>
    ''' <param name="extraText">The extra text shown beside the name.</param>
    ''' <remarks></remarks>
    Public Sub ShowPending(ByVal extraText As String)
        Me.LblName.Values.ExtraText = extraText
        Me.BtnSetSchedule.Enabled = True
        Me.BtnViewChanges.Visible = True
        Me.PrgChanged.Visible = False
        ' A height of 0 leaves the height unlimited. The width keeps 45 pixels free, so a 360 wide
        ' popup caps the name at 315.
        Me.LblName.MaximumSize = New Size(Me.Width - 45, 0)
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        _showTimer.Stop()
        ' Listeners receive the hosting parent, not this control.
        RaiseEvent NotificationShowEnds(Me.Parent, New EventArgs())
    End Sub

    Private Sub BtnSetSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSetSchedule.Click
        _showTimer.Stop()
        RaiseEvent ShowChanges(PageID)
    End Sub

    Private Sub BtnViewChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnViewChanges.Click
        _showTimer.Stop()
        ' True here and False for the later button and the image click is the only difference
        ' between these events.
        RaiseEvent NoThanks(New List(Of String)(New String() {PageID}), True)
    End Sub

    Private Sub BtnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnView.Click
        _showTimer.Stop()
        RaiseEvent NoThanks(New List(Of String)(New String() {PageID}), False)
    End Sub

    Private Sub BtnBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuy.Click
        ' Unlike the other buttons, this restarts the display time instead of stopping it.
        _showTimer.Stop()
        _showTimer.Start()
        RaiseEvent OnChange(Me.Parent, New EventArgs())
    End Sub

    Private Sub GrpMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrpMain.MouseUp
        RaiseEvent OnSizeChange(Me.Parent.Size, KsdSize.Value)
        RaiseEvent Relocate(Me.Parent.Location)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub KsdSize_ValueChanged(ByVal sender As SolroRa.ControlsV.KryptonSlider, ByVal e As SolroRa.ControlsV.KryptonSlider.SliderEventArgs) Handles KsdSize.ValueChanged
        Dim page As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        Dim WorkArea As Size
        Dim newHeight As Integer
        Dim tmpPopup As SolroRa.Controls.PopupControl.Popup
        Dim side As Integer
        Dim newWidth As Integer

        ' Shifts the slider value so its default of -2 maps to side 0, the 360 by 360 base size.
        side = e.NewValue + 2

        WorkArea = Screen.PrimaryScreen.WorkingArea.Size
        ' The control must sit directly inside a PopupControl.Popup, or this cast throws.
        tmpPopup = DirectCast(Parent, SolroRa.Controls.PopupControl.Popup)

        ' Looked up again by PageID. With no matching row, the thumbnail is left as it is.
        page = SolroRa.PeekABoo.Data.BLL.BookmarkDB.GetBookmarkByKey(PageID)

        If side = 0 Then
            newWidth = 360 '360 pixels
            newHeight = 360
        Else
            ' Width grows by the thumbnail width of 341 and height by 256 for each quarter, so
            ' side 2 gives CInt(530.5) = 530 by 488, and side 4 gives 701 by 616.
            newWidth = CInt(360 + (341 * (side / 4)))
            newHeight = CInt(360 + (256 * (side / 4)))
        End If

        tmpPopup.Size = New Size(newWidth, newHeight)
        ' Places the popup 50 pixels in from the right and bottom of the primary screen's working
        ' area, so every resize also moves it.
        tmpPopup.Location = New Point(WorkArea.Width - (newWidth + 50), WorkArea.Height - (newHeight + 50))

        WindowPath = CreateRoundRectangle(Me.Width - 1, Me.Height - 1, 5)
        ' Rounded corners
        Me.Region = New Region(WindowPath)

        Me.LblName.MaximumSize = New Size(newWidth - 45, 0)

        If page IsNot Nothing AndAlso File.Exists(page.HTMLImagePage(False)) Then
            Me.PicIcon.Image = page.GetHTMLImage(PicIcon.Width, PicIcon.Height, Nothing, True)
        End If

        RaiseEvent OnSizeChange(Me.Size, e.NewValue)

    End Sub

    Private Sub LblName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblName.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            _isDragging = True
            _startLocation = New Point(Cursor.Position.X - Parent.Location.X, Cursor.Position.Y - Parent.Location.Y)
        End If

    End Sub

    Private Sub LblName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblName.MouseMove
        If _isDragging Then
            ' Subtracting the grab point keeps the cursor at the same offset in the popup as at
            ' mouse-down.
            Parent.Location = New Point(Cursor.Position.X - (_startLocation.X), Cursor.Position.Y - (_startLocation.Y))
        End If

    End Sub

    Private Sub LblName_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblName.MouseUp
        _isDragging = False
        _startLocation = Point.Empty
        ' Raised on every mouse-up over the label, whether or not it moved.
        RaiseEvent Relocate(Parent.Location)
    End Sub

    Private Sub PicIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicIcon.Click
        _showTimer.Stop()
        RaiseEvent NoThanks(New List(Of String)(New String() {PageID}), False)
    End Sub

    Private Sub ShowTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Stopped first so the end of display is reported once, not on every interval.
        _showTimer.Stop()
        RaiseEvent NotificationShowEnds(Me.Parent, New EventArgs())
    End Sub

#Region "Timer Control"
    Private Sub TmrNoButton_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrNoButton.Tick
        ' Counts 19 ticks and stops on the twentieth. At 5000 ms per tick that is 100 seconds,
        ' with the text showing 19 down to 1. Resetting to 0 lets a later start count from the
        ' beginning.
        If _timerCount = 19 Then
            TmrNoButton.Stop()
            Me.BtnClose.Enabled = True
            Me.BtnClose.Text = ResourceStrings.DecodeString(118737395)
            _timerCount = 0
        Else
            _timerCount += 1
            Me.BtnClose.Text = String.Format(ResourceStrings.DecodeString(118737383), 20 - _timerCount)
        End If
    End Sub


#End Region

#End Region

#Region "Properties"


    ''' <summary>
    ''' Gets or sets the page ID value
    ''' </summary>
    ''' <value>
    ''' Set the page ID
    ''' </value>
    ''' <remarks></remarks>
    Private Property PageID() As String
        Get
            Return _pageID
        End Get
        Set(ByVal value As String)
            _pageID = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Loads a bookmark into the popup and starts the display timer.
    ''' </summary>
    ''' <param name="pageKey">The key of the bookmark.</param>
    ''' <param name="extraText">The extra text shown beside the name.</param>
    ''' <remarks></remarks>
    Public Sub LoadBookmark(ByVal pageKey As String, ByVal extraText As String)

        PageID = pageKey

        _bookmark = SolroRa.PeekABoo.Data.BLL.BookmarkDB.GetBookmarkByKey(pageKey)

        ' With no matching row, the name text and image tooltip keep their earlier values. The
        ' rest still runs and the placeholder image is shown.
        If Not (_bookmark Is Nothing) Then
            LblName.Values.ExtraText = extraText

            Me.SttMain.SetSuperToolTipText(Me.PicIcon, _bookmark.MenuName(0))

            ' A last-visited value equal to this fixed DateTime gets its own footer instead of a
            ' formatted date.
            If _bookmark.date_last_visited.Equals(New DateTime(633979008000000000)) Then
                Me.SttMain.SetSuperToolTipFooter(Me.PicIcon, LocalizedResources.GetText1320())
            Else
                Me.SttMain.SetSuperToolTipFooter(Me.PicIcon, LocalizedResources.GetText544() & _bookmark.date_last_visited.ToString("d"))
            End If

        End If
        Me.SttMain.SetSuperToolTipTitle(Me.PicIcon, LocalizedResources.GetText156())
        LblName.MaximumSize = New Size(Me.Width - 45, 0)

        ' Set current Percent Changed
        Me.KsdSize.Visible = True
        Me.LblSize.Visible = True
        Me.BtnBuy.Visible = False
        Me.BtnSetSchedule.Visible = True
        Me.BtnViewChanges.Visible = True
        ' Shows the bar again after ShowPending has hidden it.
        Me.PrgChanged.Visible = True
        Me.LblPercent.Visible = True

        ' Stopping here and starting again at the end gives every load the full display time.
        _showTimer.Stop()

        ' Only a positive percentage fills the bar. CInt rounds half to even, so 12.5 gives a bar
        ' of 12 while the text reads 12.5.
        If _bookmark IsNot Nothing AndAlso _bookmark.html_changed_percent > 0 Then
            PrgChanged.Position = CInt(_bookmark.html_changed_percent)
            SttMain.SetSuperToolTipText(PrgChanged, String.Format(LocalizedResources.GetText1342(), _bookmark.html_changed_percent.ToString("f1")))
            Me.LblPercent.Text = String.Format(LocalizedResources.GetText183(), _bookmark.html_changed_percent.ToString("f1"), Environment.NewLine)

        Else
            PrgChanged.Position = 0
            SttMain.SetSuperToolTipText(PrgChanged, String.Empty)
            Me.LblPercent.Text = String.Format(LocalizedResources.GetText635(), Environment.NewLine)
        End If

        If _bookmark IsNot Nothing AndAlso File.Exists(_bookmark.HTMLImagePage(False)) Then
            PicIcon.Image = _bookmark.GetHTMLImage(PicIcon.Width, PicIcon.Height, Nothing, True)
        Else
            PicIcon.Image = My.Resources.Resources.App_Page_NoImage_128
        End If

        ' This stays after PageID is assigned because the slider's ValueChanged handler reads
        ' PageID to reload the bookmark.
        Me.KsdSize.Value = _notifyValue

        _showTimer.Start()
    End Sub

#Region "EVENTS, DELEGATES & GLOBAL VARIABLES"

    ''' <summary>
    ''' The delegate needed for the NoThanks event
    ''' </summary>
    ''' <param name="pagekeys">The pages we are referring to</param>
    ''' <param name="reset">Whether the changes should be shown</param>
    ''' <remarks></remarks>
    Friend Delegate Sub SelectionHandler(ByVal pagekeys As List(Of String), ByVal reset As Boolean)

    ''' <summary>
    ''' Raised when the page image, the later button or the changes button is clicked.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event NoThanks As SelectionHandler

    ''' <summary>
    ''' The delegate needed for the ShowChanges event
    ''' </summary>
    ''' <param name="pageKey">The page we are referring to</param>
    ''' <remarks></remarks>
    Friend Delegate Sub KeyHandler(ByVal pageKey As String)

    ''' <summary>
    ''' Raised when the schedule button is clicked.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event ShowChanges As KeyHandler

    ''' <summary>
    ''' The delegate needed for the OnSizeChange event
    ''' </summary>
    ''' <param name="value">The size of the notification control</param>
    ''' <param name="index">The index of the size of the notification control</param>
    ''' <remarks></remarks>
    Friend Delegate Sub ResizeHandler(ByVal value As Size, ByVal index As Integer)

    ''' <summary>
    ''' Raised when the size of the notification control changes.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event OnSizeChange As ResizeHandler

    ''' <summary>
    ''' The delegate needed for the Relocate event
    ''' </summary>
    ''' <param name="value">The location of the notification control</param>
    ''' <remarks></remarks>
    Friend Delegate Sub MoveHandler(ByVal value As Point)

    ''' <summary>
    ''' Raised when the notification control has been moved.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event Relocate As MoveHandler

    ''' <summary>
    ''' The delegate needed for the OnChange event
    ''' </summary>
    ''' <remarks></remarks>
    ''' <param name="sender">The popup that holds the control</param>
    ''' <param name="e">This event delegates parameters. Not used in this delegation</param>
    Friend Delegate Sub ShowHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raised when the changes button is clicked.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event OnChange As ShowHandler

    ''' <summary>
    ''' The delegate needed for the NotificationShowEnds event
    ''' </summary>
    ''' <remarks></remarks>
    ''' <param name="sender">The popup that holds the control</param>
    ''' <param name="e">This event delegates parameters. Not used in this delegation</param>
    Friend Delegate Sub CloseHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raised when the popup is closed or its display time has run out.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event NotificationShowEnds As CloseHandler

#End Region

End Class
