<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrEndApplication = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.perCounter = New System.Diagnostics.PerformanceCounter
        CType(Me.perCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrEndApplication
        '
        Me.tmrEndApplication.Interval = 60000
        '
        'tmrMonitor
        '
        Me.tmrMonitor.Enabled = True
        '
        'perCounter
        '
        Me.perCounter.CategoryName = "Processor"
        Me.perCounter.CounterName = "% Processor Time"
        Me.perCounter.InstanceName = "_Total"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Capture MHT - Peek-A-Boo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.perCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrEndApplication As System.Windows.Forms.Timer
    Friend WithEvents tmrMonitor As System.Windows.Forms.Timer
    Friend WithEvents perCounter As System.Diagnostics.PerformanceCounter

End Class
