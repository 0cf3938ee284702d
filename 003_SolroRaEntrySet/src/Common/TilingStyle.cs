/*
 * Ways to lay an image into an area: repeat it, stretch it, or tile it across while stretching it
 * vertically. The last two choices are Center and Right.
 */
using System.Security;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Common
{
/*********************************** Enums ************************************/

    [SecuritySafeCritical]
    enum TilingStyle
    {
        Tile,
        Stretch,
        HTileVStretch,
        Center,
        Right
    }

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces ********************************/
}
