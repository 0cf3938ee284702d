/*
 * Public setting for a panel's background art: None, or one of seven designs in two variants each.
 * None is 0, so it is what an unset field or default(PanelBackground) holds.
 */
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

    [SecuritySafeCritical]
    public enum PanelBackground
    {
        None,
        SkyLine1,
        SkyLine2,
        Curvature1,
        Curvature2,
        Cloud1,
        Cloud2,
        Sphere1,
        Sphere2,
        Spotlights1,
        Spotlights2,
        Square1,
        Square2,
        Office1,
        Office2
    }

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
