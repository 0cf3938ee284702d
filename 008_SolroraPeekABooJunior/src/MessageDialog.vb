Imports System.Runtime.InteropServices

''' <summary>A piece of work run later, such as the sound played when a message box shows.</summary>
Public Interface IWorkItem
    Sub Execute()
End Interface

''' <summary>The button pressed; the numbers are those of DialogResult.</summary>
Public Enum ButtonRole
    None = 0
    OK = 1
    Cancel = 2
    Abort = 3
    Retry = 4
    Ignore = 5
    Yes = 6
    No = 7
End Enum

''' <summary>The icon shown beside the message or the footer.</summary>
Public Enum DialogKind
    None
    Information
    Warning
    [Error]
    Question
End Enum

''' <summary>Which of the buttons is the default one.</summary>
Public Enum ButtonChoice
    Button1
    Button2
    Button3
End Enum

''' <summary>A button of a message box: its role and the caption shown.</summary>
Public NotInheritable Class DialogButtonInfo
    Public ReadOnly Property Role As ButtonRole
    Public ReadOnly Property Text As String

    Public Sub New(ByVal buttonRole As ButtonRole)
        Role = buttonRole
        Text = buttonRole.ToString()
    End Sub
End Class

''' <summary>A label whose text may hold links.</summary>
Public Class HyperLabel
    Inherits LinkLabel

    Public Sub New()
        AutoSize = True
        LinkArea = New LinkArea(0, 0)
    End Sub
End Class

Friend Module ValueHelpers
    Friend Function ToButtonChoice(ByVal button As MessageBoxDefaultButton) As ButtonChoice
        Return CType(CInt(button) \ 256, ButtonChoice)
    End Function

    Friend Function ToDialogResult(ByVal role As ButtonRole) As DialogResult
        Return CType(role, DialogResult)
    End Function

    Friend Function Choose(Of T)(ByVal condition As Boolean, ByVal whenTrue As T, ByVal whenFalse As T) As T
        Return If(condition, whenTrue, whenFalse)
    End Function
End Module

''' <summary>The Windows desktop calls that show a message box on a desktop of its own.</summary>
Friend Module NativeMethods
    <DllImport("user32.dll")> Friend Function GetThreadDesktop(ByVal threadId As Integer) As IntPtr
    End Function
    <DllImport("kernel32.dll")> Friend Function GetCurrentThreadId() As Integer
    End Function
    <DllImport("user32.dll")> Friend Function OpenInputDesktop(ByVal flags As Integer, ByVal inherit As Boolean, ByVal access As Integer) As IntPtr
    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Unicode)> Friend Function CreateDesktop(ByVal desktop As String, ByVal device As String, ByVal devmode As IntPtr, ByVal flags As Integer, ByVal access As Integer, ByVal attributes As IntPtr) As IntPtr
    End Function
    <DllImport("user32.dll")> Friend Function SetThreadDesktop(ByVal desktop As IntPtr) As Boolean
    End Function
    <DllImport("user32.dll")> Friend Function SwitchDesktop(ByVal desktop As IntPtr) As Boolean
    End Function
    <DllImport("user32.dll")> Friend Function CloseDesktop(ByVal desktop As IntPtr) As Boolean
    End Function
End Module

''' <summary>The darkened picture of the screen behind a message box on its own desktop.</summary>
Friend NotInheritable Class BackdropForm
    Inherits Form

    Public Sub New(ByVal screenshot As Image)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        Bounds = Screen.PrimaryScreen.Bounds
        BackgroundImage = screenshot
        ShowInTaskbar = False
    End Sub
End Class

''' <summary>
''' The message box window: caption, heading, message, icon, buttons, a check box, text that the expander
''' shows or hides, a custom control and a footer. The button pressed is kept in Tag as its DialogButtonInfo.
''' </summary>
Public NotInheritable Class MessageDialog
    Inherits Form

    Private ReadOnly pnlMain As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .Padding = New Padding(8)}
    Private ReadOnly pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .AutoSize = True}
    Private ReadOnly picIcon As New PictureBox With {.SizeMode = PictureBoxSizeMode.AutoSize}
    Private ReadOnly picFooter As New PictureBox With {.SizeMode = PictureBoxSizeMode.AutoSize}
    Private ReadOnly lblTitle As New Label With {.AutoSize = True}
    Private ReadOnly chkVerify As New CheckBox With {.AutoSize = True, .Visible = False}
    Private WithEvents btnExpander As New Button With {.AutoSize = True, .Visible = False}
    Private ReadOnly pnlCustom As New Panel With {.AutoSize = True}
    Private m_Buttons As DialogButtonInfo()
    Private m_Kind, m_FooterKind As DialogKind
    Private m_Expanded, m_CompactLayout As Boolean
    Private m_ExpandedText, m_CollapsedText As String

    Public ReadOnly Property LabelContent As New HyperLabel
    Public ReadOnly Property LabelFooter As New HyperLabel
    Public ReadOnly Property LabelExpandedContent As New HyperLabel With {.Visible = False}
    Public ReadOnly Property LabelExpandedFooter As New HyperLabel With {.Visible = False}
    Public Property DefaultButton As ButtonChoice
    ''' <summary>Run once when the window is shown.</summary>
    Public Property ShownHandler As IWorkItem
    Public Event LinkClicked As LinkLabelLinkClickedEventHandler

    Public Sub New()
        lblTitle.Font = New Font(Font.FontFamily, 11, FontStyle.Bold)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        pnlMain.Controls.AddRange(New Control() {picIcon, lblTitle, LabelContent, LabelExpandedContent, pnlCustom, chkVerify, btnExpander, picFooter, LabelFooter, LabelExpandedFooter})
        Controls.Add(pnlMain)
        Controls.Add(pnlButtons)
        For Each label As HyperLabel In New HyperLabel() {LabelContent, LabelFooter, LabelExpandedContent, LabelExpandedFooter}
            AddHandler label.LinkClicked, Sub(s, e) RaiseEvent LinkClicked(s, e)
        Next
    End Sub

    Public Sub SuspendLayouts()
        SuspendLayout()
        pnlMain.SuspendLayout()
        pnlButtons.SuspendLayout()
    End Sub

    Public Sub ResumeLayouts()
        pnlButtons.ResumeLayout()
        pnlMain.ResumeLayout()
        ResumeLayout()
    End Sub

    Public Property Caption As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
            lblTitle.Visible = Not String.IsNullOrEmpty(value)
        End Set
    End Property

    Public Property Content As String
        Get
            Return LabelContent.Text
        End Get
        Set(value As String)
            LabelContent.Text = value
        End Set
    End Property

    Public Property FooterText As String
        Get
            Return LabelFooter.Text
        End Get
        Set(value As String)
            LabelFooter.Text = value
        End Set
    End Property

    Public Property ButtonInfos As DialogButtonInfo()
        Get
            Return m_Buttons
        End Get
        Set(value As DialogButtonInfo())
            m_Buttons = value
            pnlButtons.Controls.Clear()
            If value Is Nothing Then Exit Property
            For Each info As DialogButtonInfo In value
                Dim button As New Button With {.Text = info.Text, .Tag = info, .AutoSize = True}
                AddHandler button.Click, Sub(s, e) Respond(DirectCast(DirectCast(s, Button).Tag, DialogButtonInfo))
                ' Right-to-left flow: each button goes before the ones added earlier.
                pnlButtons.Controls.Add(button)
                pnlButtons.Controls.SetChildIndex(button, 0)
            Next
        End Set
    End Property

    Private Sub Respond(ByVal info As DialogButtonInfo)
        Tag = info
        DialogResult = DialogResult.OK
    End Sub

    Public Property Kind As DialogKind
        Get
            Return m_Kind
        End Get
        Set(value As DialogKind)
            m_Kind = value
            picIcon.Image = KindImage(value)
        End Set
    End Property

    ''' <summary>The picture beside the message (an image, unlike Form.Icon).</summary>
    Public Shadows Property Icon As Image
        Get
            Return picIcon.Image
        End Get
        Set(value As Image)
            picIcon.Image = value
        End Set
    End Property

    Public Property FooterIconKind As DialogKind
        Get
            Return m_FooterKind
        End Get
        Set(value As DialogKind)
            m_FooterKind = value
            picFooter.Image = KindImage(value)
        End Set
    End Property

    Public Property FooterIcon As Image
        Get
            Return picFooter.Image
        End Get
        Set(value As Image)
            picFooter.Image = value
        End Set
    End Property

    Private Shared Function KindImage(ByVal value As DialogKind) As Image
        Select Case value
            Case DialogKind.Information : Return SystemIcons.Information.ToBitmap()
            Case DialogKind.Warning : Return SystemIcons.Warning.ToBitmap()
            Case DialogKind.Error : Return SystemIcons.Error.ToBitmap()
            Case DialogKind.Question : Return SystemIcons.Question.ToBitmap()
        End Select
        Return Nothing
    End Function

    Public Property CheckBoxState As CheckState
        Get
            Return chkVerify.CheckState
        End Get
        Set(value As CheckState)
            chkVerify.CheckState = value
        End Set
    End Property

    Public Property CheckBoxText As String
        Get
            Return chkVerify.Text
        End Get
        Set(value As String)
            chkVerify.Text = value
            chkVerify.Visible = Not String.IsNullOrEmpty(value)
        End Set
    End Property

    ''' <summary>True puts the expanded text under the footer instead of under the message.</summary>
    Public Property CompactLayout As Boolean
        Get
            Return m_CompactLayout
        End Get
        Set(value As Boolean)
            m_CompactLayout = value
            ShowExpanded()
        End Set
    End Property

    Public Property ExpandedContent As String
        Get
            Return LabelExpandedContent.Text
        End Get
        Set(value As String)
            LabelExpandedContent.Text = value
            LabelExpandedFooter.Text = value
            btnExpander.Visible = Not String.IsNullOrEmpty(value)
            ShowExpanded()
        End Set
    End Property

    Public Property Expanded As Boolean
        Get
            Return m_Expanded
        End Get
        Set(value As Boolean)
            m_Expanded = value
            ShowExpanded()
        End Set
    End Property

    Public Property ExpandedExpanderText As String
        Get
            Return m_ExpandedText
        End Get
        Set(value As String)
            m_ExpandedText = value
            ShowExpanded()
        End Set
    End Property

    Public Property CollapsedExpanderText As String
        Get
            Return m_CollapsedText
        End Get
        Set(value As String)
            m_CollapsedText = value
            ShowExpanded()
        End Set
    End Property

    Private Sub ShowExpanded()
        Dim blnShow As Boolean = m_Expanded AndAlso btnExpander.Visible
        LabelExpandedContent.Visible = blnShow AndAlso Not m_CompactLayout
        LabelExpandedFooter.Visible = blnShow AndAlso m_CompactLayout
        btnExpander.Text = If(m_Expanded, m_ExpandedText, m_CollapsedText)
    End Sub

    Private Sub btnExpander_Click(sender As Object, e As EventArgs) Handles btnExpander.Click
        Expanded = Not Expanded
    End Sub

    Public Property CustomContent As Control
        Get
            Return If(pnlCustom.Controls.Count = 0, Nothing, pnlCustom.Controls(0))
        End Get
        Set(value As Control)
            pnlCustom.Controls.Clear()
            If value IsNot Nothing Then pnlCustom.Controls.Add(value)
        End Set
    End Property

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        Dim intIndex As Integer = pnlButtons.Controls.Count - 1 - CInt(DefaultButton)
        If intIndex >= 0 Then pnlButtons.Controls(intIndex).Select()
        If ShownHandler IsNot Nothing Then ShownHandler.Execute()
    End Sub
End Class
