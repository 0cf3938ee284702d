/*
 * Public setting for how paragraph text lines up horizontally: Left, Center, Right or Full. The
 * values run from 0 to 3 in that order, so Left is the default of an unset field.
 */
using System.Security;
using System.Security.Permissions;
using SolroRa.EntrySet;

namespace SolroRa.EntrySet
{
/*********************************** Enums ************************************/
/********************************* Structs ************************************/

    [SecuritySafeCritical]
    public enum ParagraphAlignment
    {
        Left,
        Center,
        Right,
        Full
    }

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
