Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = true
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SolroRa.PeekABoo.Main.Forms.frmMain
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateSplashScreen()
            Dim NoSplash As Boolean = False
            If My.Application.CommandLineArgs.Count > 0 Then
                Dim sCmdLineArg As String
                For Each sCmdLineArg In My.Application.CommandLineArgs
                    sCmdLineArg = sCmdLineArg.Replace("/", String.Empty).Replace("-", String.Empty)
                    Select Case sCmdLineArg.ToUpper
                        Case "NOSPLASH"
                            NoSplash = True
                    End Select
                Next
            End If
            If Not NoSplash Then
                Me.SplashScreen = Global.SolroRa.PeekABoo.Main.frmSplash
            End If
        End Sub
        
    End Class
End Namespace
