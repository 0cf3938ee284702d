/*
 * Combinable bit flags for a control's state.
 */
namespace SolroRa.EntrySet.Lists 
{
    using System;
    using System.Security;

    [SecuritySafeCritical()]
    [Flags]
    internal enum ControlState
    {
        Default = 0x0000,
        Hovered = 0x0001,
        Pushed = 0x0002,
        Disabled = 0x0004,
        Selected = 0x0010,
        /// <summary>
        /// Masking with 0x0F keeps the low bits but drops Selected. For example, 0x11 &amp; 0x0F
        /// gives 0x01.
        /// </summary>
        BasicStatesMask = 0x000F
    }
}
