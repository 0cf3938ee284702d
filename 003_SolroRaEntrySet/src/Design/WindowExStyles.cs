namespace SolroRa.EntrySet.Design
{
    using System.Security;

    /// <summary>
    /// Extended Window styles
    /// </summary>
    [SecuritySafeCritical()]
    internal enum WindowExStyles
    {
        /// <summary>
        /// The window has a double border; the window can, optionally, be created with a title bar by specifying the WS-CAPTION style in the dwStyles parameter
        /// </summary>
        WS_EX_DLGMODALFRAME = 0x00000001,

        /// <summary>
        /// The child window created with this style does not send the WM-PARENTNOTIFY message to its parent window when it is created or destroyed
        /// </summary>
        WS_EX_NOPARENTNOTIFY = 0x00000004,

        /// <summary>
        /// The window should be placed above all non-topmost windows and should stay above them, even when the window is deactivated. To add or remove this style, use the SetWindowPos function
        /// </summary>
        WS_EX_TOPMOST = 0x00000008,

        /// <summary>
        /// The window accepts drag-drop files
        /// </summary>
        WS_EX_ACCEPTFILES = 0x00000010,

        /// <summary>
        /// If the window is a child window, specifies that, to the mouse transparency hit-test, the child window passes its hit test to the sibling beneath the parent
        /// </summary>
        WS_EX_TRANSPARENT = 0x00000020,

        /// <summary>
        /// The window is an MDI child window
        /// </summary>
        WS_EX_MDICHILD = 0x00000040,

        /// <summary>
        /// The window is intended to be used as a floating toolbar. A tool window has a title bar that is shorter than a normal title bar, 
        /// and the window title is drawn using a smaller font.  A tool window does not appear in the taskbar or in the dialog that appears when the user presses ALT+TAB.
        /// If a tool window has a system menu, its icon is not displayed on the title bar.  However, you can display the system menu by right-clicking or by typing ALT+SPACE
        /// </summary>
        WS_EX_TOOLWINDOW = 0x00000080,

        /// <summary>
        /// Specifies that a window has a border with a raised edge
        /// </summary>
        WS_EX_WINDOWEDGE = 0x00000100,

        /// <summary>
        /// Specifies that the window has a border with a sunken edge
        /// </summary>
        WS_EX_CLIENTEDGE = 0x00000200,

        /// <summary>
        /// The title bar of the window includes a question mark. When the user clicks the question mark, the cursor changes to a question mark with a pointer. 
        /// If the user then clicks a child window, the child receives a WM_HELP message. The child window should pass the message to the parent window procedure, 
        /// which should call the WinHelp function using the HELP_WM_HELP command. The Help application displays a popup window that typically contains help for the child window
        /// </summary>
        WS_EX_CONTEXTHELP = 0x00000400,

        /// <summary>
        /// The window has generic "right-aligned" properties
        /// </summary>
        WS_EX_RIGHT = 0x00001000,

        /// <summary>
        /// The window has generic "left-aligned" properties. This is the default
        /// </summary>
        WS_EX_LEFT = 0x00000000,

        /// <summary>
        /// If the shell language is Hebrew, Arabic, or another language that supports reading order alignment, the window text is displayed using right-to-left reading-order properties
        /// </summary>
        WS_EX_RTLREADING = 0x00002000,

        /// <summary>
        /// The window text is displayed using left-to-right reading-order properties.  This is the default
        /// </summary>
        WS_EX_LTRREADING = 0x00000000,

        /// <summary>
        /// If the shell language is Hebrew, Arabic, or another language that supports reading order alignment, the vertical scroll bar (if present) is to the left of the client area
        /// </summary>
        WS_EX_LEFTSCROLLBAR = 0x00004000,

        /// <summary>
        /// The vertical scroll bar (if present) is to the right of the client area. This is the default
        /// </summary>
        WS_EX_RIGHTSCROLLBAR = 0x00000000,

        /// <summary>
        /// Allows the user to navigate among the child windows of the window by using the TAB key
        /// </summary>
        WS_EX_CONTROLPARENT = 0x00010000,

        /// <summary>
        /// Creates a window that has a three-dimensional border style intended to be used for items that do not accept user input
        /// </summary>
        WS_EX_STATICEDGE = 0x00020000,

        /// <summary>
        /// Forces a top-level window onto the taskbar when the window is minimized
        /// </summary>
        WS_EX_APPWINDOW = 0x00040000,

        /// <summary>
        /// The window is an overlapped window
        /// </summary>
        WS_EX_OVERLAPPEDWINDOW = 0x00000300,

        /// <summary>
        /// The window is palette window, which is a modeless dialog box that presents an array of commands
        /// </summary>
        WS_EX_PALETTEWINDOW = 0x00000188,

        /// <summary>
        /// The window is a layered window. This style cannot be used if the window has a class style of either CS_OWNDC or CS_CLASSDC
        /// </summary>
        WS_EX_LAYERED = 0x00080000
    }
}
