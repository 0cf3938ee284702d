using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

    internal delegate void TimingEventHandler(TimingData sender, TimingEventArgs e);

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
