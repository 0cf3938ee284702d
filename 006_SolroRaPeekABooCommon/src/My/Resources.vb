Namespace My.Resources
    ''' <summary>
    ''' The images of Resources.resx (blank placeholders), read as Favorite uses them.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private ReadOnly m_manager As New Global.System.Resources.ResourceManager("SolroRa.PeekABoo.Common.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property URLIcon() As Icon
            Get
                Return CType(m_manager.GetObject("URLIcon"), Icon)
            End Get
        End Property

        Friend ReadOnly Property URLImage() As Bitmap
            Get
                Return CType(m_manager.GetObject("URLImage"), Bitmap)
            End Get
        End Property
    End Module
End Namespace
