Imports SolroRa.ControlsV.VDialog
Imports ComponentFactory.Krypton.Toolkit

Namespace Dialogs
Public Class frmRegisterCode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private FadeTimer As Timer
    Private HoldTimer As Timer
    Private bUp As Boolean
    Private replyCode As DialogResult

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

    Friend Function GetRegCode() As String
        Return Me.RegCodeTextBox.Text
    End Function

    Friend Sub SetRegCode(ByVal sValue As String)
        Me.RegCodeTextBox.Text = sValue
    End Sub

    Friend Function GetEmail() As String
        Return Me.EmailTextBox.Text
    End Function

    Friend Sub SetEmail(ByVal sValue As String)
        Me.EmailTextBox.Text = sValue
    End Sub

    Private Sub frmRegisterCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Initialize the Opacity value
        Me.Opacity = 0

        ' The designer sets Cancel here, which would close the dialog at once on a click or Esc.
        ' None leaves closing to the fade-out, which sets the result when it ends.
        Me.CancelBtn.DialogResult = Windows.Forms.DialogResult.None

        'Configure flag that indicates to Timer Tick event the need to INCREMENT the form Opacity
        Me.bUp = True

        'Instantiate a Timer to change the form Opacity
        Me.FadeTimer = New Timer
        'Configure the Interval
        Me.FadeTimer.Interval = 10
        'Add the Tick event handler
        AddHandler Me.FadeTimer.Tick, AddressOf Me.FadeTimer_Tick
        'Start the Timer
        Me.FadeTimer.Start()

        'Instantiate a Timer to hold visibility of opaque form for 90 seconds
        Me.HoldTimer = New Timer
        'Configure Interval
        Me.HoldTimer.Interval = 90000
        'Add Tick event handler
        AddHandler Me.HoldTimer.Tick, AddressOf Me.HoldTimer_Tick
        'Start Timer
        Me.HoldTimer.Start()

    End Sub

    Private Sub FadeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)

        ' Each time this method runs, the form Opacity changes by 0.04 until the form
        ' is fully opaque (fade in) or fully transparent (fade out, then the form closes).
        If Me.Disposing Then Exit Sub
        If Me.bUp Then
            Me.Opacity += 0.04
            ' At 0.04 per tick, fading in takes about 25 ticks, nominally 250 ms at a 10 ms
            ' interval.
            If Me.Opacity >= 0.99 Then
                Me.FadeTimer.Stop()
                Me.Refresh()
                ' The flag is flipped here so the next FadeTimer.Start, from a button or the hold
                ' timer, fades out.
                Me.bUp = False
            End If
        Else
            Me.Opacity -= 0.04
            If Me.Opacity = 0 Then
                Me.FadeTimer.Stop()
                Me.HoldTimer.Stop()
                ' The result is set only once the form is fully transparent, because setting it
                ' closes a modal form. After the 90-second timeout replyCode was never set, so it
                ' keeps its default, None.
                Me.DialogResult = replyCode
                Me.Close()
            End If
        End If

    End Sub

    ' This method runs after the hold time has completed.
    Private Sub HoldTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)

        ' When the hold time is up, disable it...
        Me.HoldTimer.Stop()
        ' ...switch direction...
        Me.bUp = False
        ' ...Change the Interval on the FadeTimer, to fade out faster...
        Me.FadeTimer.Interval = 5
        ' ...and finally start the FadeTimer, in order to fade out.
        Me.FadeTimer.Start()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelBtn.Click
        replyCode = Windows.Forms.DialogResult.Cancel
        Me.bUp = False
        Me.FadeTimer.Start()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' Only the trimmed email is checked. GetEmail still returns the untrimmed text, and the
        ' registration code is not checked at all.
        If MessageBoxHelper.IsValidEmail(Me.EmailTextBox.Text.Trim) Then
            replyCode = Windows.Forms.DialogResult.OK
            Me.bUp = False
            Me.FadeTimer.Start()
        Else
            VDialog.Show(Me, LocalizedResources.GetText515(), LocalizedResources.GetText321(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailTextBox.GotFocus, RegCodeTextBox.GotFocus
        With CType(sender, KryptonTextBox)
            .StateCommon.Border.Color1 = Color.Orange
            .StateCommon.Back.Color1 = Color.LightYellow
        End With
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailTextBox.LostFocus, RegCodeTextBox.LostFocus
        With CType(sender, KryptonTextBox)
            ' Nothing is Color.Empty, which lets the palette colours apply again.
            .StateCommon.Border.Color1 = Nothing
            .StateCommon.Back.Color1 = Nothing
        End With
    End Sub
End Class
End Namespace
