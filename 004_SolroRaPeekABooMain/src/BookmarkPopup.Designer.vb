<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BookmarkPopup
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
                If WindowPath IsNot Nothing Then
                    WindowPath.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PicIcon = New System.Windows.Forms.PictureBox()
        Me.BtnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LblName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BtnSetSchedule = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnView = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TmrNoButton = New System.Windows.Forms.Timer(Me.components)
        Me.GrpMain = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.BtnBuy = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KsdSize = New SolroRa.ControlsV.KryptonSlider()
        Me.LblSize = New System.Windows.Forms.Label()
        Me.LblPercent = New System.Windows.Forms.Label()
        Me.PrgChanged = New SolroRa.Controls.XpProgressBar()
        Me.BtnViewChanges = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SttMain = New SolroRa.ControlsV.SuperToolTip()
        Me.components.Add(Me.SttMain)
        CType(Me.PicIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpMain.Panel.SuspendLayout()
        Me.GrpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicIcon
        '
        Me.PicIcon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PicIcon.BackColor = System.Drawing.Color.White
        Me.PicIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicIcon.ErrorImage = Nothing
        Me.PicIcon.Location = New System.Drawing.Point(7, 33)
        Me.PicIcon.Name = "picIcon"
        Me.PicIcon.Size = New System.Drawing.Size(341, 256)
        Me.PicIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SttMain.SetSuperToolTipTitle(Me.PicIcon, LocalizedResources.GetText156())
        Me.PicIcon.TabIndex = 10
        Me.PicIcon.TabStop = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.AutoSize = True
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(287, 326)
        Me.BtnClose.Name = "btnClose"
        Me.BtnClose.Size = New System.Drawing.Size(60, 24)
        Me.SttMain.SetSuperToolTipText(Me.BtnClose, ResourceStrings.DecodeString(118737687))
        Me.SttMain.SetSuperToolTipTitle(Me.BtnClose, LocalizedResources.GetText647())
        Me.BtnClose.TabIndex = 9
        Me.SttMain.SetToolTip(Me.BtnClose, LocalizedResources.GetText161())
        Me.BtnClose.Values.Text = "&Close"
        '
        'LblName
        '
        Me.LblName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblName.Location = New System.Drawing.Point(5, 6)
        Me.LblName.Name = "lblName"
        Me.LblName.Size = New System.Drawing.Size(150, 18)
        Me.LblName.StateCommon.LongText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.LblName.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.StateDisabled.Image.Effect = ComponentFactory.Krypton.Toolkit.PaletteImageEffect.Normal
        Me.LblName.StateDisabled.LongText.Color1 = System.Drawing.Color.Black
        Me.LblName.StateDisabled.LongText.Color2 = System.Drawing.Color.Gray
        Me.LblName.StateDisabled.LongText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.LblName.TabIndex = 0
        Me.LblName.Values.ExtraText = LocalizedResources.GetText085()
        Me.LblName.Values.Text = "Name"
        '
        'BtnSetSchedule
        '
        Me.BtnSetSchedule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSetSchedule.AutoSize = True
        Me.BtnSetSchedule.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetSchedule.Location = New System.Drawing.Point(5, 326)
        Me.BtnSetSchedule.Name = "btnSetSchedule"
        Me.BtnSetSchedule.Size = New System.Drawing.Size(90, 24)
        Me.SttMain.SetSuperToolTipText(Me.BtnSetSchedule, LocalizedResources.GetText990())
        Me.SttMain.SetSuperToolTipTitle(Me.BtnSetSchedule, LocalizedResources.GetText976())
        Me.BtnSetSchedule.TabIndex = 5
        Me.SttMain.SetToolTip(Me.BtnSetSchedule, LocalizedResources.GetText990())
        Me.BtnSetSchedule.Values.Text = LocalizedResources.GetText981()
        '
        'BtnView
        '
        Me.BtnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnView.AutoSize = True
        Me.BtnView.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnView.Location = New System.Drawing.Point(222, 326)
        Me.BtnView.Name = "btnView"
        Me.BtnView.Size = New System.Drawing.Size(60, 24)
        Me.SttMain.SetSuperToolTipText(Me.BtnView, "Click here to view this page later now if you are busy right now.")
        Me.SttMain.SetSuperToolTipTitle(Me.BtnView, LocalizedResources.GetText647())
        Me.BtnView.TabIndex = 8
        Me.SttMain.SetToolTip(Me.BtnView, "Click here to view this page later now if you are busy right now.")
        Me.BtnView.Values.Text = "Later"
        '
        'TmrNoButton
        '
        Me.TmrNoButton.Interval = 5000
        '
        'GrpMain
        '
        Me.GrpMain.AutoSize = True
        Me.GrpMain.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.GrpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpMain.GroupBackStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GrpMain.GroupBorderStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.GrpMain.Location = New System.Drawing.Point(0, 0)
        Me.GrpMain.Name = "grpMain"
        '
        'GrpMain.Panel
        '
        Me.GrpMain.Panel.Controls.Add(Me.BtnBuy)
        Me.GrpMain.Panel.Controls.Add(Me.KsdSize)
        Me.GrpMain.Panel.Controls.Add(Me.LblSize)
        Me.GrpMain.Panel.Controls.Add(Me.LblPercent)
        Me.GrpMain.Panel.Controls.Add(Me.PicIcon)
        Me.GrpMain.Panel.Controls.Add(Me.PrgChanged)
        Me.GrpMain.Panel.Controls.Add(Me.BtnSetSchedule)
        Me.GrpMain.Panel.Controls.Add(Me.BtnClose)
        Me.GrpMain.Panel.Controls.Add(Me.BtnView)
        Me.GrpMain.Panel.Controls.Add(Me.BtnViewChanges)
        Me.GrpMain.Panel.Controls.Add(Me.LblName)
        Me.GrpMain.Size = New System.Drawing.Size(360, 360)
        Me.GrpMain.StateNormal.Border.DrawBorders = CType((((System.Windows.Forms.Border3DSide.Left Or System.Windows.Forms.Border3DSide.Top) _
                    Or System.Windows.Forms.Border3DSide.Right) _
                    Or System.Windows.Forms.Border3DSide.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GrpMain.StateNormal.Border.Rounding = 6
        Me.GrpMain.TabIndex = 0
        '
        'BtnBuy
        '
        Me.BtnBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBuy.AutoSize = True
        Me.BtnBuy.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuy.Location = New System.Drawing.Point(156, 326)
        Me.BtnBuy.Name = "btnBuy"
        Me.BtnBuy.Size = New System.Drawing.Size(60, 24)
        Me.SttMain.SetSuperToolTipText(Me.BtnBuy, ResourceStrings.DecodeString(118737687))
        Me.SttMain.SetSuperToolTipTitle(Me.BtnBuy, LocalizedResources.GetText824())
        Me.BtnBuy.TabIndex = 7
        Me.SttMain.SetToolTip(Me.BtnBuy, LocalizedResources.GetText824())
        Me.BtnBuy.Values.Text = "Changes"
        Me.BtnBuy.Visible = False
        '
        'KsdSize
        '
        Me.KsdSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KsdSize.BackColor = System.Drawing.Color.Transparent
        Me.KsdSize.Font = New System.Drawing.Font(ResourceStrings.DecodeString(118750651), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KsdSize.Location = New System.Drawing.Point(223, 302)
        Me.KsdSize.Name = "ksdSize"
        Me.KsdSize.Range = 5
        Me.KsdSize.Size = New System.Drawing.Size(125, 16)
        Me.KsdSize.Steps = 1
        Me.KsdSize.TabIndex = 4
        Me.KsdSize.Value = -2
        '
        'LblSize
        '
        Me.LblSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSize.AutoSize = True
        Me.LblSize.BackColor = System.Drawing.Color.Transparent
        Me.LblSize.Location = New System.Drawing.Point(198, 302)
        Me.LblSize.Name = "lblSize"
        Me.LblSize.Size = New System.Drawing.Size(27, 13)
        Me.LblSize.TabIndex = 3
        Me.LblSize.Text = "Size"
        Me.LblSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPercent
        '
        Me.LblPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPercent.AutoSize = True
        Me.LblPercent.BackColor = System.Drawing.Color.Transparent
        Me.LblPercent.Location = New System.Drawing.Point(10, 295)
        Me.LblPercent.Name = "lblPercent"
        Me.LblPercent.Size = New System.Drawing.Size(64, 26)
        Me.LblPercent.TabIndex = 1
        Me.LblPercent.Text = "0% Change"
        Me.LblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrgChanged
        '
        Me.PrgChanged.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrgChanged.ColorBackGround = System.Drawing.Color.White
        Me.PrgChanged.ColorBarBorder = System.Drawing.Color.PowderBlue
        Me.PrgChanged.ColorBarCenter = System.Drawing.Color.SteelBlue
        Me.PrgChanged.ColorText = System.Drawing.Color.Black
        Me.PrgChanged.GradientStyle = SolroRa.Controls.GradientMode.Up
        Me.PrgChanged.Location = New System.Drawing.Point(99, 300)
        Me.PrgChanged.Name = "prgChanged"
        Me.PrgChanged.Position = 90
        Me.PrgChanged.PositionMax = 100
        Me.PrgChanged.PositionMin = 0
        Me.PrgChanged.Size = New System.Drawing.Size(90, 15)
        Me.PrgChanged.SteepDistance = CType(0, Byte)
        Me.PrgChanged.TabIndex = 2
        Me.PrgChanged.TextShadow = False
        '
        'BtnViewChanges
        '
        Me.BtnViewChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnViewChanges.AutoSize = True
        Me.BtnViewChanges.Enabled = False
        Me.BtnViewChanges.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewChanges.Location = New System.Drawing.Point(99, 326)
        Me.BtnViewChanges.Name = "btnViewChanges"
        Me.BtnViewChanges.Size = New System.Drawing.Size(90, 24)
        Me.SttMain.SetSuperToolTipText(Me.BtnViewChanges, ResourceStrings.DecodeString(118737302))
        Me.SttMain.SetSuperToolTipTitle(Me.BtnViewChanges, LocalizedResources.GetText647())
        Me.BtnViewChanges.TabIndex = 6
        Me.SttMain.SetToolTip(Me.BtnViewChanges, ResourceStrings.DecodeString(118737302))
        Me.BtnViewChanges.Values.Text = LocalizedResources.GetText1252()
        '
        'SttMain
        '
        Me.SttMain.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.System
        '
        'BookmarkPopup
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GrpMain)
        Me.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(360, 360)
        Me.Name = "BookmarkPopup"
        Me.Size = New System.Drawing.Size(360, 360)
        CType(Me.PicIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMain.Panel.ResumeLayout(False)
        Me.GrpMain.Panel.PerformLayout()
        CType(Me.GrpMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicIcon As System.Windows.Forms.PictureBox
    Friend WithEvents BtnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LblName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BtnSetSchedule As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnView As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TmrNoButton As System.Windows.Forms.Timer
    Friend WithEvents GrpMain As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents BtnViewChanges As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SttMain As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents PrgChanged As SolroRa.Controls.XpProgressBar
    Friend WithEvents LblPercent As System.Windows.Forms.Label
    Friend WithEvents LblSize As System.Windows.Forms.Label
    Friend WithEvents KsdSize As SolroRa.ControlsV.KryptonSlider
    Friend WithEvents BtnBuy As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
