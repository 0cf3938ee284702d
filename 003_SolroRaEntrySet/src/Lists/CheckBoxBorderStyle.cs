namespace SolroRa.EntrySet.Lists 
{
    /// <summary>
    /// Determines how a checkbox borders its checkbox
    /// </summary>
    public enum CheckBoxBorderStyle
    {
        /// <summary>
        /// No border
        /// </summary>
        None = 0, 

        /// <summary>
        /// Solid border
        /// </summary>
        Solid = 1,

        /// <summary>
        /// Dotted border
        /// </summary>
        Dot = 2, 

        /// <summary>
        /// Office XP border.
        /// Border is hidden when the cursor IS NOT hovering over the box, i.e. 
        /// appears when the mouse moves over the box.
        /// </summary>
        XP = 3
    }
}
