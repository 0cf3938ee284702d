namespace SolroRa.EntrySet.Lists 
{
    /// <summary>
    /// Describes how StuffList instances should draw their expand boxes
    /// </summary>
    public enum ExpandBoxShape
    {
        /// <summary>
        /// Expand boxes will be drawn in the Office XP Outlook 2003 Folder style
        /// </summary>
        XP,
        
        /// <summary>
        /// Expand boxes will be drawn as a small box with a + or - sign in it
        /// </summary>
        Flat,

        /// <summary>
        /// Expand boxes will be transparent with only + or - signs visible. This style is known as the Vista style. 
        /// </summary>
        Transparent
    }
}
