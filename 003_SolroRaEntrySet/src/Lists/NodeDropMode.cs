/*
 * These members have no explicit numbers, so DropUnder is 0 and reordering them renumbers every
 * member.
 */
namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    [SecuritySafeCritical()]
    internal enum NodeDropMode 
    {
        DropUnder, 
        DropInfront, 
        DropAfter,
        DropLeft, 
        DropRight
    }
}
