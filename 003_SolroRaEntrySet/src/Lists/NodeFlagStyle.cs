namespace SolroRa.EntrySet.Lists 
{
    using System.Security;

    /// <summary>
    /// Describes the style of a node flag
    /// </summary>
    [SecuritySafeCritical()]
    public enum NodeFlagStyle
    {
        /// <summary>
        /// Use standard flag (three lines & a small flag)
        /// </summary>
        Flag     = 0, 

        /// <summary>
        /// Use exclamation mark
        /// </summary>
        Exclamation = 1,

        /// <summary>
        /// Use point 
        /// </summary>
        Point = 2, 

        /// <summary>
        /// Use a diamond shape
        /// </summary>
        Diamond = 3, 

        /// <summary>
        /// Use an arrow
        /// </summary>
        Arrow = 4, 

        /// <summary>
        /// Use an up arrow
        /// </summary>
        ArrowUp = 5, 

        /// <summary>
        /// Use a down arrow
        /// </summary>
        ArrowDown = 6,

        /// <summary>
        /// Use custom (external) flag
        /// </summary>
        Custom = 7,

        /// <summary>
        /// Use a padlock
        /// </summary>
        Lock = 8,

        /// <summary>
        /// Use an information sign
        /// </summary>
        Info = 9,

        /// <summary>
        /// Use a warning triangle
        /// </summary>
        Warning = 10,

        /// <summary>
        /// Use a text mark
        /// </summary>
        Text = 11,

        /// <summary>
        /// Use a square
        /// </summary>
        Square = 12
    }
}
