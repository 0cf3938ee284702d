' Lets the user choose up to 16 list columns, kept as a bit mask, in a dialog that fades in and
' out. On load, each list item is checked from its bit of the mask, a 10 ms timer fades the form
' in, and a 90-second timer starts that later triggers the fade-out by itself. OK rebuilds the
' mask from the checked items, while Cancel leaves it unchanged. Both start the fade-out, which
' sets DialogResult and closes the form once it is invisible. Callers read the chosen mask through
' GetSelectedMask.
Namespace Dialogs
Public Class frmListColumns
    Private m_FadingFlag As Boolean
    Private m_ListColumns As Integer
    Private m_DialogResult As DialogResult
    Private m_Timer As System.Windows.Forms.Timer
    Private m_FadeTimer As System.Windows.Forms.Timer

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Sub New(ByVal ListColumns As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_ListColumns = ListColumns

    End Sub

    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_FadingFlag = False
        m_FadeTimer.Start()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Count As Integer

        ' Bit 0 is always set, and item n-1 maps to bit n. Checking only the first item gives 1 +
        ' 2 = 3.
        SetSelectedMask(1)
        Count = 1
        Do
            If lstColumns.Items(Count - 1).Checked Then
                SetSelectedMask(GetSelectedMask() + CInt(2 ^ Count))
            End If
            Count += 1
        Loop While Count <= 16
        m_DialogResult = DialogResult.OK
        m_FadingFlag = False
        m_FadeTimer.Start()

    End Sub

    Private Sub frmListColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Count As Integer

        Me.Opacity = 0
        ' Cancel must not close the form at once, so the fade-out can run first.
        btnCancel.DialogResult = DialogResult.None
        m_FadingFlag = True
        m_FadeTimer = New System.Windows.Forms.Timer
        m_FadeTimer.Interval = 10
        AddHandler m_FadeTimer.Tick, AddressOf FadeTimer_Tick
        m_FadeTimer.Start()
        m_Timer = New System.Windows.Forms.Timer
        ' After 90000 ms (90 seconds) the dialog fades out on its own, with whatever result was
        ' last stored.
        m_Timer.Interval = 90000
        AddHandler m_Timer.Tick, AddressOf Timer_Tick
        m_Timer.Start()
        Count = 1
        Do
            ' Item Count-1 shows bit Count, so bit 0 never appears. A mask of 5 (bits 0 and 2)
            ' checks only the second item.
            lstColumns.Items(Count - 1).Checked = CBool(GetSelectedMask() And CInt(2 ^ Count))
            Count += 1
        Loop While Count <= 16
    End Sub
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

        m_Timer.Stop()
        m_FadingFlag = False
        m_FadeTimer.Start()
    End Sub
    Private Sub FadeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.Disposing Then
            Return
        End If

        If m_FadingFlag Then

            ' Increase fade by 4% steps
            Me.Opacity += 0.04

            If (Me.Opacity >= 0.99) Then
                m_FadeTimer.Stop()

                Me.Refresh()
                m_FadingFlag = False
                ' The shorter interval makes the fade-out run faster than the fade-in.
                m_FadeTimer.Interval = 5
            End If
        Else

            ' Decrease fade by 4% steps
            Me.Opacity -= 0.04

            If (Me.Opacity = 0) Then
                m_FadeTimer.Stop()
                m_Timer.Dispose()
                m_FadeTimer.Dispose()
                ' The result is passed on only after the fade, so the caller sees it once the form
                ' is fully transparent.
                Me.DialogResult = m_DialogResult
                Me.Close()
            End If
        End If

    End Sub
    Friend Function GetSelectedMask() As Integer
        Return m_ListColumns
    End Function
    Friend Sub SetSelectedMask(ByVal Param As Integer)
        m_ListColumns = Param
    End Sub
End Class
End Namespace
