<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class ErrorReportControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtError = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblReport = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SuspendLayout()
        '
        'txtError
        '
        Me.txtError.AcceptsReturn = True
        Me.txtError.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtError.Location = New System.Drawing.Point(3, 25)
        Me.txtError.MaxLength = 2000
        Me.txtError.Multiline = True
        Me.txtError.Name = "txtError"
        Me.txtError.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtError.Size = New System.Drawing.Size(381, 126)
        Me.txtError.TabIndex = 1
        '
        'lblReport
        '
        Me.lblReport.Location = New System.Drawing.Point(3, 3)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(289, 20)
        Me.lblReport.TabIndex = 0
        Me.lblReport.Values.Text = LocalizedResources.GetText753()
        '
        'ErrorReportControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblReport)
        Me.Controls.Add(Me.txtError)
        Me.Name = "ErrorReportControl"
        Me.Size = New System.Drawing.Size(387, 154)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtError As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblReport As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
