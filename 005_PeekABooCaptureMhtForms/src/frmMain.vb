' Runs a hidden capture window driven entirely by command-line switches. Main installs the
' exception handlers, then starts the form, whose Load handler parses each argument into private
' properties and starts the capture when both a folder and a filter are set. Load always ends by
' calling Application.Exit. A separate timer kills the process on its third tick after Load starts
' it, so the run ends even if the normal exit does not complete.
Imports PeekABoo.CaptureMht
Imports SolroRa.ControlsV.VDialog

Partial Public Class frmMain

#Region "Public Methods"

    Private Declare Function SetErrorMode Lib "kernel32" (ByVal uMode As Integer) As Integer

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region '"Public Methods"


#Region "Implementation"

    ''' <summary>
    ''' Main is the entry point. Application.SetUnhandledExceptionMode must be called before any
    ''' form is created, which is why all the handler setup comes before frmMain is constructed.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main(ByVal args() As String)
        ' add exception handlers
        AddHandler Application.ThreadException, AddressOf MainThreadExceptionHandler
        ' CatchException sends exceptions from the UI thread to ThreadException instead of ending
        ' the process. The AppDomain handler below catches exceptions from other threads.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CurrentDomain_UnhandledException


        Try
            ' The first call returns the mode that was in effect. The second call ORs that mode
            ' back together with the same flag, so flags that were already set are kept.
            Dim previousMode As Integer = SetErrorMode(2)
            SetErrorMode(previousMode Or 2)
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
            ' No kernel32 outside Windows (Mono): there are no system error boxes to turn off.
        End Try
        Dim mainForm As frmMain = New frmMain
        Application.Run(mainForm)
    End Sub

    ''' <summary>
    ''' Runs every step inside one Try, and the Finally always requests exit, whether the capture
    ''' succeeded, was skipped or threw.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If My.Application.CommandLineArgs.Count <> 0 Then
                Dim Argument As String
                Try
                    For Each Argument In My.Application.CommandLineArgs
                        ' Only arguments starting with csDASH are parsed as switches. Any other
                        ' argument falls through to the append on the else branch.
                        If Argument.StartsWith(csDASH) Then
                            ' The length check keeps Substring(0, 2) from throwing on an argument
                            ' that is only the dash.
                            If Argument.Length > 1 Then
                                ' Only the switch is lowercased for matching. Each value is taken
                                ' with Substring(2) from the original argument, so its case is
                                ' kept.
                                Select Case Argument.ToLower.Substring(0, 2)
                                    Case Is = csDASH & csSwitchFolder
                                        FolderToMonitor = Argument.Substring(2)
                                    Case Is = csDASH & csSwitchMask
                                        FileFilter = Argument.Substring(2)
                                    Case Is = csDASH & csSwitchDepth
                                        Dim intDepth As Int32
                                        ' If the value does not parse, ScanningDepth keeps its
                                        ' previous value, which starts at zero. For example, a
                                        ' depth value of "3" sets ScanningDepth to 3.
                                        If Int32.TryParse(Argument.ToLower.Substring(2), intDepth) Then
                                            ScanningDepth = intDepth
                                        End If
                                    Case Is = csDASH & csSwitchOutput
                                        OutputFile = Argument.Substring(2)
                                    Case Is = csDASH & csSwitchDocType
                                        DocType = Argument.Substring(2)
                                    Case Is = csDASH & csSwitchTransformFile
                                        XSLFile = Argument.Substring(2)
                                    Case Is = csDASH & csSwitchIsAutomatic
                                        ' CType throws on text that is not a Boolean. The inner
                                        ' Catch then shows the error and stops processing the
                                        ' remaining arguments.
                                        AutomaticClosure = CType(Argument.Substring(2), Boolean)
                                    Case Else
                                        ' Unrecognised arguments are appended to FileFilter as
                                        ' text built from csColon, csSpace and csUnknownOption.
                                        ' This also makes FileFilter non-empty, which affects the
                                        ' check before capture.
                                        FileFilter = FileFilter & csColon & csSpace & csUnknownOption & csSpace & Argument
                                End Select
                            Else
                                FileFilter = FileFilter & csColon & csSpace & csUnknownOption & csSpace & Argument
                            End If
                        Else
                            FileFilter = FileFilter & csColon & csSpace & csUnknownOption & csSpace & Argument
                        End If
                    Next
                Catch ex As Exception
                    SingleInstanceGuard.Show(String.Format(System.Globalization.CultureInfo.InvariantCulture, Strings.AE_INVALID_PARAMETER, ex.ToString()), Strings.ERROR_CAPTION)
                End Try
            End If
            ' With a debugger attached the window is placed on screen, otherwise it is moved off
            ' screen and hidden.
            If System.Diagnostics.Debugger.IsAttached Then
                Me.Location = New Point(50, 50)
                Me.Visible = True
            Else
                Me.Location = New Point(-1000, -1000)
                Me.Visible = False
            End If
            Me.Show()
            ' Starts the shutdown timer before the capture begins.
            tmrEndApplication.Start()
            If Not String.IsNullOrEmpty(FolderToMonitor) AndAlso Not String.IsNullOrEmpty(FileFilter) Then
                Me.Text = String.Format(System.Globalization.CultureInfo.InvariantCulture, Strings.WINDOW_TEXT, FolderToMonitor)
                BeginCapture(FolderToMonitor, FileFilter)
            Else
                SingleInstanceGuard.Show(Strings.INVALID_PARAMETERS_PROVIDED, Strings.ERROR_CAPTION)
            End If
        Catch ex As Exception
            SingleInstanceGuard.Show(ex)
        Finally
            Application.Exit()
        End Try
    End Sub

#End Region

#Region "Private Members"

    ''' <summary>
    ''' Handles exceptions from any thread. If showing the exception through SingleInstanceGuard
    ''' itself throws, it falls back to a plain VDialog message.
    ''' </summary>
    Private Shared Sub CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Try
            SingleInstanceGuard.Show(CType(e.ExceptionObject, Exception))
        Catch exc As Exception
            VDialog.Show(Strings.AE_GENERAL & exc.Message, Strings.APPLICATION_ERROR, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Receives UI-thread exceptions routed by CatchException mode, with the same VDialog fallback
    ''' as the domain handler.
    ''' </summary>
    Private Shared Sub MainThreadExceptionHandler(ByVal sender As Object, ByVal t As System.Threading.ThreadExceptionEventArgs)
        Try
            SingleInstanceGuard.Show(t.Exception)
        Catch exc As Exception
            VDialog.Show(Strings.AE_GENERAL & exc.Message, Strings.APPLICATION_ERROR, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region ' Private Members

#Region "Properties"

    Private Property FolderToMonitor() As String
        Get
            Return mFolderToMonitor
        End Get
        Set(ByVal value As String)
            mFolderToMonitor = value
        End Set
    End Property
    Private mFolderToMonitor As String


    Private Property FileFilter() As String
        Get
            Return mFileFilter
        End Get
        Set(ByVal value As String)
            mFileFilter = value
        End Set
    End Property
    Private mFileFilter As String


    ''' <summary>
    ''' Counts shutdown-timer ticks. It is only changed by tmrEndApplication_Tick.
    ''' </summary>
    Private mIntervalCount As Int32

    Private Property ScanningDepth() As Int32
        Get
            Return mScanningDepth
        End Get
        Set(ByVal value As Int32)
            mScanningDepth = value
        End Set
    End Property
    Private mScanningDepth As Int32


    Private Property DocType() As String
        Get
            Return mDocType
        End Get
        Set(ByVal value As String)
            mDocType = value
        End Set
    End Property
    Private mDocType As String


    Private Property XSLFile() As String
        Get
            Return mXSLFile
        End Get
        Set(ByVal value As String)
            mXSLFile = value
        End Set
    End Property
    Private mXSLFile As String


    Private Property OutputFile() As String
        Get
            Return mOutputFile
        End Get
        Set(ByVal value As String)
            mOutputFile = value
        End Set
    End Property
    Private mOutputFile As String


    Private Property AutomaticClosure() As Boolean
        Get
            Return mAutomaticClosure
        End Get
        Set(ByVal value As Boolean)
            mAutomaticClosure = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as True, so automatic closure stays on unless the switch supplies another Boolean.
    ''' </summary>
    Private mAutomaticClosure As Boolean = True

#End Region ' Properties

    Private Sub tmrEndApplication_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrEndApplication.Tick
        ' mIntervalCount goes 0 to 1 to 2 on the first two ticks. The third tick stops the timer
        ' and kills the process outright.
        If mIntervalCount = 2 Then
            tmrEndApplication.Stop()
            Diagnostics.Process.GetCurrentProcess.Kill()
        Else
            mIntervalCount += 1
        End If
    End Sub

    Private Sub tmrMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMonitor.Tick
        ' Reads perCounter. When the value is above 25, the UI thread sleeps for 200 ms, which
        ' pauses all message handling for that time.
        Dim CurrentUsage As Single = perCounter.NextValue()
        If CurrentUsage > 25 Then
            Threading.Thread.Sleep(200)
        End If
    End Sub

End Class
