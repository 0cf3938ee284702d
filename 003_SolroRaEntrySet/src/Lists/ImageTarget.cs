/*
 * Keys for the image slots that styling code can look up, numbered 0 through 23 with no gaps.
 */
namespace SolroRa.EntrySet.Lists
{
    internal enum ImageTarget
    {
        ScrollBarLeft = 0, 
        ScrollBarRight = 1, 
        ScrollBarUp = 2, 
        ScrollBarDown = 3, 
        GalleryUp = 4, 
        GalleryDown = 5, 
        GalleryDropDown = 6, 
        MenuButtonDropDown = 7, 
        ResizingControlGrip = 8,
        RibbonBarDialogLauncher = 9,
        RibbonPageLeft = 10,
        RibbonPageRight = 11,
        FastPanelRightEdge = 12,
        FastPanelInaRightEdge = 13,
        /// <summary>
        /// MinimizeBtn, MaximizeBtn, RestoreBtn and CloseBtn occupy 14 to 17 consecutively.
        /// </summary>
        MinimizeBtn = 14,
        MaximizeBtn = 15,
        RestoreBtn = 16,
        CloseBtn = 17,
        IconCircle = 18,
        RibbonMainMenuSubitemsMark = 19,
        RibbonMainMenuOptionsBtn = 20,
        RibbonMainMenuExitBtn = 21,
        /// <summary>
        /// Values follow declaration order, not grouping, so IconCircleHover (22) is not next to
        /// IconCircle (18).
        /// </summary>
        IconCircleHover = 22,
        HelpButton = 23
    }
}
