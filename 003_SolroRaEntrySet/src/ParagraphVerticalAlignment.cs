/*
 * Public setting for where a paragraph sits vertically in its area: Top, Center or Bottom. They
 * are numbered 0 to 2, so Top is what an unset field holds.
 */
using System.Security;
using SolroRa.EntrySet;

namespace SolroRa.EntrySet
{
/*********************************** Enums ************************************/

    [SecuritySafeCritical]
    public enum ParagraphVerticalAlignment
    {
        Top,
        Center,
        Bottom
    }

/********************************* Structs ************************************/


/********************************* Delegates **********************************/


/********************************** Class *************************************/


/********************************* Interfaces *********************************/
}
