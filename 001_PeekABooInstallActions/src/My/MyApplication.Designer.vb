Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Peek_A_Boo.Install.Actions.frmDisplay
        End Sub
    End Class
End Namespace
