/*
 * The only frame key is RibbonMainMenuFrame, with value 0.
 */
namespace SolroRa.EntrySet.Lists
{
    internal enum FrameTarget
    {
        RibbonMainMenuFrame = 0
    }
}
