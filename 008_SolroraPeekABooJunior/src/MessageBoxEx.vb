Imports System.Drawing
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' A configurable dialog. The shared Show overloads mirror MessageBox, and an instance's Show
''' either opens a modal MessageDialog or first moves to a separate desktop behind a dimmed
''' screenshot.
''' </summary>
Public NotInheritable Class MessageBoxEx

#Region "Fields"

    ''' <summary>
    ''' Stays Nothing, so overloads without an owner end in CenterForm choosing CenterScreen.
    ''' </summary>
    Private Shared ReadOnly _defaultOwner As IWin32Window = Nothing

    ''' <summary>
    ''' Set only while ShowForm's dialog is open; Respond and the link collection getters check it.
    ''' </summary>
    Private _currentForm As MessageDialog
    Private _footer As IWorkItem
    Private _topMost As Boolean
    Private _owner As IWin32Window
    Private _message As String
    Private _messageLinks As LinkLabel
    Private _caption As String
    Private _detail As String
    Private _buttons As DialogButtonInfo()
    Private _icon As DialogKind
    Private _iconImage As Image
    Private _secondaryIcon As DialogKind
    Private _secondaryImage As Image
    Private _helpText As String
    Private _detailLinks As LinkLabel
    Private _startPosition As ButtonChoice = ButtonChoice.Button1
    Private _rightToLeft As System.Windows.Forms.RightToLeft
    Private _rightToLeftLayout As Boolean
    Private _result As ButtonRole
    Private _useDefaultFooter As Boolean
    Private _footerControl As Control
    Private _checkState As System.Windows.Forms.CheckState
    Private _checkText As String
    Private _showCheckBox As Boolean
    Private _showHelpButton As Boolean
    Private _verificationText As String
    Private _footerLinks As LinkLabel
    Private _helpKeyword As String
    Private _helpUrl As String
    Private _backdropBounds As Rectangle

#End Region

#Region "Public Methods"

    ''' <summary>Creates a MessageBox that has the focus and is centered on the screen.</summary>
    Public Shared Function Show(text As String) As System.Windows.Forms.DialogResult
        ' Each shorter overload fills in one default and delegates, ending in the overload that
        ' takes an owner, caption, buttons, icon and default button.
        Return Show(_defaultOwner, text)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered against the specified owner.</summary>
    ''' <param name="ownerWindow">The window the owner of this message box.</param>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Public Shared Function Show(ownerWindow As IWin32Window, text As String) As System.Windows.Forms.DialogResult
        ' With no caption given, the application title from the assembly info is used.
        Return Show(ownerWindow, text, My.Application.Info.Title)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered on the screen.</summary>
    Public Shared Function Show(text As String, captionText As String) As System.Windows.Forms.DialogResult
        Return Show(_defaultOwner, text, captionText)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered against the specified owner.</summary>
    ''' <param name="ownerWindow">The window the owner of this message box.</param>
    Public Shared Function Show(ownerWindow As IWin32Window, text As String, captionText As String) As System.Windows.Forms.DialogResult
        Return Show(ownerWindow, text, captionText, MessageBoxButtons.OK)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered on the screen.</summary>
    Public Shared Function Show(text As String, captionText As String, buttonSet As MessageBoxButtons) As System.Windows.Forms.DialogResult
        Return Show(_defaultOwner, text, captionText, buttonSet)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered against the specified owner.</summary>
    ''' <param name="ownerWindow">The window the owner of this message box.</param>
    Public Shared Function Show(ownerWindow As IWin32Window, text As String, captionText As String, buttonSet As MessageBoxButtons) As System.Windows.Forms.DialogResult
        Return Show(ownerWindow, text, captionText, buttonSet, MessageBoxIcon.None)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered on the screen.</summary>
    Public Shared Function Show(text As String, captionText As String, buttonSet As MessageBoxButtons, iconType As MessageBoxIcon) As System.Windows.Forms.DialogResult
        Return Show(_defaultOwner, text, captionText, buttonSet, iconType, MessageBoxDefaultButton.Button1)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered against the specified owner.</summary>
    ''' <param name="ownerWindow">The window the owner of this message box.</param>
    Public Shared Function Show(ownerWindow As IWin32Window, text As String, captionText As String, buttonSet As MessageBoxButtons, iconType As MessageBoxIcon) As System.Windows.Forms.DialogResult
        Return Show(ownerWindow, text, captionText, buttonSet, iconType, MessageBoxDefaultButton.Button1)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered on the screen.</summary>
    Public Shared Function Show(text As String, captionText As String, buttonSet As MessageBoxButtons, iconType As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        Return Show(_defaultOwner, text, captionText, buttonSet, iconType, defaultButton)
    End Function

    ''' <summary>Creates a MessageBox that has the focus and is centered against the specified owner.</summary>
    ''' <param name="ownerWindow">The window the owner of this message box.</param>
    Public Shared Function Show(ownerWindow As IWin32Window, text As String, captionText As String, buttonSet As MessageBoxButtons, iconType As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        ' Builds a throwaway instance, runs the modal path (UseDefaultFooter stays false), and
        ' converts the chosen role back to a DialogResult.
        Dim dialogBox As New MessageBoxEx()
        dialogBox.Message = text
        dialogBox.Caption = captionText
        ' MessageBoxButtons.OK and any value not listed fall to the single OK button.
        Select Case buttonSet
            Case MessageBoxButtons.AbortRetryIgnore
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.Abort), New DialogButtonInfo(ButtonRole.Retry), New DialogButtonInfo(ButtonRole.Ignore)}
            Case MessageBoxButtons.OKCancel
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.OK), New DialogButtonInfo(ButtonRole.Cancel)}
            Case MessageBoxButtons.RetryCancel
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.Retry), New DialogButtonInfo(ButtonRole.Cancel)}
            Case MessageBoxButtons.YesNo
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.Yes), New DialogButtonInfo(ButtonRole.No)}
            Case MessageBoxButtons.YesNoCancel
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.Yes), New DialogButtonInfo(ButtonRole.No), New DialogButtonInfo(ButtonRole.Cancel)}
            Case Else
                dialogBox.Buttons = New DialogButtonInfo() {New DialogButtonInfo(ButtonRole.OK)}
        End Select
        ' Asterisk, Exclamation, Hand and Stop share values with the listed members and map the
        ' same way. Any other value clears IconImage and leaves Icon at its default.
        Select Case iconType
            Case MessageBoxIcon.Information
                dialogBox.Icon = DialogKind.Information
            Case MessageBoxIcon.Warning
                dialogBox.Icon = DialogKind.Warning
            Case MessageBoxIcon.[Error]
                dialogBox.Icon = DialogKind.[Error]
            Case MessageBoxIcon.Question
                dialogBox.Icon = DialogKind.Question
            Case Else
                dialogBox.IconImage = Nothing
        End Select
        dialogBox.StartPosition = ValueHelpers.ToButtonChoice(defaultButton)
        dialogBox.Owner = ownerWindow
        dialogBox.Show()
        Return ValueHelpers.ToDialogResult(dialogBox.Result)
    End Function

    ''' <summary>
    ''' A null owner centers on the screen; otherwise the form is centered on the owner passed to
    ''' ShowDialog.
    ''' </summary>
    Private Shared Sub CenterForm(form As Form, ownerWindow As IWin32Window)
        If ownerWindow Is Nothing Then
            form.StartPosition = FormStartPosition.CenterScreen
        Else
            form.StartPosition = FormStartPosition.CenterParent
        End If
    End Sub

    ''' <summary>Show message box.</summary>
    ''' <returns>Return the predefined enum representation of the message box result.</returns>
    Public Function Show() As ButtonRole
        ' UseDefaultFooter selects the separate-desktop path, which calls ShowForm itself on a
        ' worker thread.
        If UseDefaultFooter Then
            Return ShowPopup()
        Else
            Return ShowForm(Owner)
        End If
    End Function

    ''' <summary>
    ''' The handlers are attached before ShowDialog so the Load handler can copy the configuration
    ''' into the form. After the dialog closes, the check state is copied back. Result changes only
    ''' if something set the form's Tag (for example Respond); otherwise the previous Result is
    ''' returned.
    ''' </summary>
    Private Function ShowForm(ownerWindow As IWin32Window) As ButtonRole
        Using messageBoxForm As New MessageDialog()
            _currentForm = messageBoxForm
            AddHandler messageBoxForm.LinkClicked, AddressOf OnLink_Clicked
            AddHandler messageBoxForm.Load, AddressOf OutlookStyleMessageBoxForm_Load
            messageBoxForm.RightToLeft = RightToLeft
            messageBoxForm.RightToLeftLayout = RightToLeftLayout
            messageBoxForm.TopMost = TopMost
            CenterForm(_currentForm, ownerWindow)
            messageBoxForm.ShowDialog(ownerWindow)
            ' Cleared before the Using block disposes the form, so Respond and the link getters
            ' stop reaching a closed form.
            _currentForm = Nothing
            CheckState = messageBoxForm.CheckBoxState
            If messageBoxForm.Tag IsNot Nothing Then
                Result = CType(messageBoxForm.Tag, DialogButtonInfo).Role
            End If
            Return Result
        End Using
    End Function

    Private Sub OnLink_Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        RaiseEvent LinkClicked(sender, e)
    End Sub

    ''' <summary>
    ''' Copies every setting into the form between SuspendLayouts and ResumeLayouts. Links added to
    ''' a staging LinkLabel before showing are moved onto the form's label. The staging label is
    ''' then disposed, and the field is pointed at the live label, so later reads of the link
    ''' collection affect the open form.
    ''' </summary>
    Private Sub OutlookStyleMessageBoxForm_Load(sender As Object, e As EventArgs)
        _currentForm.SuspendLayouts()
        _currentForm.Content = Message
        ' If the getter was first read while this form was open, the field already is the form's
        ' label and nothing is copied.
        If _messageLinks IsNot Nothing AndAlso _messageLinks IsNot _currentForm.LabelContent Then
            For Each link As LinkLabel.Link In MessageLinks
                _currentForm.LabelContent.Links.Add(link)
            Next
            _messageLinks.Dispose()
            _messageLinks = _currentForm.LabelContent
        End If
        _currentForm.Caption = Caption
        _currentForm.Title = Detail
        _currentForm.ButtonInfos = Buttons
        _currentForm.Kind = Icon
        If IconImage IsNot Nothing Then
            _currentForm.Icon = IconImage
        End If
        _currentForm.FooterIconKind = SecondaryIcon
        If SecondaryImage IsNot Nothing Then
            _currentForm.FooterIcon = SecondaryImage
        End If
        _currentForm.FooterText = HelpText
        If _detailLinks IsNot Nothing AndAlso _detailLinks IsNot _currentForm.LabelFooter Then
            For Each link As LinkLabel.Link In DetailLinks
                _currentForm.LabelFooter.Links.Add(link)
            Next
            _detailLinks.Dispose()
            _detailLinks = _currentForm.LabelFooter
        End If
        _currentForm.DefaultButton = StartPosition
        _currentForm.CheckBoxState = CheckState
        _currentForm.CheckBoxText = CheckText
        ' Some settings land on form members with different names (ShowCheckBox to CompactLayout,
        ' VerificationText to ExpandedContent, and so on), so changes to either side must keep
        ' this mapping.
        _currentForm.CompactLayout = ShowCheckBox
        _currentForm.ExpandedContent = VerificationText
        ' ShowCheckBox picks the target label: the expanded footer when true, the expanded content
        ' when false. FooterLinks uses the same choice, so both must agree.
        If _footerLinks IsNot Nothing AndAlso _footerLinks IsNot ValueHelpers.Choose(Of HyperLabel)(ShowCheckBox, _currentForm.LabelExpandedFooter, _currentForm.LabelExpandedContent) Then
            For Each link As LinkLabel.Link In FooterLinks
                ValueHelpers.Choose(Of HyperLabel)(ShowCheckBox, _currentForm.LabelExpandedFooter, _currentForm.LabelExpandedContent).Links.Add(link)
            Next
            _footerLinks.Dispose()
            _footerLinks = ValueHelpers.Choose(Of HyperLabel)(ShowCheckBox, _currentForm.LabelExpandedFooter, _currentForm.LabelExpandedContent)
        End If
        _currentForm.Expanded = ShowHelpButton
        _currentForm.ExpandedExpanderText = HelpKeyword
        _currentForm.CollapsedExpanderText = HelpUrl
        _currentForm.CustomContent = FooterControl
        ' When UseDefaultFooter is set and no Footer was assigned, the getter supplies a sound
        ' item, which becomes the form's shown handler.
        If Footer IsNot Nothing Then
            _currentForm.ShownHandler = Footer
        End If
        _currentForm.ResumeLayouts()
    End Sub

    ''' <summary>
    ''' Throws InvalidOperationException when no dialog is open. The role is stored in Tag, which
    ''' ShowForm reads after closing. Only a role other than None closes the dialog. None stores the
    ''' Tag but leaves the dialog open, so a later close by other means yields Result None.
    ''' </summary>
    Public Sub Respond(role As ButtonRole)
        If _currentForm Is Nothing Then
            Throw New InvalidOperationException(StringResources.GetString(910711667))
        End If
        Dim buttonInfo As New DialogButtonInfo(role)
        _currentForm.Tag = buttonInfo
        If buttonInfo.Role <> ButtonRole.None Then
            _currentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The screenshot must be taken before switching desktops, because the new desktop shows none
    ''' of the current windows. The target screen is the owner's screen, or the primary screen when
    ''' there is no owner Control.
    ''' </summary>
    Private Function ShowPopup() As ButtonRole
        Dim screenshot As Bitmap
        Dim newDesktop As IntPtr
        Dim worker As Thread
        Dim inputDesktop, threadDesktop As IntPtr
        Dim ownerControl As Control = TryCast(Owner, Control)
        Dim targetScreen As Screen
        If ownerControl Is Nothing Then
            targetScreen = Screen.PrimaryScreen
        Else
            targetScreen = Screen.FromControl(ownerControl)
        End If
        _backdropBounds = targetScreen.Bounds
        screenshot = New Bitmap(targetScreen.Bounds.Width, targetScreen.Bounds.Height)
        Using g As Graphics = Graphics.FromImage(screenshot)
            g.CopyFromScreen(targetScreen.Bounds.X, targetScreen.Bounds.Y, 0, 0, targetScreen.Bounds.Size)
            ' Alpha 192 darkens the whole screen image. The owner form's area is then recopied and
            ' shaded only at 128, so it stays lighter than its surroundings.
            Using shade As Brush = New SolidBrush(Color.FromArgb(192, Color.Black))
                g.FillRectangle(shade, New Rectangle(Point.Empty, targetScreen.Bounds.Size))
            End Using
            If ownerControl IsNot Nothing Then
                Dim ownerForm As Form = ownerControl.FindForm()
                ' Converts screen coordinates to bitmap coordinates by subtracting the screen
                ' origin. Example: a screen at X 1920 and a form at Left 2000 gives X 80 in the
                ' bitmap.
                Dim ownerTarget As New Point(ownerForm.Left - targetScreen.Bounds.X, ownerForm.Top - targetScreen.Bounds.Y)
                g.CopyFromScreen(ownerForm.Location, ownerTarget, ownerForm.Size)
                Using ownerShade As Brush = New SolidBrush(Color.FromArgb(128, Color.Black))
                    g.FillRectangle(ownerShade, New Rectangle(ownerTarget, ownerForm.Size))
                End Using
            End If
        End Using
        ' The current thread's desktop and the input desktop are saved so both can be restored
        ' after the dialog.
        threadDesktop = NativeMethods.GetThreadDesktop(NativeMethods.GetCurrentThreadId())
        inputDesktop = NativeMethods.OpenInputDesktop(0, False, 256)
        ' Appending a new GUID gives each call a distinct desktop name.
        Dim desktopName As String = StringResources.GetString(910711584) & Guid.NewGuid().ToString()
        Dim deviceName As String = Nothing
        newDesktop = NativeMethods.CreateDesktop(desktopName, deviceName, IntPtr.Zero, 0, 268435456, IntPtr.Zero)
        NativeMethods.SetThreadDesktop(newDesktop)
        NativeMethods.SwitchDesktop(newDesktop)
        ' The backdrop and dialog run on a new thread that owns no windows, so it can be assigned
        ' to the new desktop. The cultures are copied so text formats as on the calling thread.
        worker = New Thread(New ParameterizedThreadStart(AddressOf ShowBackdrop))
        worker.CurrentCulture = Thread.CurrentThread.CurrentCulture
        worker.CurrentUICulture = Thread.CurrentThread.CurrentUICulture
        worker.Start(New ImageEntry(newDesktop, screenshot))
        ' Join blocks until the dialog closes and also makes the Result written on the worker
        ' visible here. Input then returns to the saved desktop, the thread desktop is restored,
        ' and both handles are closed.
        worker.Join()
        NativeMethods.SwitchDesktop(inputDesktop)
        NativeMethods.SetThreadDesktop(threadDesktop)
        NativeMethods.CloseDesktop(newDesktop)
        NativeMethods.CloseDesktop(inputDesktop)
        Return Result
    End Function

    ''' <summary>
    ''' Shows the shaded screenshot as a form over the target screen bounds, then runs the modal
    ''' dialog owned by that form. Afterwards it clears the image, pumps pending messages and waits
    ''' 250 ms before the backdrop is disposed and the caller switches back.
    ''' </summary>
    Private Sub ShowBackdrop(state As Object)
        Dim entry As ImageEntry = CType(state, ImageEntry)
        NativeMethods.SetThreadDesktop(entry.Handle)
        Using backdrop As Form = New BackdropForm(entry.Image)
            backdrop.Bounds = _backdropBounds
            backdrop.Show()
            ShowForm(backdrop)
            backdrop.BackgroundImage = Nothing
            Application.DoEvents()
            Thread.Sleep(250)
        End Using
    End Sub

    ''' <summary>Fires before the click event of a link label in either the message content, the check box text, or the footer.</summary>
    Public Event LinkClicked As LinkLabelLinkClickedEventHandler

#End Region

#Region "Properties"

    ''' <summary>
    ''' The configuration properties only store values; the Load handler reads them when the dialog
    ''' opens.
    ''' </summary>
    Public Property TopMost As Boolean
        Get
            Return _topMost
        End Get
        Set(value As Boolean)
            _topMost = value
        End Set
    End Property

    ''' <summary>
    ''' The fallback sound applies only when UseDefaultFooter is set and no footer was assigned; the
    ''' setter stores the value unchanged.
    ''' </summary>
    Public Property Footer As IWorkItem
        Get
            If _useDefaultFooter AndAlso _footer Is Nothing Then
                Return SoundEffectPlayer.GetOsSound()
            End If
            Return _footer
        End Get
        Set(value As IWorkItem)
            _footer = value
        End Set
    End Property

    Public Property Owner As IWin32Window
        Get
            Return _owner
        End Get
        Set(value As IWin32Window)
            _owner = value
        End Set
    End Property

    Public Property Message As String
        Get
            Return _message
        End Get
        Set(value As String)
            _message = value
        End Set
    End Property

    ''' <summary>
    ''' With no dialog open, links go to a lazily created staging LinkLabel that the Load handler
    ''' later empties into the form. With a dialog open, the form's live label is returned.
    ''' </summary>
    Public ReadOnly Property MessageLinks As LinkLabel.LinkCollection
        Get
            If _messageLinks Is Nothing Then
                If _currentForm IsNot Nothing Then
                    _messageLinks = _currentForm.LabelContent
                Else
                    _messageLinks = New LinkLabel()
                End If
            End If
            Return _messageLinks.Links
        End Get
    End Property

    Public Property Caption As String
        Get
            Return _caption
        End Get
        Set(value As String)
            _caption = value
        End Set
    End Property

    Public Property Detail As String
        Get
            Return _detail
        End Get
        Set(value As String)
            _detail = value
        End Set
    End Property

    Public Property Buttons As DialogButtonInfo()
        Get
            Return _buttons
        End Get
        Set(value As DialogButtonInfo())
            _buttons = value
        End Set
    End Property

    Public Property Icon As DialogKind
        Get
            Return _icon
        End Get
        Set(value As DialogKind)
            _icon = value
        End Set
    End Property

    Public Property IconImage As Image
        Get
            Return _iconImage
        End Get
        Set(value As Image)
            _iconImage = value
        End Set
    End Property

    Public Property SecondaryIcon As DialogKind
        Get
            Return _secondaryIcon
        End Get
        Set(value As DialogKind)
            _secondaryIcon = value
        End Set
    End Property

    Public Property SecondaryImage As Image
        Get
            Return _secondaryImage
        End Get
        Set(value As Image)
            _secondaryImage = value
        End Set
    End Property

    Public Property HelpText As String
        Get
            Return _helpText
        End Get
        Set(value As String)
            _helpText = value
        End Set
    End Property

    ''' <summary>
    ''' Same staging scheme as MessageLinks, using the form's footer label.
    ''' </summary>
    Public ReadOnly Property DetailLinks As LinkLabel.LinkCollection
        Get
            If _detailLinks Is Nothing Then
                If _currentForm IsNot Nothing Then
                    _detailLinks = _currentForm.LabelFooter
                Else
                    _detailLinks = New LinkLabel()
                End If
            End If
            Return _detailLinks.Links
        End Get
    End Property

    Public Property StartPosition As ButtonChoice
        Get
            Return _startPosition
        End Get
        Set(value As ButtonChoice)
            _startPosition = value
        End Set
    End Property

    Public Property RightToLeft As System.Windows.Forms.RightToLeft
        Get
            Return _rightToLeft
        End Get
        Set(value As System.Windows.Forms.RightToLeft)
            _rightToLeft = value
        End Set
    End Property

    Public Property RightToLeftLayout As Boolean
        Get
            Return _rightToLeftLayout
        End Get
        Set(value As Boolean)
            _rightToLeftLayout = value
        End Set
    End Property

    ''' <summary>
    ''' Kept between calls, so a dialog closed without a role in Tag returns the value from the
    ''' previous show.
    ''' </summary>
    Public Property Result As ButtonRole
        Get
            Return _result
        End Get
        Set(value As ButtonRole)
            _result = value
        End Set
    End Property

    ''' <summary>
    ''' Affects both which path Show takes and what the Footer getter returns.
    ''' </summary>
    Public Property UseDefaultFooter As Boolean
        Get
            Return _useDefaultFooter
        End Get
        Set(value As Boolean)
            _useDefaultFooter = value
        End Set
    End Property

    Public Property FooterControl As Control
        Get
            Return _footerControl
        End Get
        Set(value As Control)
            _footerControl = value
        End Set
    End Property

    Public Property CheckState As System.Windows.Forms.CheckState
        Get
            Return _checkState
        End Get
        Set(value As System.Windows.Forms.CheckState)
            _checkState = value
        End Set
    End Property

    Public Property CheckText As String
        Get
            Return _checkText
        End Get
        Set(value As String)
            _checkText = value
        End Set
    End Property

    Public Property ShowCheckBox As Boolean
        Get
            Return _showCheckBox
        End Get
        Set(value As Boolean)
            _showCheckBox = value
        End Set
    End Property

    Public Property ShowHelpButton As Boolean
        Get
            Return _showHelpButton
        End Get
        Set(value As Boolean)
            _showHelpButton = value
        End Set
    End Property

    Public Property VerificationText As String
        Get
            Return _verificationText
        End Get
        Set(value As String)
            _verificationText = value
        End Set
    End Property

    ''' <summary>
    ''' While a dialog is open, the label is chosen by ShowCheckBox at the first read and then kept.
    ''' </summary>
    Public ReadOnly Property FooterLinks As LinkLabel.LinkCollection
        Get
            If _footerLinks Is Nothing Then
                If _currentForm IsNot Nothing Then
                    _footerLinks = ValueHelpers.Choose(Of HyperLabel)(ShowCheckBox, _currentForm.LabelExpandedFooter, _currentForm.LabelExpandedContent)
                Else
                    _footerLinks = New LinkLabel()
                End If
            End If
            Return _footerLinks.Links
        End Get
    End Property

    Public Property HelpKeyword As String
        Get
            Return _helpKeyword
        End Get
        Set(value As String)
            _helpKeyword = value
        End Set
    End Property

    Public Property HelpUrl As String
        Get
            Return _helpUrl
        End Get
        Set(value As String)
            _helpUrl = value
        End Set
    End Property

#End Region

End Class
