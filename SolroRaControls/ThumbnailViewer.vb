Imports SolroRa.Controls.ThumbnailViewer

Namespace SolroRa.Controls

    ''' <summary>A click on a thumbnail of a ThumbnailFlowLayoutPanel.</summary>
    Public Class ThumbnailImageEventArgs
        Inherits EventArgs

        Public ReadOnly Property Viewer As ImageViewer
        Public ReadOnly Property Button As MouseButtons

        Public Sub New(ByVal viewer As ImageViewer, ByVal button As MouseButtons)
            Me.Viewer = viewer
            Me.Button = button
        End Sub
    End Class

End Namespace

Namespace SolroRa.Controls.ThumbnailViewer

    ''' <summary>Lays out image viewers in rows, scrolling, and raises ImageClick for a click on any of them.</summary>
    Public Class ThumbnailFlowLayoutPanel
        Inherits FlowLayoutPanel

        Public Event ImageClick As EventHandler(Of ThumbnailImageEventArgs)

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is ImageViewer Then AddHandler e.Control.MouseClick, AddressOf OnViewerClick
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            RemoveHandler e.Control.MouseClick, AddressOf OnViewerClick
            MyBase.OnControlRemoved(e)
        End Sub

        Private Sub OnViewerClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent ImageClick(Me, New ThumbnailImageEventArgs(DirectCast(sender, ImageViewer), e.Button))
        End Sub
    End Class

    ''' <summary>One thumbnail: an image scaled to fit, its caption below, a border in SelectedColor while it has the mouse or focus.</summary>
    Public Class ImageViewer
        Inherits UserControl

        Public lblName As Label
        Private _image As Image
        Private _highlighted As Boolean

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Size = New Size(160, 140)
            lblName = New Label With {.Dock = DockStyle.Bottom, .Height = 18, .TextAlign = ContentAlignment.MiddleCenter, .AutoEllipsis = True}
            AddHandler lblName.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler lblName.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(e)
            Controls.Add(lblName)
        End Sub

        Public Property SelectedColor As Color = Color.SteelBlue

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                Invalidate()
            End Set
        End Property

        Public Property TitleName As String
            Get
                Return lblName.Text
            End Get
            Set(ByVal value As String)
                lblName.Text = value
            End Set
        End Property

        ''' <summary>Loads the image file as a thumbnail of at most width x height pixels.</summary>
        Public Sub LoadImage(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer)
            ' Read through memory: the file functions map a path's backslashes under Mono, GDI+ does not.
            Using stream As New IO.MemoryStream(IO.File.ReadAllBytes(fileName)), source As Image = System.Drawing.Image.FromStream(stream)
                Dim scale As Double = Math.Min(1.0, Math.Min(width / CDbl(source.Width), height / CDbl(source.Height)))
                Me.Image = New Bitmap(source, Math.Max(1, CInt(source.Width * scale)), Math.Max(1, CInt(source.Height * scale)))
            End Using
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            _highlighted = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            _highlighted = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim area As New Rectangle(4, 4, Width - 8, Height - lblName.Height - 8)
            If _image IsNot Nothing AndAlso area.Width > 0 AndAlso area.Height > 0 Then
                Dim scale As Double = Math.Min(area.Width / CDbl(_image.Width), area.Height / CDbl(_image.Height))
                Dim w As Integer = CInt(_image.Width * scale), h As Integer = CInt(_image.Height * scale)
                e.Graphics.DrawImage(_image, area.Left + (area.Width - w) \ 2, area.Top + (area.Height - h) \ 2, w, h)
            End If
            If _highlighted OrElse Focused Then
                Using pen As New Pen(SelectedColor, 2)
                    e.Graphics.DrawRectangle(pen, 1, 1, Width - 3, Height - 3)
                End Using
            End If
        End Sub
    End Class

End Namespace
