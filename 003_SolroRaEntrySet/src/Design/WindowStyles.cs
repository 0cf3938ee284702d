namespace SolroRa.EntrySet.Design
{
    using System.Security;

    /// <summary>
    /// Window styles
    /// </summary>
    [SecuritySafeCritical()]
    internal enum WindowStyles : uint
    {
        /// <summary>
        /// The window is an overlapped window
        /// </summary>
        WS_OVERLAPPED        = 0x00000000,

        /// <summary>
        /// The window is a pop-up window
        /// </summary>
        WS_POPUP             = 0x80000000,

        /// <summary>
        /// The window is a child window
        /// </summary>
        WS_CHILD             = 0x40000000,

        /// <summary>
        /// The window is initially minimized
        /// </summary>
        WS_MINIMIZE          = 0x20000000,

        /// <summary>
        /// The window is initially visible
        /// </summary>
        WS_VISIBLE           = 0x10000000,

        /// <summary>
        /// The window is initially disabled
        /// </summary>
        WS_DISABLED          = 0x08000000,

        /// <summary>
        /// Clips child windows relative to each other
        /// </summary>
        WS_CLIPSIBLINGS      = 0x04000000,
        
        /// <summary>
        /// Excludes the area occupied by child windows when drawing occurs within the parent window
        /// </summary>
        WS_CLIPCHILDREN      = 0x02000000,

        /// <summary>
        /// The window is initially maximized
        /// </summary>
        WS_MAXIMIZE          = 0x01000000,
        /// <summary>
        /// Caption is the sum of the border and dialog frame bits, 0x00800000 | 0x00400000 =
        /// 0x00C00000, so testing for it needs both bits set.
        /// </summary>
        WS_CAPTION           = 0x00C00000,
        WS_BORDER            = 0x00800000,
        WS_DLGFRAME          = 0x00400000,
        WS_VSCROLL           = 0x00200000,
        WS_HSCROLL           = 0x00100000,
        WS_SYSMENU           = 0x00080000,
        WS_THICKFRAME        = 0x00040000,
        WS_GROUP             = 0x00020000,
        /// <summary>
        /// Group and tab stop share their values with the minimize and maximize boxes; the meaning
        /// depends on the kind of window the style is applied to.
        /// </summary>
        WS_TABSTOP           = 0x00010000,

        /// <summary>
        /// The window has a minimize button
        /// </summary>
        WS_MINIMIZEBOX = 0x00020000,

        /// <summary>
        /// The window has maximize button
        /// </summary>
        WS_MAXIMIZEBOX    = 0x00010000,

        /// <summary>
        /// Aliases reuse earlier members, so they compare equal to them and ToString may report
        /// either name.
        /// </summary>
        WS_TILED             = WS_OVERLAPPED,
        WS_ICONIC            = WS_MINIMIZE,
        WS_SIZEBOX           = WS_THICKFRAME,
        /// <summary>
        /// Popup window combines popup, border and system menu: 0x80000000 | 0x00800000 |
        /// 0x00080000 = 0x80880000.
        /// </summary>
        WS_POPUPWINDOW       = WS_POPUP | WS_BORDER | WS_SYSMENU,
        /// <summary>
        /// Overlapped window adds caption, system menu, thick frame and both boxes to a zero base,
        /// giving 0x00CF0000.
        /// </summary>
        WS_OVERLAPPEDWINDOW  = WS_OVERLAPPED | WS_CAPTION | WS_SYSMENU | WS_THICKFRAME | WS_MINIMIZEBOX | WS_MAXIMIZEBOX,
        WS_TILEDWINDOW       = WS_OVERLAPPEDWINDOW,
        WS_CHILDWINDOW       = WS_CHILD

    }
}
