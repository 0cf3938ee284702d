namespace SolroRa.EntrySet.Lists
{
    /// <summary>
    /// Describes how StuffList.NodeImage is to be aligned
    /// </summary>
    public enum NodeImageAlign
    {
        /// <summary>
        /// StuffList.NodeImage is to be aligned to the top of its host StuffNode
        /// </summary>
        Top = 0x0, 

        /// <summary>
        /// StuffList.NodeImage is to be vertically centered within its host StuffNode
        /// </summary>
        Center = 0x1, 

        /// <summary>
        /// StuffList.NodeImage is to be aligned at the bottom of its host StuffNode
        /// </summary>
        Bottom = 0x2
    }
}
