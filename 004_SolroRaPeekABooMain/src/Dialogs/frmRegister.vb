' Runs a modal registration dialog that checks name, city, email and birth year, then sends them
' with the serial number to a remote registration service. The Load handler prepares the fields
' and starts a timer that fades the form in. The register and cancel handlers record the intended
' DialogResult, clear the fade-in flag and restart the same timer. The tick handler then fades the
' form out and applies that result. A positive service result becomes RegisteredUserId, and the
' caller reads it together with RegisterEmail and RegistrationLog.
Imports ComponentFactory.Krypton.Toolkit

Namespace Dialogs
Public Class frmRegister

#Region " Member Declarations "

    ''' <summary>
    ''' Comma-separated saved values; the Load handler uses them only when splitting gives exactly
    ''' two parts (city, then country).
    ''' </summary>
    Dim m_strNameParts As String
    Dim m_intRegisteredUserId As Integer
    Dim m_strRegistrationLog As String

    ''' <summary>
    ''' Shared with the tick handler: True while fading in, False while fading out before closing.
    ''' </summary>
    Dim m_bFadeIn As Boolean
    ''' <summary>
    ''' Created in the Load handler, so the register and cancel paths depend on Load having run
    ''' before they start it.
    ''' </summary>
    Dim m_objTimer As Windows.Forms.Timer
    ''' <summary>
    ''' Result stored when closing is requested and applied only when the fade-out finishes, so the
    ''' form does not close early.
    ''' </summary>
    Dim m_objDialogResult As DialogResult
    Dim m_objColorScheme As SolroRa.ControlsV.SuperToolTip.ColorSchemes

#End Region

#Region " Constructors "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Control Routines "

    ''' <summary>
    ''' Does not close directly; it starts the fade-out, and the form closes with Cancel once
    ''' opacity reaches zero.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        'flag that form is closing
        m_objDialogResult = Windows.Forms.DialogResult.Cancel
        m_bFadeIn = False
        m_objTimer.Start()

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click

        'first, reset all text box borders
        FirstNameTextBox.StateCommon.Border.Color1 = Drawing.Color.Empty
        LastNameTextBox.StateCommon.Border.Color1 = Drawing.Color.Empty
        CityTextBox.StateCommon.Border.Color1 = Drawing.Color.Empty

        ' AndAlso stops at the first failing check, and each check clears ErrorLabel first, so
        ' only the first problem's message is shown and focused.
        If ValidInput(FirstNameTextBox, ResourceStrings.DecodeString(118718482)) _
        AndAlso ValidInput(LastNameTextBox, ResourceStrings.DecodeString(118718477)) _
        AndAlso ValidInput(CityTextBox, ResourceStrings.DecodeString(118718525)) _
        AndAlso IsValidEmail() _
        AndAlso IsValidYear() Then

            'disable buttons
            RegisterButton.Enabled = False
            ' Both buttons are disabled during the blocking service call so the request cannot be
            ' sent twice or cancelled midway.
            CancelButton.Enabled = False

            'show status
            ErrorLabel.Text = LocalizedResources.GetText781()

            'update form immediately
            System.Windows.Forms.Application.DoEvents()
            ' DoEvents and Refresh paint the status text before the synchronous web call blocks
            ' the UI thread.
            Me.Refresh()

            'register remotely
            Dim objRegister As WSRegisterProxy = New WSRegisterProxy(String.Empty)
            ' RegistrationLog and RegisterEmail are set before the call, so they hold the
            ' submitted values even if registration fails.
            RegistrationLog = String.Format(ResourceStrings.DecodeString(118718509), FirstNameTextBox.Text, LastNameTextBox.Text)
            RegisterEmail = EmailTextBox.Text

            Try

                'ask server to register user
                Dim intResult As Integer = objRegister.RegisterUser(FirstNameTextBox.Text, LastNameTextBox.Text, EmailTextBox.Text, _
                                                                    CInt(BirthYearComboBox.Text), CityTextBox.Text, CountryComboBox.Text, _
                                                                    SerialNoLabel.Values.ExtraText)

                ' The service returns the new user's id on success and zero or a negative code on
                ' failure.
                If intResult > 0 Then 'a positive integer indicates success

                    RegisteredUserId = intResult

                    'flag that form is closing
                    m_objDialogResult = Windows.Forms.DialogResult.OK
                    m_bFadeIn = False
                    m_objTimer.Start()

                Else '0 or a negative value

                    Select Case intResult

                        Case -1
                            ErrorLabel.Text = LocalizedResources.GetText349()

                        Case -2
                            ErrorLabel.Text = LocalizedResources.GetText350()

                        Case -3
                            ErrorLabel.Text = LocalizedResources.GetText346()

                        Case -4
                            ErrorLabel.Text = LocalizedResources.GetText351()

                        Case -5
                            ErrorLabel.Text = LocalizedResources.GetText352()

                        Case -7
                            ErrorLabel.Text = LocalizedResources.GetText353()

                        Case -8
                            ErrorLabel.Text = LocalizedResources.GetText347()

                        Case -9
                            ErrorLabel.Text = LocalizedResources.GetText348()

                        ' Codes with no mapping (0, -6 and any other) show a generic message with
                        ' the raw number appended, for example the generic text followed by "-6".
                        Case Else
                            ErrorLabel.Text = LocalizedResources.GetText507() & intResult.ToString

                    End Select

                    'let user try again
                    CancelButton.Enabled = True
                    ' Buttons are re-enabled only on a rejected result; on success they stay
                    ' disabled while the form fades out.
                    RegisterButton.Enabled = True

                End If

            Catch web_ex As System.Net.WebException
                ' A network failure shows an error and closes the form at once, skipping the
                ' fade-out.
                MessageBoxHelper.ShowError(web_ex, LocalizedResources.GetText363())
                Me.Close()
            Catch ex As Exception
                ' Other exceptions go to the caller unchanged.
                Throw

            End Try


        End If

    End Sub

#End Region

#Region " Form Routines "

    ''' <summary>
    ''' Caller must set NameParts, SerialNumber and ColorScheme before showing the form, because
    ''' they are read here.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Opacity starts at zero, and the timer at the end of this handler raises it.
        Try

            'make form transparent until it appears
            Me.Opacity = 0

            'make sure form doesn't have a set dialog result by default
            CancelButton.DialogResult = Windows.Forms.DialogResult.None

            'change title based on product
            Me.Text = String.Format(LocalizedResources.GetText838(), My.Application.Info.Title)

            'reset error
            ErrorLabel.Text = String.Empty

            'split saved values
            Dim arrSN As String() = NameParts.Split(","c)

            'DECLARATION List BirthDate
            Dim intCurrentYear As Integer = Now.Year

            ' Lists 101 years, from the current year down to 100 years earlier, and defaults to 25
            ' years ago.
            For intYear As Integer = intCurrentYear To Now.Year - 100 Step -1
                BirthYearComboBox.Items.Add(intYear)
            Next

            'set Default Value For BirthDate
            BirthYearComboBox.Text = (Now.Year - 25).ToString

            'Set fields with Saved Values
            If arrSN.Length = 2 Then
                CityTextBox.Text = arrSN(0).Trim
                CountryComboBox.Text = arrSN(1).Trim
            End If

            'Fill fields with Saved Values
            SerialNoLabel.Values.ExtraText = SerialNumber

            'make form visible
            m_bFadeIn = True
            ' The 10 ms interval and the 0.04 step in the tick handler give about 25 ticks for a
            ' full fade.
            m_objTimer = New Timer
            m_objTimer.Interval = 10
            AddHandler m_objTimer.Tick, AddressOf t1
            m_objTimer.Start()

            'set form color scheme
            ToolTip.ColorScheme = ColorScheme

        Catch ex As Exception
            Throw

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Timer tick: moves opacity by 0.04 in the direction set by m_bFadeIn, and stops the timer at
    ''' either end.
    ''' </summary>
    Private Sub t1(ByVal sender As Object, ByVal e As System.EventArgs)
        'fade form in and out

        'if disposing form from timer event just return otherwise exceptions may be raised in the CLR.
        If Me.Disposing Then
            Return
        End If
        If m_bFadeIn Then

            'if form isn't opaque, do this
            Me.Opacity = Me.Opacity + 0.04
            ' The 0.99 threshold stops fade-in without needing the opacity to reach exactly 1.
            If Me.Opacity >= 0.99 Then
                m_objTimer.Stop()
                Me.Refresh()
                m_bFadeIn = False
            End If

        Else

            'decrease form opacity
            Me.Opacity = Me.Opacity - 0.04
            If Me.Opacity = 0 Then
                m_objTimer.Stop()
                ' This is the only place that applies the result chosen by the register or cancel
                ' handlers.
                Me.DialogResult = m_objDialogResult
                Me.Close()
            End If

        End If

    End Sub

    Private Sub buttons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmailTextBox.KeyDown, _
                                                                                                 FirstNameTextBox.KeyDown, _
                                                                                                 LastNameTextBox.KeyDown
        'catch enter keypress event

        If e.KeyCode = Keys.Enter Then
            ' Forwards a fixed key sequence through SendKeys whenever Enter is pressed in these
            ' boxes.
            SendKeys.Send(ResourceStrings.DecodeString(118718547))
        End If

    End Sub

    Private Sub name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstNameTextBox.LostFocus, LastNameTextBox.LostFocus
        'properize name TextBoxes
        Dim objTemp As KryptonTextBox = CType(sender, KryptonTextBox)
        ' ProperCase capitalises the first letter of each word and lowercases the rest, for
        ' example "jOHN smith" becomes "John Smith".
        objTemp.Text = StrConv(objTemp.Text, VbStrConv.ProperCase)
    End Sub

    Private Sub txtEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailTextBox.LostFocus
        'set all text to lowercase
        EmailTextBox.Text = EmailTextBox.Text.ToLower
    End Sub

    Private Sub lnkPrivacyPolice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrivacyLinkLabel.Click
        'open privacy policy in browser

        Try

            ' Opens a fixed target through the shell, and any failure is reported in an error
            ' dialog rather than thrown.
            Process.Start(ResourceStrings.DecodeString(118718535))

        Catch ex As Exception

            SolroRa.ControlsV.VDialog.VDialog.Show(LocalizedResources.GetText373(), LocalizedResources.GetText1282(), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

#Region " Element Information "

    'registered user's email
    Public Property RegisterEmail() As String
        Get
            Return m_registeremail
        End Get
        Set(ByVal value As String)
            m_registeremail = value
        End Set
    End Property
    Private m_registeremail As String

    Public Property SerialNumber() As String
        Get
            Return m_serialnumber
        End Get
        Set(ByVal Value As String)
            m_serialnumber = Value
        End Set
    End Property
    Private m_serialnumber As String

    Friend Property NameParts() As String
        Get
            Return m_strNameParts
        End Get
        Set(ByVal value As String)
            m_strNameParts = value
        End Set
    End Property

    ''' <summary>
    ''' Set only when the service returns a positive id; it otherwise keeps its default of 0.
    ''' </summary>
    Friend Property RegisteredUserId() As Integer
        Get
            Return m_intRegisteredUserId
        End Get
        Set(ByVal value As Integer)
            m_intRegisteredUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Built from a format string with the first and last names filled in.
    ''' </summary>
    Friend Property RegistrationLog() As String
        Get
            Return m_strRegistrationLog
        End Get
        Set(ByVal value As String)
            m_strRegistrationLog = value
        End Set
    End Property

    Friend Property ColorScheme() As SolroRa.ControlsV.SuperToolTip.ColorSchemes
        Get
            Return m_objColorScheme
        End Get
        Set(ByVal value As SolroRa.ControlsV.SuperToolTip.ColorSchemes)
            m_objColorScheme = value
        End Set
    End Property

#End Region

#Region " Validation "

    ''' <summary>
    ''' Each later test overwrites the message set by an earlier one. For an empty box, the
    ''' length-zero message is replaced by the under-two message. Any character outside the regex
    ''' class then sets the invalid-character message instead.
    ''' </summary>
    Private Function ValidInput(ByVal objTextBox As KryptonTextBox, ByVal strName As String) As Boolean
        'validates input text of length passed, returns true or false

        'reset border color
        objTextBox.StateCommon.Border.Color1 = Nothing

        'reset status bar
        ErrorLabel.Text = String.Empty

        'do tests
        If objTextBox.Text.Length = 0 Then
            ErrorLabel.Text = String.Format(LocalizedResources.GetText336(), strName)
        End If
        If objTextBox.Text.Length < 2 Then
            ErrorLabel.Text = String.Format(LocalizedResources.GetText337(), strName)
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(objTextBox.Text, "[^A-Za-z-'0-9 ]") Then
            ErrorLabel.Text = String.Format(LocalizedResources.GetText338(), strName)
        End If

        'return; out
        If ErrorLabel.Text.Length > 0 Then
            Beep()
            objTextBox.StateCommon.Border.Color1 = Color.Red
            objTextBox.Focus()
            objTextBox.SelectAll()
            Return False
        Else
            Return True
        End If

    End Function

    Private Function IsValidEmail() As Boolean
        'check if email is valid

        'reset border color
        EmailTextBox.StateCommon.Border.Color1 = Nothing

        'reset error
        ErrorLabel.Text = String.Empty

        If EmailTextBox.Text.Length < 5 Then
            ErrorLabel.Text = LocalizedResources.GetText380()
        End If
        ' When both checks fail, this format message replaces the too-short one.
        If MessageBoxHelper.IsValidEmail(EmailTextBox.Text) = False Then
            ErrorLabel.Text = LocalizedResources.GetText381()
        End If

        'return; out
        If ErrorLabel.Text.Length > 0 Then
            Beep()
            EmailTextBox.Focus()
            EmailTextBox.StateCommon.Border.Color1 = Color.Red
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Accepts a four-digit numeric year strictly between 95 and 4 years before now, so years 95 or
    ''' more back and 4 or fewer back are rejected.
    ''' </summary>
    Private Function IsValidYear() As Boolean
        'check for valid date

        'reset border color
        BirthYearComboBox.StateCommon.ComboBox.Border.Color1 = Nothing

        'reset error
        ErrorLabel.Text = String.Empty

        If BirthYearComboBox.Text.Length <> 4 OrElse Not IsNumeric(BirthYearComboBox.Text) Then
            ErrorLabel.Text = LocalizedResources.GetText379()
        End If
        If IsNumeric(BirthYearComboBox.Text) Then
            ' A numeric year outside the range replaces any earlier format message.
            If CInt(BirthYearComboBox.Text) <= Now.Year - 95 Or CInt(BirthYearComboBox.Text) >= Now.Year - 4 Then
                ErrorLabel.Text = LocalizedResources.GetText378()
            End If
        End If

        'return; out
        If ErrorLabel.Text.Length > 0 Then
            Beep()
            BirthYearComboBox.Focus()
            BirthYearComboBox.StateCommon.ComboBox.Border.Color1 = Color.Red
            Return False
        Else
            Return True
        End If

    End Function

#End Region

    ''' <summary>
    ''' Highlights the focused text box with an orange border and a light yellow background.
    ''' </summary>
    Private Sub txtFirstName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstNameTextBox.GotFocus, EmailTextBox.GotFocus, LastNameTextBox.GotFocus, CityTextBox.GotFocus
        CType(sender, KryptonTextBox).StateCommon.Border.Color1 = Color.Orange
        CType(sender, KryptonTextBox).StateCommon.Back.Color1 = Color.LightYellow
    End Sub

    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstNameTextBox.LostFocus, EmailTextBox.LostFocus, LastNameTextBox.LostFocus, CityTextBox.LostFocus
        ' Clearing to Nothing on leaving focus also removes any red error border on that box.
        CType(sender, KryptonTextBox).StateCommon.Border.Color1 = Nothing
        CType(sender, KryptonTextBox).StateCommon.Back.Color1 = Nothing
    End Sub

    ''' <summary>
    ''' Same highlighting for the two combo boxes, which keep their border and back colours in a
    ''' different part of the style.
    ''' </summary>
    Private Sub cmbBirthYear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BirthYearComboBox.GotFocus, CountryComboBox.GotFocus
        CType(sender, KryptonComboBox).StateCommon.ComboBox.Border.Color1 = Color.Orange
        CType(sender, KryptonComboBox).StateCommon.ComboBox.Back.Color1 = Color.LightYellow
    End Sub

    Private Sub cmbBirthYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BirthYearComboBox.LostFocus, CountryComboBox.LostFocus
        CType(sender, KryptonComboBox).StateCommon.ComboBox.Border.Color1 = Nothing
        CType(sender, KryptonComboBox).StateCommon.ComboBox.Back.Color1 = Nothing
    End Sub

End Class
End Namespace
