/*
 * Flags naming the sides of a rectangle, so any mix of sides can be passed as one value.
 */
using System;
using System.Security;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/

[Flags]
[SecuritySafeCritical]
    internal enum RectangleParts
    {
        /// <summary>
        /// All is declared before its parts, which C# allows; it equals 1 | 2 | 4 | 8 = 15.
        /// </summary>
        All = Left | Right | Top | Bottom,
        Left = 1,
        Right = 2,
        Top = 4,
        Bottom = 8
    }
}
