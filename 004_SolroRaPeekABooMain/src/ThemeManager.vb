Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The program-wide Krypton manager: its palette mode is the theme of every window.
''' </summary>
Friend Module Themes
    Private ReadOnly m_Manager As New KryptonManager

    Friend Function ThemeManager() As KryptonManager
        Return m_Manager
    End Function
End Module
