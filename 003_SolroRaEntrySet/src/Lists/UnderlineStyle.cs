namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    /// <summary>
    /// Describes the style of a node underline
    /// </summary>
    [SecuritySafeCritical()]
    public enum UnderlineStyle
    {
        /// <summary>
        /// Make a solid line
        /// </summary>
        Solid = 1, 

        /// <summary>
        /// Make a dotted line
        /// </summary>
        Dot = 2, 

        /// <summary>
        /// Make a dash
        /// </summary>
        Dash = 3, 

        /// <summary>
        /// Make a tilde
        /// </summary>
        Tilde = 4
    }
}
