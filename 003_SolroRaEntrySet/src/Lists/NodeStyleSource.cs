namespace SolroRa.EntrySet.Lists
{
    using System.Security;

    /// <summary>
    /// Describes the source for StuffNode styles
    /// </summary>
    [SecuritySafeCritical()]
    public enum NodeStyleSource
    {
        /// <summary>
        /// Style is the default one, see StuffNode.DefaultBackColor / DefaultForeColor
        /// </summary>
        Default = 0, 

        /// <summary>
        /// Style is the one assigned to parent StuffNode
        /// </summary>
        Parent = 1, 

        /// <summary>
        /// Style is user-assigned, i.e. local node style is used whether it is visible or not
        /// </summary>
        Local = 2,

        /// <summary>
        /// Style set on the node overrides the tree's node style; what it leaves unset comes from the tree
        /// </summary>
        NodeOverridesStyle = 3,

        /// <summary>
        /// Style is taken from the node, like NodeOverridesStyle
        /// </summary>
        FromNode = 4
    }
}
