' Collects a new community user's name, email and password, validates them, and creates the
' account through a WSCommunityProxy built from RegistrationCode. One timer, tmrMain, drives both
' the fade-in on load and the fade-out before closing: m_fInFadeIn picks the direction, and
' m_resResult holds the DialogResult applied once opacity reaches zero. Cancel, a successful
' create and a 90-second timeout all end the same way, by clearing m_fInFadeIn and restarting
' tmrMain. On success the returned ID, minus its first three characters, is saved through the main
' form and exposed through UserID.
#Region " Imports "

Imports System.Text.RegularExpressions

#End Region

Namespace Community

    Public Class frmCommunityCreateUser

#Region " Properties "

        Private m_objCommunityProxy As WSCommunityProxy
        ''' <summary>
        ''' True while fading in, so each tick raises opacity; False makes each tick lower it until
        ''' the form closes.
        ''' </summary>
        Private m_fInFadeIn As Boolean
        Private m_strRegistrationCode As String
        ''' <summary>
        ''' Copied into DialogResult only when the fade-out finishes. It stays DialogResult.None
        ''' (the enum's zero) unless Cancel or Create sets it.
        ''' </summary>
        Private m_resResult As DialogResult
        Private m_tmrTimeOut As Timer
        Private m_strUserID As String
        Private tmrMain As Timer

#End Region

#Region " Constructors "

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#End Region

#Region " Private Methods "

        Private Function IsValidEmailAddress(ByVal EmailAddress As String) As Boolean
            Try
                ' The Catch rethrows unchanged, so any exception, such as one from a Nothing
                ' address, reaches btnCreate_Click.
                Return Regex.IsMatch(EmailAddress, Resources.Resources.EmailAddressRegEx)
            Catch ex As System.Exception
                Throw
            End Try
        End Function
        ''' <summary>
        ''' Does not close the form directly. It records Cancel and starts the fade-out, and
        ''' tmrMain_Tick closes the form when opacity hits zero.
        ''' </summary>
        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.m_resResult = DialogResult.Cancel
            Me.m_fInFadeIn = False
            Me.tmrMain.Start()
        End Sub
        Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
            'Validate user entries
            Dim CheckEmailAddress As Boolean = False

            ' Checks run in order: email, then name, then password. Each failure shows its own
            ' message and leaves the form open for correction.
            CheckEmailAddress = IsValidEmailAddress(Me.txtUserEmail.Text)

            If CheckEmailAddress = True Then
                ' The name and password must each be at least 6 characters. The length counts the
                ' trimmed text, which is what is sent.
                If Not String.IsNullOrEmpty(Me.txtNewUserName.Text) AndAlso txtNewUserName.Text.Trim().Length >= 6 Then
                    If Not String.IsNullOrEmpty(Me.txtUserPassword.Text) AndAlso txtUserPassword.Text.Trim().Length >= 6 Then
                        Me.lblPleaseWait.Visible = True
                        Me.ctlLoadingCircle.Visible = True
                        ' Forces the wait label and loading circle to paint before the blocking
                        ' service call runs on the UI thread.
                        Me.Refresh()

                        'Initialize the community proxy
                        Me.m_objCommunityProxy = New WSCommunityProxy(Me.RegistrationCode)

                        Dim userID As String

                        userID = Me.m_objCommunityProxy.CommunityCreateUser(txtNewUserName.Text.Trim(), txtUserEmail.Text.Trim(), txtUserPassword.Text.Trim())
                        ' A reply that begins with this localized text, ignoring case, is treated
                        ' as an error and shown in the message box. Any other reply is taken as
                        ' the new user's ID.
                        If userID.StartsWith(LocalizedResources.GetText356(), StringComparison.OrdinalIgnoreCase) Then
                            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1017(), userID), LocalizedResources.GetText375(), MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Me.ctlLoadingCircle.Visible = False
                            Me.lblPleaseWait.Visible = False
                            Exit Sub
                        Else
                            Dim objMainForm As Forms.frmMain

                            objMainForm = AppServices.GetInstance.MainForm
                            ' Substring(3) drops the first three characters of the reply; for
                            ' example, "abc42" becomes "42". A reply shorter than three characters
                            ' makes Substring throw here.
                            objMainForm.SaveCommunityUser(txtNewUserName.Text.Trim(), userID.Substring(3), txtUserEmail.Text.Trim(), txtUserPassword.Text.Trim())

                            Me.ctlLoadingCircle.Visible = False
                            Me.lblPleaseWait.Visible = False

                            m_strUserID = userID.Substring(3)

                            Me.m_resResult = DialogResult.OK
                            Me.m_fInFadeIn = False
                            ' Fades out with OK, and tmrMain_Tick then sets DialogResult and
                            ' closes.
                            Me.tmrMain.Start()

                        End If
                    Else
                        ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, LocalizedResources.GetText1032(), LocalizedResources.GetText377(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, LocalizedResources.GetText1031(), LocalizedResources.GetText376(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, LocalizedResources.GetText1023(), LocalizedResources.GetText374(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub
        Private Sub frmCommunityCreateUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The form starts fully transparent. Clearing Cancel's DialogResult stops the button
            ' from closing the dialog at once, so the fade-out can run first.
            Me.Opacity = 0
            Me.btnCancel.DialogResult = DialogResult.None

            'Initialize the community proxy
            Me.m_objCommunityProxy = New WSCommunityProxy(Me.RegistrationCode)

            'Setup the fade in effect
            Me.m_fInFadeIn = True
            Me.tmrMain = New Timer()
            ' At 10 ms per tick and 0.04 per step, the fade-in takes about 25 ticks.
            Me.tmrMain.Interval = 10
            AddHandler tmrMain.Tick, AddressOf tmrMain_Tick
            Me.tmrMain.Start()
            Me.m_tmrTimeOut = New Timer()
            ' 90000 ms is 90 seconds. If the user has not finished by then, the form fades out and
            ' closes with whatever m_resResult holds.
            Me.m_tmrTimeOut.Interval = 90000
            AddHandler m_tmrTimeOut.Tick, AddressOf TimeOutControl_Tick
            Me.m_tmrTimeOut.Start()
        End Sub
        Private Sub TimeOutControl_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.m_tmrTimeOut.Stop()
            Me.m_fInFadeIn = False
            ' Halves the tick interval, so the timeout fade-out runs faster than the fade-in.
            Me.tmrMain.Interval = 5
            Me.tmrMain.Start()
        End Sub
        Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Ignores ticks that arrive while the form is being torn down.
            If Me.Disposing Then Exit Sub

            If Me.m_fInFadeIn = True Then
                Me.Opacity += 0.04
                ' Stops near full opacity rather than at exactly 1, because repeated 0.04
                ' additions may not land on 1 exactly.
                If Me.Opacity >= 0.99 Then
                    tmrMain.Stop()
                    Me.Refresh()
                    Me.m_fInFadeIn = False
                    Exit Sub
                End If
            Else
                Me.Opacity -= 0.04
                ' Form.Opacity clamps negative values to 0, so the repeated subtraction eventually
                ' reaches exactly zero and this test succeeds.
                If Me.Opacity = 0 Then
                    tmrMain.Stop()
                    Me.m_tmrTimeOut.Stop()
                    ' Applies the stored result before closing, so the caller of ShowDialog
                    ' receives OK, Cancel or None.
                    Me.DialogResult = m_resResult
                    Me.Close()
                End If
            End If
        End Sub
        ''' <summary>
        ''' Highlights the focused box with an orange border and a light yellow background.
        ''' TextOnLeave undoes this.
        ''' </summary>
        Private Sub TextOnEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewUserName.GotFocus, txtUserPassword.GotFocus, txtUserEmail.GotFocus
            CType(sender,
                    ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Border.Color1 = Color.Orange
            CType(sender,
                    ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Back.Color1 = Color.LightYellow
        End Sub
        Private Sub TextOnLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewUserName.LostFocus, txtUserPassword.LostFocus, txtUserEmail.LostFocus
            ' Nothing here is Color.Empty, which clears the colour override set in TextOnEnter.
            CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Border.Color1 = Nothing
            CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon.Back.Color1 = Nothing
        End Sub

#End Region

#Region " Public Methods "
        Public Property RegistrationCode() As String
            Get
                Return m_strRegistrationCode
            End Get
            Set(ByVal value As String)
                m_strRegistrationCode = value
            End Set
        End Property

        ''' <summary>
        ''' The getters return the raw, untrimmed text, while the create call sends trimmed values.
        ''' </summary>
        Friend Function GetUserName() As String
            Return Me.txtNewUserName.Text
        End Function

        Friend Sub SetUserName(ByVal value As String)
            Me.txtNewUserName.Text = value
        End Sub

        Friend Function GetPassword() As String
            Return Me.txtUserPassword.Text
        End Function

        Friend Sub SetPassword(ByVal value As String)
            Me.txtUserPassword.Text = value
        End Sub

        Friend Function GetEmail() As String
            Return Me.txtUserEmail.Text
        End Function

        Friend Sub SetEmail(ByVal value As String)
            Me.txtUserEmail.Text = value
        End Sub

        ''' <summary>
        ''' Set after a successful create to the service ID with its three-character prefix removed.
        ''' </summary>
        Public Property UserID() As String
            Get
                Return Me.m_strUserID
            End Get
            Set(ByVal value As String)
                m_strUserID = value
            End Set
        End Property


#End Region

    End Class

End Namespace
