/*
 * Fill keys numbered 0 through 4 with no gaps. A new member would take 5.
 */
namespace SolroRa.EntrySet.Lists 
{
    internal enum StateDependentFillTarget
    {
        GroupedButtonFill = 0,
        GalleryControlButton = 1,
        ComboBoxDropDownButton = 2,
        SystemButtonFill = 3,
        RibbonBarTitle = 4
    }
}
