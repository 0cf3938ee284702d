using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Design
{
/**************************************** Enums *******************************************/

// This enumeration isn't complete. See the MSDN documentation for the full one.
    [SecuritySafeCritical]
    enum AlphaFlags : byte
    {
        /// <summary>
        /// Values 0 and 1 match the native AC_ constants. The byte base type fits the byte fields
        /// of BLENDFUNCTION.
        /// </summary>
        AC_SRC_OVER,
        AC_SRC_ALPHA
    }


// CURSORS
    [SecuritySafeCritical]
    enum Cursors : uint
    {
        /// <summary>
        /// Native cursor resource ids, as taken by LoadCursor with a null instance. 32647 has no
        /// member.
        /// </summary>
        IDC_ARROW = 32512,
        IDC_IBEAM = 32513,
        IDC_WAIT = 32514,
        IDC_CROSS = 32515,
        IDC_UPARROW = 32516,
        IDC_SIZE = 32640,
        IDC_ICON = 32641,
        IDC_SIZENWSE = 32642,
        IDC_SIZENESW = 32643,
        IDC_SIZEWE = 32644,
        IDC_SIZENS = 32645,
        IDC_SIZEALL = 32646,
        IDC_NO = 32648,
        IDC_HAND = 32649,
        IDC_APPSTARTING = 32650,
        IDC_HELP = 32651
    }

// The valid mode values for the MouseActivate event.
    [SecuritySafeCritical]
    enum MouseActivateFlags
    {
        /// <summary>
        /// Return values for WM_MOUSEACTIVATE. The EAT forms discard the mouse message that caused
        /// the activation.
        /// </summary>
        MA_ACTIVATE = 1,
        MA_ACTIVATEANDEAT = 2,
        MA_NOACTIVATE = 3,
        MA_NOACTIVATEANDEAT = 4
    }

// Used for flags in PeekMessage
    [SecuritySafeCritical]
    enum PeekMessageFlags
    {
        /// <summary>
        /// PM_NOREMOVE is zero, so it is what remains when no remove flag is set.
        /// </summary>
        PM_NOREMOVE = 0x000,
        PM_REMOVE = 0x001,
        PM_NOYIELD = 0x002
    }

// Specifies the flags of the SetWindowPos command.
    [SecuritySafeCritical]
    enum SetWindowPosFlags : uint
    {
        SWP_NOSIZE = 0x0001,
        SWP_NOMOVE = 0x0002,
        SWP_NOZORDER = 0x0004,
        SWP_NOREDRAW = 0x0008,
        SWP_NOACTIVATE = 0x0010,
        SWP_FRAMECHANGED = 0x0020,
        SWP_SHOWWINDOW = 0x0040,
        SWP_HIDEWINDOW = 0x0080,
        SWP_NOCOPYBITS = 0x0100,
        SWP_NOOWNERZORDER = 0x0200,
        SWP_NOSENDCHANGING = 0x0400,
        /// <summary>
        /// These aliases share values with earlier members, so turning a value back into a name may
        /// give either one.
        /// </summary>
        SWP_DRAWFRAME = SWP_FRAMECHANGED,
        SWP_NOREPOSITION = SWP_NOOWNERZORDER,
        SWP_DEFERERASE = 0x2000,
        SWP_ASYNCWINDOWPOS = 0x4000
    }


// Specifies the z-order for the window.
    [SecuritySafeCritical]
    enum SetWindowPosZ
    {
        /// <summary>
        /// Passed as the insert-after window handle. -1 and -2 must stay negative when widened to a
        /// pointer.
        /// </summary>
        HWND_TOP = 0,
        HWND_BOTTOM = 1,
        HWND_TOPMOST = -1,
        HWND_NOTOPMOST = -2
    }

    [SecuritySafeCritical]
    enum UpdateLayeredWindowsFlags
    {
        ULW_COLORKEY = 0x1,
        ULW_ALPHA = 0x2,
        ULW_OPAQUE = 0x4
    }

/***************************************** Structs ******************************************/

// The POINT structure defines the x- and y- coordinates of a point.
    struct POINT
    {
        public int x;
        public int y;
    }


// Specifies the width and the height of a rectangle.
    struct SIZE
    {
        public int cx;
        public int cy;
    }


// The TRACKMOUSEEVENT structure contains information about mouse message tracking.
    struct TRACKMOUSEEVENTS
    {
        /// <summary>
        /// cbSize must hold the structure size before TrackMouseEvent is called.
        /// </summary>
        public uint cbSize;
        public uint dwFlags;
        public System.IntPtr hWnd;
        public uint dwHoverTime;
    }


    /// <summary>
    /// right and bottom are edge coordinates, not width and height.
    /// </summary>
    struct RECT
    {
        public int left;
        public int top;
        public int right;
        public int bottom;
    }


    struct LOGBRUSH
    {
        public uint lbStyle;
        /// <summary>
        /// COLORREF layout is 0x00BBGGRR, not ARGB.
        /// </summary>
        public uint lbColor;
        public uint lbHatch;
    }
}
