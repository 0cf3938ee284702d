Imports SolroRa.ControlsV.Hook

Namespace SolroRa.ControlsV.Hook

    Public Class KeyboardHookEventArgs
        Inherits EventArgs

        Public ReadOnly Property KeyEnum As Keys

        Public Sub New(ByVal key As Keys)
            KeyEnum = key
        End Sub
    End Class

    ''' <summary>
    ''' Stands in for a global (system-wide) hook, which needs Windows: it watches the window messages
    ''' of the program's own message loop, so it sees the keys and clicks that reach the program's windows.
    ''' </summary>
    Public MustInherit Class MessageHook
        Implements IMessageFilter, IDisposable

        Private _started As Boolean

        ''' <summary>Starts watching; throwExceptions is kept for callers: adding a message filter cannot fail.</summary>
        Public Sub Start(ByVal throwExceptions As Boolean)
            If _started Then Return
            Application.AddMessageFilter(Me)
            _started = True
        End Sub

        Public Sub [Stop](ByVal throwExceptions As Boolean)
            If Not _started Then Return
            Application.RemoveMessageFilter(Me)
            _started = False
        End Sub

        Public Sub RemoveHook(ByVal throwExceptions As Boolean)
            [Stop](throwExceptions)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Seen(m.Msg, m.WParam)
            Return False
        End Function

        Protected MustOverride Sub Seen(ByVal msg As Integer, ByVal wParam As IntPtr)

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop](False)
        End Sub
    End Class

    ''' <summary>Raises KeyPress for each key pressed in the program's windows (with the modifier keys held).</summary>
    Public Class KeyboardHook
        Inherits MessageHook

        Public Event KeyPress As EventHandler(Of KeyboardHookEventArgs)

        Public Sub New()
            Start(False)
        End Sub

        Protected Overrides Sub Seen(ByVal msg As Integer, ByVal wParam As IntPtr)
            Const WM_KEYDOWN As Integer = &H100, WM_SYSKEYDOWN As Integer = &H104
            If msg = WM_KEYDOWN OrElse msg = WM_SYSKEYDOWN Then RaiseEvent KeyPress(Me, New KeyboardHookEventArgs(CType(wParam.ToInt32(), Keys) Or Control.ModifierKeys))
        End Sub
    End Class

    Public Class LLKeyboardHook
        Inherits KeyboardHook
    End Class

    ''' <summary>Raises MouseDown for each button pressed in the program's windows, at the cursor's screen position.</summary>
    Public Class MouseHook
        Inherits MessageHook

        Public Event MouseDown As MouseEventHandler

        Public Sub New()
            Start(False)
        End Sub

        Protected Overrides Sub Seen(ByVal msg As Integer, ByVal wParam As IntPtr)
            Dim button As MouseButtons
            Select Case msg
                Case &H201, &HA1 : button = MouseButtons.Left
                Case &H204, &HA4 : button = MouseButtons.Right
                Case &H207, &HA7 : button = MouseButtons.Middle
                Case Else : Return
            End Select
            RaiseEvent MouseDown(Me, New MouseEventArgs(button, 1, Cursor.Position.X, Cursor.Position.Y, 0))
        End Sub
    End Class

End Namespace

Namespace SolroRa.ControlsV

    Public Class LLMouseHook
        Inherits MouseHook
    End Class

End Namespace
