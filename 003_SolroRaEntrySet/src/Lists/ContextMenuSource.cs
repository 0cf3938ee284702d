namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    /// <summary>
    /// Describes which ContextMenu (if any) to associate with a ListItem
    /// </summary>
    [SecuritySafeCritical()]
    public enum ContextMenuSource
    {
        /// <summary>
        /// ListItem does not feature any context menu
        /// </summary>
        None = 0, 

        /// <summary>
        /// ListItem features its parent's context menu
        /// </summary>
        Parent = 1, 

        /// <summary>
        /// ListItem features its own context menu
        /// </summary>
        Local = 2
    }
}
