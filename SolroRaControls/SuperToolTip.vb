Imports System.Drawing.Drawing2D

Namespace SolroRa.ControlsV

    ''' <summary>
    ''' A tooltip drawn in a colour scheme with a header (title and icon), a body (text and image) and a
    ''' footer, each set per control.
    ''' </summary>
    Public Class SuperToolTip
        Inherits ToolTip

        Public Enum ColorSchemes
            [Default]
            Standard
            System
            FollowSystem
            Black
            Yellow
            Blue
            Classic
            Office2007
            Professional
            Silver
        End Enum

        Private Class Tip
            Public Title, Text, Footer As String
            Public Icon, Image As Image
        End Class

        Private Const Pad As Integer = 6
        Private Const BodyWidth As Integer = 260
        Private ReadOnly _tips As New Dictionary(Of Control, Tip)

        Public Property ColorScheme As ColorSchemes

        Public Sub New()
            OwnerDraw = True
        End Sub

        Private Function TipOf(ByVal c As Control) As Tip
            Dim t As Tip = Nothing
            If Not _tips.TryGetValue(c, t) Then
                t = New Tip()
                _tips(c) = t
            End If
            Return t
        End Function

        Public Sub SetSuperToolTipTitle(ByVal control As Control, ByVal title As String)
            TipOf(control).Title = title
            Shows(control, title)
        End Sub

        Public Sub SetSuperToolTipText(ByVal control As Control, ByVal text As String)
            TipOf(control).Text = text
            Shows(control, text)
        End Sub

        Public Sub SetSuperToolTipFooter(ByVal control As Control, ByVal footer As String)
            TipOf(control).Footer = footer
        End Sub

        Public Sub SetSuperToolTipIcon(ByVal control As Control, ByVal icon As Image)
            TipOf(control).Icon = icon
        End Sub

        Public Sub SetSuperToolTipImage(ByVal control As Control, ByVal image As Image)
            TipOf(control).Image = image
        End Sub

        ''' <summary>The base tooltip shows only for a control with a text: give it one when it has none.</summary>
        Private Sub Shows(ByVal control As Control, ByVal text As String)
            If String.IsNullOrEmpty(GetToolTip(control)) AndAlso Not String.IsNullOrEmpty(text) Then SetToolTip(control, text)
        End Sub

        Private Function Colors() As Color()
            Select Case ColorScheme
                Case ColorSchemes.Black : Return {Color.FromArgb(70, 70, 70), Color.Black, Color.White}
                Case ColorSchemes.Yellow : Return {Color.LightYellow, Color.Khaki, Color.Black}
                Case ColorSchemes.Blue : Return {Color.AliceBlue, Color.LightSteelBlue, Color.Navy}
                Case ColorSchemes.Classic, ColorSchemes.Standard : Return {Color.White, Color.Gainsboro, Color.Black}
                Case ColorSchemes.Office2007 : Return {Color.White, Color.FromArgb(201, 217, 239), Color.FromArgb(76, 76, 76)}
                Case ColorSchemes.Professional : Return {Color.FromArgb(250, 250, 250), Color.FromArgb(196, 205, 218), Color.Black}
                Case ColorSchemes.Silver : Return {Color.WhiteSmoke, Color.Silver, Color.Black}
                Case ColorSchemes.System, ColorSchemes.FollowSystem : Return {SystemColors.Info, SystemColors.Info, SystemColors.InfoText}
            End Select
            Return {Color.White, Color.FromArgb(228, 229, 240), Color.FromArgb(76, 76, 76)}
        End Function

        Private Function Layout(ByVal control As Control, ByVal g As Graphics, ByVal draw As Boolean, ByVal bounds As Rectangle) As Size
            Dim t As Tip = Nothing
            _tips.TryGetValue(control, t)
            If t Is Nothing Then t = New Tip()
            Dim body As String = If(String.IsNullOrEmpty(t.Text), GetToolTip(control), t.Text)
            Dim font As Font = SystemFonts.StatusFont
            Dim bold As New Font(font, FontStyle.Bold)
            Dim c As Color() = Colors()
            Dim y As Integer = Pad, width As Integer = BodyWidth
            Using ink As New SolidBrush(c(2))
                If draw Then
                    Using back As New LinearGradientBrush(bounds, c(0), c(1), LinearGradientMode.Vertical)
                        g.FillRectangle(back, bounds)
                    End Using
                    g.DrawRectangle(SystemPens.ControlDark, 0, 0, bounds.Width - 1, bounds.Height - 1)
                End If
                If Not String.IsNullOrEmpty(t.Title) Then
                    Dim x As Integer = Pad
                    If t.Icon IsNot Nothing Then
                        If draw Then g.DrawImage(t.Icon, x, y, 16, 16)
                        x += 20
                    End If
                    Dim h As Size = Size.Ceiling(g.MeasureString(t.Title, bold, width - x))
                    If draw Then g.DrawString(t.Title, bold, ink, New RectangleF(x, y, width - x, h.Height))
                    y += Math.Max(h.Height, 16) + Pad
                End If
                Dim left As Integer = Pad + If(String.IsNullOrEmpty(t.Title), 0, 8)
                Dim imageHeight As Integer
                If t.Image IsNot Nothing Then
                    If draw Then g.DrawImage(t.Image, left, y, t.Image.Width, t.Image.Height)
                    imageHeight = t.Image.Height
                    left += t.Image.Width + Pad
                End If
                Dim b As Size = Size.Ceiling(g.MeasureString(body, font, width - left))
                If draw Then g.DrawString(body, font, ink, New RectangleF(left, y, width - left, b.Height))
                y += Math.Max(b.Height, imageHeight) + Pad
                If Not String.IsNullOrEmpty(t.Footer) Then
                    If draw Then g.DrawLine(SystemPens.ControlDark, Pad, y, width - Pad, y)
                    Dim f As Size = Size.Ceiling(g.MeasureString(t.Footer, bold, width - 2 * Pad))
                    If draw Then g.DrawString(t.Footer, bold, ink, New RectangleF(Pad, y + Pad, width - 2 * Pad, f.Height))
                    y += f.Height + 2 * Pad
                End If
            End Using
            Return New Size(width + Pad, y)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _tips.Clear()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub OnPopupSize(ByVal sender As Object, ByVal e As PopupEventArgs) Handles Me.Popup
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                e.ToolTipSize = Layout(e.AssociatedControl, g, False, Rectangle.Empty)
            End Using
        End Sub

        Private Sub OnDrawTip(ByVal sender As Object, ByVal e As DrawToolTipEventArgs) Handles Me.Draw
            Layout(e.AssociatedControl, e.Graphics, True, e.Bounds)
        End Sub
    End Class

End Namespace
