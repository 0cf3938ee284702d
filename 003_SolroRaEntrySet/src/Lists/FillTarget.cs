/*
 * Keys for the fill slots that styling code can look up. They are numbered 0 through 49 with no
 * gaps, so they can index a 50-entry array.
 */
namespace SolroRa.EntrySet.Lists
{
    internal enum FillTarget
    {
        /// <summary>
        /// The horizontal and vertical scroll bar entries each take four consecutive values, 0–3
        /// and 4–7, in the same arrow-then-thumb order.
        /// </summary>
        HScrollBarArrowDef = 0, 
        HScrollBarArrowHov = 1, 
        HScrollBarThumbDef = 2, 
        HScrollBarThumbHov = 3, 
        VScrollBarArrowDef = 4, 
        VScrollBarArrowHov = 5, 
        VScrollBarThumbDef = 6, 
        VScrollBarThumbHov = 7, 
        GalleryBackgroundHovered = 8, 
        ResizingControl = 9,
        OfficeButtonBgHov = 10,
        OfficeButtonBgPsh = 11,
        ComboBoxBackgroundDef = 12,
        RibbonBarTitleBackground = 13,
        RibbonPageBackground = 14,
        RibbonControlBackground = 15,
        TabButtonBgActDef = 16,
        TabButtonBgActHov = 17,
        TabButtonBgInaHov = 18,
        FormTitleBg = 19,
        FastPanelBg = 20,
        FormTitleInaBg = 21,
        FastPanelInaBg = 22,
        RibbonMainMenuBg = 23,
        SelectedMenuItem = 24,
        RibbonMenuRecentFilesBg = 25,
        RibbonSubmenuTitleBg = 26,
        RibbonMenuSystemButtonBg = 27,
        StatusBarDivider = 28,
        StatusBarHandler = 29,
        StatusBarLeft = 30, 
        StatusBarRight = 31,
        ScreenTipDef_bg = 32,
        /// <summary>
        /// FormBackground1a to FormBackground7b fill 33 to 46 in a/b pairs. FormBackground0 follows
        /// them at 47, so numeric order differs from name order.
        /// </summary>
        FormBackground1a = 33,
        FormBackground1b = 34,
        FormBackground2a = 35,
        FormBackground2b = 36,
        FormBackground3a = 37,
        FormBackground3b = 38,
        FormBackground4a = 39,
        FormBackground4b = 40,
        FormBackground5a = 41,
        FormBackground5b = 42,
        FormBackground6a = 43,
        FormBackground6b = 44,
        FormBackground7a = 45,
        FormBackground7b = 46,
        FormBackground0 = 47,
        RibbonFormButtonBar = 48,
        /// <summary>
        /// This is the highest value, 49, so a new member would take 50.
        /// </summary>
        RibbonFormResizeHandler = 49
    }
}
