namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    /// <summary>
    /// Describes the style of a line
    /// </summary>
    [SecuritySafeCritical()]
    public enum LineStyle
    {
        /// <summary>
        /// Make a dotted line
        /// </summary>
        Dot = 1,

        /// <summary>
        /// Make a solid line
        /// </summary>
        Solid = 2
    }
}
