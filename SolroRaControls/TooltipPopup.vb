Namespace SolroRa.ControlsV

    ''' <summary>
    ''' The bookmark tooltip shown in a popup: SetToolTip shows the page image, name and address of the
    ''' bookmark whose key is BookmarkID. The bookmark comes from the program's data layer
    ''' (SolroRa.PeekABoo.Data.BLL.BookmarkDB.GetBookmarkByKey), found among the loaded assemblies,
    ''' since this library cannot reference the program.
    ''' </summary>
    Public Class TooltipPopup
        Inherits UserControl

        Private ReadOnly _picture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.White}
        Private ReadOnly _name As New Label With {.Dock = DockStyle.Top, .AutoEllipsis = True, .Height = 20, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _url As New Label With {.Dock = DockStyle.Bottom, .AutoEllipsis = True, .Height = 18, .ForeColor = Color.Blue}

        Public Property BookmarkID As String

        Public Sub New()
            BackColor = SystemColors.Info
            Padding = New Padding(4)
            Size = New Size(360, 300)
            Controls.AddRange({_picture, _url, _name})
        End Sub

        Public Sub SetToolTip()
            Dim db As Type = AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetType("SolroRa.PeekABoo.Data.BLL.BookmarkDB")).FirstOrDefault(Function(t) t IsNot Nothing)
            Dim row As Object = If(db Is Nothing, Nothing, db.GetMethod("GetBookmarkByKey").Invoke(Nothing, {BookmarkID}))
            If _picture.Image IsNot Nothing Then _picture.Image.Dispose()
            _picture.Image = Nothing
            If row Is Nothing Then
                _name.Text = BookmarkID
                _url.Text = String.Empty
                Return
            End If
            _name.Text = row.bookmark_name
            _url.Text = row.url
            Dim image As String = row.HTMLImagePage(False)
            If Not String.IsNullOrEmpty(image) AndAlso IO.File.Exists(image) Then
                ' Read through memory: the file functions map a path's backslashes under Mono, GDI+ does not.
                Using stream As New IO.MemoryStream(IO.File.ReadAllBytes(image)), source As Image = Drawing.Image.FromStream(stream)
                    _picture.Image = New Bitmap(source)
                End Using
            End If
        End Sub
    End Class

End Namespace
