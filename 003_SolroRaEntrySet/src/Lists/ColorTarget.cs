/*
 * Keys for the color slots that styling code can look up, numbered 0 through 21 with no gaps.
 */
namespace SolroRa.EntrySet.Lists 
{
    internal enum ColorTarget
    {
        /// <summary>
        /// The values are dense from 0, so the enum can index a 22-entry array. A new member should
        /// take 22 so that no existing number moves.
        /// </summary>
        ForeColor = 0, 
        ComboBoxFrame = 1, 
        GalleryFrame = 2,
        ButtonGroupFrame = 3,
        GroupedButtonEdge = 4, 
        OfficeButtonFrameHov = 5,
        OfficeButtonFramePsh = 6,
        RibbonBarFrameDark = 7,
        RibbonBarFrameLightDef = 8,
        RibbonBarFrameLightHov = 9,
        RibbonPageFrame = 10,
        FormFrame = 11,
        FormTitleBottomEdge1 = 12,
        FormTitleBottomEdge2 = 13,
        FormTitleText = 14,
        RibbonMainMenuSeparator = 15,
        RibbonMainMenuSeparatorLight = 16,
        RibbonMainMenuText = 17,
        RibbonBarTitleText = 18,
        RibbonPageButtonActiveText = 19,
        RibbonPageButtonInactiveText = 20,
        ControlForeColor = 21
    }
}
