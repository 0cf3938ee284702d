Namespace SolroRa.ControlsV.VDialog

    ''' <summary>The button a task dialog was closed with; the first seven equal DialogResult's numbers.</summary>
    Public Enum VDialogResult
        None = 0
        OK = 1
        Cancel = 2
        Abort = 3
        Retry = 4
        Ignore = 5
        Yes = 6
        No = 7
        Close = 8
        Custom1 = 9
        Custom2 = 10
        Custom3 = 11
    End Enum

    Public Enum VDialogIcon
        None
        Information
        Question
        Warning
        [Error]
        Shield
    End Enum

    ''' <summary>
    ''' A task dialog: a heading (MainInstruction), content, an optional control of the caller, expandable
    ''' information, a footer and a row of buttons. Show returns the result of the button pressed; a
    ''' control inside the dialog may close it itself after putting a VDialogButton in the form's Tag.
    ''' </summary>
    Public Class VDialog
        Public Property Owner As IWin32Window
        Public Property WindowTitle As String = String.Empty
        Public Property MainInstruction As String = String.Empty
        Public Property Content As String = String.Empty
        Public Property MainIcon As VDialogIcon
        Public Property FooterIcon As VDialogIcon
        Public Property FooterText As String = String.Empty
        Public Property ExpandedInformation As String = String.Empty
        Public Property ExpandedControlText As String = "Hide details"
        Public Property CollapsedControlText As String = "Show details"
        Public Property ExpandedByDefault As Boolean
        Public Property ExpandFooterArea As Boolean
        Public Property TopMost As Boolean
        Public Property CustomControl As Control
        Public Property Buttons As VDialogButton() = {New VDialogButton(VDialogResult.OK)}
        Public Property DefaultButton As VDialogDefaultButton = VDialogDefaultButton.Button1

        Private Shared Function IconImage(ByVal icon As VDialogIcon) As Image
            Select Case icon
                Case VDialogIcon.Information : Return SystemIcons.Information.ToBitmap()
                Case VDialogIcon.Question : Return SystemIcons.Question.ToBitmap()
                Case VDialogIcon.Warning : Return SystemIcons.Warning.ToBitmap()
                Case VDialogIcon.Error : Return SystemIcons.Error.ToBitmap()
                Case VDialogIcon.Shield : Return SystemIcons.Shield.ToBitmap()
            End Select
            Return Nothing
        End Function

        Private Shared Function AddText(ByVal host As Control, ByVal text As String, ByVal font As Font, ByVal color As Color) As Label
            Dim l As New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(420, 0), .Font = font, .ForeColor = color, .Margin = New Padding(3, 3, 3, 6)}
            host.Controls.Add(l)
            Return l
        End Function

        Public Function Show() As VDialogResult
            Using f As New Form With {.Text = WindowTitle, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
                                      .ShowInTaskbar = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .TopMost = TopMost,
                                      .StartPosition = If(Owner Is Nothing, FormStartPosition.CenterScreen, FormStartPosition.CenterParent)}
                Dim body As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .Dock = DockStyle.Fill, .Padding = New Padding(10)}
                Dim top As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
                If MainIcon <> VDialogIcon.None Then top.Controls.Add(New PictureBox With {.Image = IconImage(MainIcon), .SizeMode = PictureBoxSizeMode.AutoSize})
                Dim texts As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False}
                If Not String.IsNullOrEmpty(MainInstruction) Then AddText(texts, MainInstruction, New Font(f.Font.FontFamily, 11.0!, FontStyle.Bold), Color.Navy)
                If Not String.IsNullOrEmpty(Content) Then AddText(texts, Content, f.Font, f.ForeColor)
                top.Controls.Add(texts)
                body.Controls.Add(top)
                If CustomControl IsNot Nothing Then body.Controls.Add(CustomControl)
                If Not String.IsNullOrEmpty(ExpandedInformation) Then
                    Dim details As Label = AddText(body, ExpandedInformation, f.Font, f.ForeColor)
                    Dim toggle As New LinkLabel With {.AutoSize = True}
                    Dim apply = Sub(expanded As Boolean)
                                    details.Visible = expanded
                                    toggle.Text = If(expanded, ExpandedControlText, CollapsedControlText)
                                End Sub
                    AddHandler toggle.LinkClicked, Sub() apply(Not details.Visible)
                    body.Controls.Add(toggle)
                    body.Controls.SetChildIndex(toggle, body.Controls.IndexOf(details))
                    apply(ExpandedByDefault)
                End If
                Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .FlowDirection = FlowDirection.RightToLeft, .Anchor = AnchorStyles.Right}
                Dim i As Integer
                For Each b As VDialogButton In If(Buttons, New VDialogButton() {})
                    Dim vb As VDialogButton = b
                    Dim btn As New Button With {.Text = vb.Text, .AutoSize = True, .Tag = vb}
                    AddHandler btn.Click, Sub()
                                              f.Tag = vb
                                              f.Close()
                                          End Sub
                    If i = CInt(DefaultButton) Then f.AcceptButton = btn
                    If vb.Result = VDialogResult.Cancel Then f.CancelButton = btn
                    row.Controls.Add(btn)
                    row.Controls.SetChildIndex(btn, 0)
                    i += 1
                Next
                body.Controls.Add(row)
                If Not String.IsNullOrEmpty(FooterText) Then
                    Dim foot As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
                    If FooterIcon <> VDialogIcon.None Then foot.Controls.Add(New PictureBox With {.Image = New Bitmap(IconImage(FooterIcon), 16, 16), .SizeMode = PictureBoxSizeMode.AutoSize})
                    AddText(foot, FooterText, f.Font, Color.DimGray)
                    body.Controls.Add(foot)
                End If
                f.Controls.Add(body)
                f.ShowDialog(Owner)
                ' The caller's control outlives the dialog: callers read their choice from it afterwards.
                If CustomControl IsNot Nothing Then body.Controls.Remove(CustomControl)
                Dim pressed As VDialogButton = TryCast(f.Tag, VDialogButton)
                Return If(pressed Is Nothing, VDialogResult.Cancel, pressed.Result)
            End Using
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return Show(Nothing, text, caption, buttons, icon)
        End Function

        ''' <summary>A message box shown as a task dialog; returns the DialogResult of the button pressed.</summary>
        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Dim results As VDialogResult()
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {VDialogResult.OK, VDialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {VDialogResult.Abort, VDialogResult.Retry, VDialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {VDialogResult.Yes, VDialogResult.No, VDialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {VDialogResult.Yes, VDialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {VDialogResult.Retry, VDialogResult.Cancel}
                Case Else : results = {VDialogResult.OK}
            End Select
            Dim d As New VDialog With {.Owner = owner, .WindowTitle = caption, .Content = text,
                                       .Buttons = results.Select(Function(r) New VDialogButton(r)).ToArray()}
            Select Case icon
                Case MessageBoxIcon.Information : d.MainIcon = VDialogIcon.Information
                Case MessageBoxIcon.Question : d.MainIcon = VDialogIcon.Question
                Case MessageBoxIcon.Warning : d.MainIcon = VDialogIcon.Warning
                Case MessageBoxIcon.Error : d.MainIcon = VDialogIcon.Error
            End Select
            Dim result As VDialogResult = d.Show()
            ' A dialog closed without a button (its close box) answers Cancel, or OK where Cancel isn't offered.
            If Not results.Contains(result) Then result = If(results.Contains(VDialogResult.Cancel), VDialogResult.Cancel, results(results.Length - 1))
            Return CType(result, DialogResult)
        End Function
    End Class

End Namespace

Namespace SolroRa.ControlsV

    Public Enum VDialogDefaultButton
        Button1
        Button2
        Button3
    End Enum

    ''' <summary>A button of a VDialog: the result it returns and its caption (the result's name when none is given).</summary>
    Public Class VDialogButton
        Public Property Result As VDialog.VDialogResult
        Public Property Text As String

        Public Sub New(ByVal result As VDialog.VDialogResult)
            Me.New(result, result.ToString())
        End Sub

        Public Sub New(ByVal result As VDialog.VDialogResult, ByVal text As String)
            Me.Result = result
            Me.Text = text
        End Sub
    End Class

End Namespace
