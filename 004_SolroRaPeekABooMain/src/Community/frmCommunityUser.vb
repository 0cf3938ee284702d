Namespace Community
Public Class frmCommunityUser
#Region " Class Level Members "
    Private m_CommunityWebSvc As WSCommunityProxy
    ''' <summary>
    ''' True means the animation timer raises opacity, and False means it lowers it and then closes
    ''' the form.
    ''' </summary>
    Private m_Fade_In As Boolean
    Private m_RegistrationCode As String
    ''' <summary>
    ''' This result is given to DialogResult only when the fade-out reaches zero opacity.
    ''' </summary>
    Private m_UserLogged As DialogResult
    Private m_CheckServerTimer As Timer
    Private m_UserID As String
    Private m_AnimationTimer As Timer
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region " Public Properties "
    Public Property RegistrationCode() As String
        Get
            Return Me.m_RegistrationCode
        End Get
        Set(ByVal value As String)
            Me.m_RegistrationCode = value
        End Set
    End Property
    Friend Function GetUserEmail() As String
        Return Me.UserEmailBox.Text
    End Function
    Friend Sub SetUserEmail(ByVal value As String)
        Me.UserEmailBox.Text = value
    End Sub
    Friend Function GetNewUserName() As String
        Return Me.NewUserNameBox.Text
    End Function
    Friend Sub SetNewUserName(ByVal value As String)
        Me.NewUserNameBox.Text = value
    End Sub
    Friend Function GetUserPassword() As String
        Return Me.UserPasswordBox.Text
    End Function
    Friend Sub SetUserPassword(ByVal value As String)
        Me.UserPasswordBox.Text = value
    End Sub
    ''' <summary>
    ''' Set from the service reply after a successful logon.
    ''' </summary>
    Public Property UserID() As String
        Get
            Return Me.m_UserID
        End Get
        Set(ByVal value As String)
            Me.m_UserID = value
        End Set
    End Property
#End Region

#Region " Class Level Methods "
    Private Function IsValidEmailFormat(ByVal s As String) As Boolean
        Dim result As Boolean
        Try
            result = System.Text.RegularExpressions.Regex.IsMatch(s, "^[a-z][a-z|0-9|]*([_][a-z|0-9]+)*([.][a-z|0-9]+([_][a-z|0-9]+)*)?@[a-z][a-z|0-9|-]*\.([a-z][a-z|0-9-]*(\.[a-z][a-z|0-9-]*)?)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Catch ex As Exception
            Throw
        End Try
        Return result
    End Function
#End Region

#Region " Form Events "
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        'Set the dialog result
        m_UserLogged = Windows.Forms.DialogResult.Cancel
        'Set the object state
        Me.m_Fade_In = False
        'Start the form hide process
        Me.m_AnimationTimer.Start()

    End Sub
    ''' <summary>
    ''' Only the three text boxes are cleared. The web service is not called.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LogoutButton.Click
        'Clear the controls
        Me.NewUserNameBox.Text = String.Empty
        Me.UserEmailBox.Text = String.Empty
        Me.UserPasswordBox.Text = String.Empty
    End Sub
    ''' <summary>
    ''' All four buttons stay disabled until RequestPasswordCompleted fires, and that handler
    ''' enables them again; a request that fails to start enables them at once.
    ''' </summary>
    Private Sub btnForgotPassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ForgotPasswordButton.Click
        'Check if email adress is valid
        If IsValidEmailFormat(Me.UserEmailBox.Text) Then
            'Update label message
            Me.PleaseWaitLabel.Text = LocalizedResources.GetText779()
            'Show controls
            Me.PleaseWaitLabel.Visible = True
            Me.LoadingIndicator.Visible = True
            'Disable controls
            Me.CancelButton.Enabled = False
            Me.LogoutButton.Enabled = False
            Me.ForgotPasswordButton.Enabled = False
            Me.LogonButton.Enabled = False
            'Start request password process
            Try
                Me.m_CommunityWebSvc.RequestPasswordAsync(Me.UserEmailBox.Text)
            Catch ex As Exception
                ' Ends as a failed request does: the error shown, the controls back.
                m_CommunityWebSvc_RequestPasswordCompleted(Me, New WSCommunity.RequestPasswordCompletedEventArgs(Nothing, ex, False, Nothing))
            End Try
        Else
            KryptonMessageBox.Show(Me, LocalizedResources.GetText1023(), _
                LocalizedResources.GetText374(), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub
    Private Sub btnLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogonButton.Click
        Dim l_Result As String = Nothing
        'Check if email format is valid
        If IsValidEmailFormat(Me.UserEmailBox.Text) Then
            Dim l_Pwd As String = Me.UserPasswordBox.Text
            Dim l_UserName As String = Me.NewUserNameBox.Text
            'Check if the user name is valid
            If Not String.IsNullOrEmpty(l_UserName) AndAlso (l_UserName.Length >= 6) Then
                'Check if password is valid
                If Not String.IsNullOrEmpty(l_Pwd) AndAlso (l_Pwd.Length >= 6) Then
                    'Show controls
                    Me.PleaseWaitLabel.Visible = True
                    ' The Refresh below paints the wait label and indicator before the synchronous
                    ' call blocks the UI thread.
                    Me.LoadingIndicator.Visible = True
                    'Refresh form
                    Me.Refresh()
                    ' This call is synchronous. A reply starting with "OK" (in any case) carries
                    ' the user id after its first three characters, so "OK:1234" gives "1234". Any
                    ' other reply is shown as the reason the logon failed.
                    Try
                        'Check if user is logged
                        'User result will contain the userid
                        l_Result = Me.m_CommunityWebSvc.CommunityValidUser(Me.NewUserNameBox.Text, Me.UserEmailBox.Text, l_Pwd)
                    Catch ex As Exception
                        'Hide controls
                        Me.PleaseWaitLabel.Visible = False
                        Me.LoadingIndicator.Visible = False
                        ' The full exception text is shown only when a debugger is attached. After
                        ' the message the form closes at once, with no fade and without
                        ' m_UserLogged.
                        If Debugger.IsAttached Then
                            'Show error message
                            KryptonMessageBox.Show(Me, LocalizedResources.GetText1034(), _
                            LocalizedResources.GetText339() & Environment.NewLine & ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            'Show error message
                            KryptonMessageBox.Show(Me, LocalizedResources.GetText1034(), _
                            LocalizedResources.GetText339(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        'Just close!
                        Me.Close()
                        Exit Sub
                    End Try

                    'Hide controls
                    Me.PleaseWaitLabel.Visible = False
                    Me.LoadingIndicator.Visible = False

                    'Check result
                    If l_Result IsNot Nothing AndAlso l_Result.StartsWith("OK", StringComparison.OrdinalIgnoreCase) Then
                        'Extract user id
                        Me.m_UserID = l_Result.Substring(3)
                        'Set the dialog result
                        m_UserLogged = Windows.Forms.DialogResult.OK
                        'Set the object state
                        Me.m_Fade_In = False
                        'Start the form hide process
                        Me.m_AnimationTimer.Start()
                    Else
                        'Show error message
                        KryptonMessageBox.Show(Me, String.Format("Logon failed: {0}", l_Result), _
                        LocalizedResources.GetText375(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    'Display error message
                    KryptonMessageBox.Show(Me, LocalizedResources.GetText1032(), _
                    LocalizedResources.GetText377(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                'Display error message
                KryptonMessageBox.Show(Me, LocalizedResources.GetText1031(), _
                LocalizedResources.GetText376(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            'Display error message
            KryptonMessageBox.Show(Me, LocalizedResources.GetText1023(), _
             LocalizedResources.GetText374(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub frmCommunityUser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Make form invisible
        Me.Opacity = 0
        ' The designer gives CancelButton DialogResult.Cancel, which would close the dialog at
        ' once. Setting None here lets btnCancel_Click fade the form out first and then close it.
        Me.CancelButton.DialogResult = Windows.Forms.DialogResult.None
        'Create the web service proxy object
        Me.m_CommunityWebSvc = New WSCommunityProxy(Me.RegistrationCode)
        Me.m_Fade_In = True
        'Init animation timer
        Me.m_AnimationTimer = New Timer()
        Me.m_AnimationTimer.Interval = 10
        AddHandler Me.m_AnimationTimer.Tick, AddressOf Me.AnimationTimer_Tick
        Me.m_AnimationTimer.Start()
        'Init check server timer
        Me.m_CheckServerTimer = New Timer()
        ' 90000 ms is 90 seconds. After that time the form fades out and closes whatever the user
        ' is doing.
        Me.m_CheckServerTimer.Interval = 90000
        AddHandler Me.m_CheckServerTimer.Tick, AddressOf Me.CheckServerTimer_Tick
        Me.m_CheckServerTimer.Start()
        ' Handle web service asynchronous call events
        AddHandler Me.m_CommunityWebSvc.RequestPasswordCompleted, AddressOf Me.m_CommunityWebSvc_RequestPasswordCompleted
    End Sub
    Private Sub frmCommunityUser_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        'Stop and release the timers
        If Me.m_CheckServerTimer IsNot Nothing Then
            Me.m_CheckServerTimer.Stop()
            Me.m_CheckServerTimer.Dispose()
        End If
        If Me.m_AnimationTimer IsNot Nothing Then
            Me.m_AnimationTimer.Stop()
            Me.m_AnimationTimer.Dispose()
        End If
    End Sub
#End Region

#Region " Web Services Events "
    ''' <summary>
    ''' Reading e.Result rethrows the error of a failed call. The Catch shows that as the generic
    ''' error, and the buttons are enabled again either way.
    ''' </summary>
    Private Sub m_CommunityWebSvc_RequestPasswordCompleted(ByVal sender As Object, ByVal e As WSCommunity.RequestPasswordCompletedEventArgs)
        Try
            'Check web service result
            If e.Result Then
                'Display info message 
                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1343(), Me.UserEmailBox.Text, Environment.NewLine), _
                LocalizedResources.GetText1305(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                'Display info message 
                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1044(), Me.UserEmailBox.Text, Environment.NewLine), _
                LocalizedResources.GetText1305(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            'Display error message
            KryptonMessageBox.Show(Me, LocalizedResources.GetText1034(), _
            LocalizedResources.GetText339(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Hide controls
        Me.PleaseWaitLabel.Visible = False
        Me.LoadingIndicator.Visible = False
        'Enable controls
        Me.CancelButton.Enabled = True
        Me.LogoutButton.Enabled = True
        Me.ForgotPasswordButton.Enabled = True
        Me.LogonButton.Enabled = True
    End Sub
#End Region

#Region " Check Server Timer Events "
    ''' <summary>
    ''' m_UserLogged is left as it is, so the dialog closes with whatever result Cancel or Logon
    ''' stored, or None if neither ran. The 5 ms interval makes this fade faster than the 10 ms one
    ''' used on load.
    ''' </summary>
    Private Sub CheckServerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        'Stop timer
        Me.m_CheckServerTimer.Stop()
        'Set the object state
        Me.m_Fade_In = False
        'Start the form hide process
        Me.m_AnimationTimer.Interval = 5
        Me.m_AnimationTimer.Start()
    End Sub
#End Region

#Region " Animation Timer Event "
    ''' <summary>
    ''' Fade steps are 0.04 in opacity, so a full fade-in from 0 takes about 25 ticks. The fade-out
    ''' ends only when Opacity reads exactly 0, which works because Form.Opacity clamps a negative
    ''' value to 0. After a fade-in, m_Fade_In is left False, so the next Start of the timer fades
    ''' the form out.
    ''' </summary>
    Private Sub AnimationTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        'Check if the form is in progress
        If Me.Disposing Then Exit Sub
        'The action depends on the fade_in flag
        If Me.m_Fade_In Then
            'Increment form opacity
            Me.Opacity += 0.04
            'Check if we need to stop the animation
            If Me.Opacity >= 0.99 Then
                'Stop animation
                Me.m_AnimationTimer.Stop()
                Me.Refresh()
                'Change state flag
                Me.m_Fade_In = False
            End If
        Else
            'Decrement form opacity
            Me.Opacity -= 0.04
            'Check if we need to stop the animation
            If Me.Opacity = 0 Then
                'Stop animation
                Me.m_AnimationTimer.Stop()
                'Set the dialog result
                Me.DialogResult = m_UserLogged
                'Close form
                Me.Close()
            End If
        End If
    End Sub
#End Region

#Region " Text Box Events "
    Private Sub txtBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles NewUserNameBox.GotFocus, UserPasswordBox.GotFocus, UserEmailBox.GotFocus
        With DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
            .StateCommon.Border.Color1 = Color.Orange
            .StateCommon.Back.Color1 = Color.LightYellow
        End With
    End Sub
    Private Sub txtBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles NewUserNameBox.LostFocus, UserPasswordBox.LostFocus, UserEmailBox.LostFocus
        With DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
            ' Nothing is Color.Empty here, so the palette's own colours apply again.
            .StateCommon.Border.Color1 = Nothing
            .StateCommon.Back.Color1 = Nothing
        End With
    End Sub
#End Region

End Class
End Namespace
