/*
 * Public choice among three scrollbar looks: System, Flat and Classic. They are numbered 0 to 2 in
 * that order, so System is what an unset field holds.
 */
using System.CodeDom;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

    public enum SystemScrollBarTheme
    {
        System,
        Flat,
        Classic
    }

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
