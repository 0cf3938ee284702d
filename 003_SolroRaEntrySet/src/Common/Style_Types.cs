/*
 * Shared vocabulary for theming: a ControlState bitmask and enum keys for looking up colors,
 * images and fills. It also holds delegates for window messages and color transforms. Two
 * interfaces complete it: one for objects that a ColorFunction can recolor, and one for a common
 * set of scrollbar members.
 */
using System;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Drawing;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

// Control states, a bitmask with every flag denoting the associated state.
    [Flags]
    [SecuritySafeCritical]
    enum ControlState
    {
        Default = 0,
        Hovered = 1,
        Pushed = 2,
        Selected = 16,
        /// <summary>
        /// Covers bits 0 to 3, so state &amp; BasicStatesMask keeps Hovered and Pushed and drops
        /// Selected and Disabled. For Hovered | Selected (17) the result is 1.
        /// </summary>
        BasicStatesMask = 15,
        Disabled = 32,
    }

// ColorTargets are used as a handy means of querying theming colors.
    enum ColorTarget
    {
        FormFrame,
        ForeColor,
        FormTitleBottomEdge1,
        FormTitleBottomEdge2,
        FormTitleText,
        OfficeButtonFrameHov,
        OfficeButtonFramePsh
    }

// Image targets, describing a certain image.
    enum ImageTarget
    {
        HelpButton,
        MinimizeBtn,
        MaximizeBtn,
        RestoreBtn,
        CloseBtn,
        ResizingControlGrip
    }

// StateDependentFillTargets are fill targets that can have different backgrounds per
// ControlState.
    enum StateDependentFillTarget
    {
        SystemButtonFill
    }

// FillTargets are the various fill areas of the controls.
    enum FillTarget
    {
        FormTitleBg,
        OfficeButtonBgHov,
        OfficeButtonBgPsh,
        StatusBarDivider,
        StatusBarHandler,
        StatusBarLeft,
        StatusBarRight,
        FormBackground0,
        FormBackground1a,
        FormBackground1b,
        FormBackground2a,
        FormBackground2b,
        FormBackground3a,
        FormBackground3b,
        FormBackground4a,
        FormBackground4b,
        FormBackground5a,
        FormBackground5b,
        FormBackground6a,
        FormBackground6b,
        FormBackground7a,
        FormBackground7b,
        ResizingControl
    }
/********************************* Delegates **********************************/

    internal delegate void MessageHandler(Message msg);

    internal delegate System.Drawing.Color ColorFunction(System.Drawing.Color c);

    internal delegate void SimpleDelegate();

/********************************** Class *************************************/

/********************************* Interfaces *********************************/

    interface IAlterable
    {
        /// <summary>
        /// Takes the color mapping to apply and returns the result typed as object, so callers must
        /// cast it back.
        /// </summary>
        object Alter(ColorFunction fn);
    }

    /// <summary>
    /// Gathers the Control and ScrollBar members a host needs to place a scrollbar and drive its
    /// range and value. Code can then work with any scrollbar type through this one interface.
    /// Right and Bottom are derived and read-only.
    /// </summary>
    interface IScrollbar
    {
        AnchorStyles Anchor { get; set; }
        bool CausesValidation { get; set; }
        Point Location { get; set; }
        string Name { get; set; }
        Control Parent { get; set; }

        int Height { get; set; }
        int Width { get; set; }
        int Value { get; set; }
        int Maximum { get; set; }
        int Minimum { get; set; }
        bool Visible { get; set; }
        int Top { get; set; }
        int Left { get; set; }
        int LargeChange { get; set; }
        int SmallChange { get; set; }
        int Right { get; }
        int Bottom { get; }
        event ScrollEventHandler Scroll;
    }
}
