/*
 * Lists three ways to place an image: against the top, against the left, or best fit.
 */
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

    [SecuritySafeCritical]
    enum ImageAlignment
    {
        Top,
        Left,
        BestFit
    }

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
