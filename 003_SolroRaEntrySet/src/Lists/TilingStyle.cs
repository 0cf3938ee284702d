/*
 * These members have no explicit numbers, so Tile is 0, Stretch 1 and HTileVStretch 2.
 */
namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    [SecuritySafeCritical()]
    internal enum TilingStyle
    {
        Tile, 
        Stretch, 
        HTileVStretch
    }
}
