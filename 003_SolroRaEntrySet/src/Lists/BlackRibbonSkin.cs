/*
 * Supplies a darker set of ribbon visuals: for each target enum value, the four overrides return
 * an image, a color, a frame or a fill descriptor. Results are taken from the shared ImageStore
 * singleton by literal key or built from fixed RGB values. Each method is one switch over its
 * target, and the class keeps no state of its own, so every request is independent and builds or
 * looks up its result afresh. A few images are passed through DrawUtils.ToGrayScale or BlueToGray
 * at request time rather than being looked up as finished assets. A target a switch does not
 * handle throws ArgumentException, so a new enum member needs a case in each method that may be
 * asked for it.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Lists
{
    /// <summary>
    /// Black version of RibbonSkin.
    /// </summary>
    class BlackRibbonSkin : RibbonSkin
    {
        /// <summary>
        /// Maps each ImageTarget to a bitmap looked up in ImageStore by a literal key on every
        /// call. The six cases down to the dialog launcher use keys without the #B# prefix and are
        /// passed through DrawUtils.ToGrayScale. Nothing in this method caches the converted image,
        /// so each request performs the conversion again.
        /// </summary>
        public override Image GetImage(ImageTarget target)
        {
            switch (target)
            {
                case ImageTarget.GalleryDown:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("arrowDown"));
                case ImageTarget.GalleryDropDown:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("arrowDropDown"));
                case ImageTarget.GalleryUp:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("arrowUp"));
                case ImageTarget.MenuButtonDropDown:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("dropdownMarkImg"));
                case ImageTarget.ResizingControlGrip:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("sizingControl_Right"));
                case ImageTarget.RibbonBarDialogLauncher:
                    return DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("dlgLauncherImg"));
                // From here down, images are returned exactly as stored. The page and scroll
                // arrows use plain keys, while the title-bar, help, system-button, icon-circle and
                // main-menu images use keys that start with #B#.
                case ImageTarget.RibbonPageLeft:
                    return ImageStore.Instance.GetImage("arrowLeft");
                case ImageTarget.RibbonPageRight:
                    return ImageStore.Instance.GetImage("arrowRight");
                case ImageTarget.ScrollBarDown:
                    return ImageStore.Instance.GetImage("vScrollDownImage");
                case ImageTarget.ScrollBarLeft:
                    return ImageStore.Instance.GetImage("hScrollLeftImage");
                case ImageTarget.ScrollBarRight:
                    return ImageStore.Instance.GetImage("hScrollRightImage");
                case ImageTarget.ScrollBarUp:
                    return ImageStore.Instance.GetImage("vScrollUpImage");
                case ImageTarget.FastPanelRightEdge:
                    return ImageStore.Instance.GetImage("#B#formTitle_fastPanelRight");
                case ImageTarget.FastPanelInaRightEdge:
                    return ImageStore.Instance.GetImage("#B#formTitleIna_fastPanelRight");
                case ImageTarget.HelpButton:
                    return ImageStore.Instance.GetImage("#B#helpButton");
                case ImageTarget.MinimizeBtn:
                    return ImageStore.Instance.GetImage("#B#systemButtons_imgMinimize");
                case ImageTarget.MaximizeBtn:
                    return ImageStore.Instance.GetImage("#B#systemButtons_imgMaximize");
                case ImageTarget.RestoreBtn:
                    return ImageStore.Instance.GetImage("#B#systemButtons_imgRestore");
                case ImageTarget.CloseBtn:
                    return ImageStore.Instance.GetImage("#B#systemButtons_imgClose");
                case ImageTarget.IconCircle:
                    return ImageStore.Instance.GetImage("#B#iconCircle");
                case ImageTarget.IconCircleHover:
                    return ImageStore.Instance.GetImage("#B#iconCircleHover");
                case ImageTarget.RibbonMainMenuSubitemsMark:
                    return ImageStore.Instance.GetImage("#B#ribbonMainMenu_SubitemsMark");
                case ImageTarget.RibbonMainMenuOptionsBtn:
                    return ImageStore.Instance.GetImage("#B#ribbonMainMenu_OptionsImg");
                case ImageTarget.RibbonMainMenuExitBtn:
                    return ImageStore.Instance.GetImage("#B#ribbonMainMenu_closeImg");
                // An unhandled ImageTarget, such as a newly added enum member, is not mapped to
                // any fallback image but throws.
                default:
                    throw new ArgumentException("Unknown ButtonImageKind.");
            }
        }

        /// <summary>
        /// Returns a fixed color per ColorTarget. The three-argument FromArgb overload sets alpha
        /// to 255, so every color here is fully opaque.
        /// </summary>
        public override Color GetColor(ColorTarget target)
        {
            switch (target)
            {
                case ColorTarget.GalleryFrame:
                    return Color.FromArgb(172, 172, 172);
                case ColorTarget.ButtonGroupFrame:
                    return Color.FromArgb(179, 188, 191);
                case ColorTarget.GroupedButtonEdge:
                    return Color.FromArgb(151, 159, 163);
                // The two office-button frame colors are warm tones, with pushed darker than
                // hovered: 139,118,84 against 200,178,128.
                case ColorTarget.OfficeButtonFrameHov:
                    return Color.FromArgb(200, 178, 128);
                case ColorTarget.OfficeButtonFramePsh:
                    return Color.FromArgb(139, 118, 84);
                case ColorTarget.ComboBoxFrame:
                    return Color.FromArgb(137, 137, 137);
                case ColorTarget.RibbonBarFrameDark:
                    return Color.FromArgb(143, 144, 147);
                case ColorTarget.RibbonBarFrameLightDef:
                    return Color.FromArgb(231, 233, 235);
                case ColorTarget.RibbonBarFrameLightHov:
                    return Color.White;
                case ColorTarget.RibbonPageFrame:
                    return Color.FromArgb(190, 190, 190);
                // The form frame is near-black (47,47,47) while ForeColor is white, yet
                // ControlForeColor is a dark 37,37,37. Text on controls and general foreground
                // text therefore take opposite values, and changing one leaves the other as it is.
                case ColorTarget.FormFrame:
                    return Color.FromArgb(47, 47, 47);
                case ColorTarget.ForeColor:
                    return Color.White;
                case ColorTarget.ControlForeColor:
                    return Color.FromArgb(37, 37, 37);
                case ColorTarget.FormTitleBottomEdge1:
                    return Color.FromArgb(74, 74, 74);
                case ColorTarget.FormTitleBottomEdge2:
                    return Color.FromArgb(65, 65, 65);
                case ColorTarget.FormTitleText:
                    return Color.FromArgb(139, 209, 227);
                case ColorTarget.RibbonMainMenuSeparator:
                    return Color.FromArgb(197, 197, 197);
                case ColorTarget.RibbonMainMenuSeparatorLight:
                    return Color.FromArgb(245, 245, 245);
                // Active and inactive page button text take opposite values, black versus white.
                // The main-menu text is black, and bar titles are white.
                case ColorTarget.RibbonMainMenuText:
                    return Color.Black;
                case ColorTarget.RibbonBarTitleText:
                    return Color.White;
                case ColorTarget.RibbonPageButtonActiveText:
                    return Color.Black;
                case ColorTarget.RibbonPageButtonInactiveText:
                    return Color.White;
                // An unhandled ColorTarget throws rather than falling back to a default color.
                default:
                    throw new ArgumentException("Unknown LineTarget.");
            }
        }

        /// <summary>
        /// Only the main-menu frame is defined: an ImageFrame over the #B#ribbonMainMenu key with
        /// its flag set to false. Every other FrameTarget throws.
        /// </summary>
        public override Frame GetFrame(FrameTarget target)
        {
            switch (target)
            {
                case FrameTarget.RibbonMainMenuFrame: return new ImageFrame("#B#ribbonMainMenu", false);
                default: throw new ArgumentException("Unknown FrameTarget.");
            }
        }

        /// <summary>
        /// Builds per-state fills in three shapes: one built from a key pattern and then given
        /// explicit states with AddState, one built from a key alone, and one built empty and given
        /// gradient states. Each call returns a new object.
        /// </summary>
        public override StateDependentFill GetStateDependentFill(StateDependentFillTarget target)
        {
            switch (target)
            {
                case StateDependentFillTarget.GroupedButtonFill:
                    // The constructor receives a key containing a {0} slot rather than a literal
                    // image name, and the four AddState calls that follow set an image for each
                    // listed state.
                    StateDependentFill result = new StateDependentFill("groupedButtons{0}_center",
                        TilingStyle.HTileVStretch);
                    // The Default state uses the overload that takes a ready TiledImage and
                    // converts with ToGrayScale. The three states after it pass an Image plus a
                    // tiling style and convert with BlueToGray. Each key pairs with its state by
                    // the Ina/Act and Def/Hov parts of its name; for example, Selected uses
                    // groupedButtonsActDef_center.
                    result.AddState(ControlState.Default, new TiledImage(DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("groupedButtonsInaDef_center")),
                        TilingStyle.HTileVStretch));
                    result.AddState(ControlState.Hovered, DrawUtils.BlueToGray(ImageStore.Instance.GetImage("groupedButtonsInaHov_center")),
                        TilingStyle.HTileVStretch);
                    result.AddState(ControlState.Selected, DrawUtils.BlueToGray(ImageStore.Instance.GetImage("groupedButtonsActDef_center")),
                        TilingStyle.HTileVStretch);
                    // Hovered and Selected are combined with a bitwise OR into one state value.
                    // This entry covers a button that is both selected and hovered, separately
                    // from the two single-flag entries above.
                    result.AddState(ControlState.Hovered | ControlState.Selected, DrawUtils.BlueToGray(
                        ImageStore.Instance.GetImage("groupedButtonsActHov_center")), TilingStyle.HTileVStretch);
                    return result;
                // These three cases give only a key or key pattern and Stretch tiling, adding no
                // states here. The gallery and system-button keys carry #B#, and the combo-box
                // pattern does not.
                case StateDependentFillTarget.GalleryControlButton:
                    return new StateDependentFill("#B#galleryControlBtn", TilingStyle.Stretch);
                case StateDependentFillTarget.ComboBoxDropDownButton:
                    return new StateDependentFill("comboBox{0}_dropDownBtn", TilingStyle.Stretch);
                case StateDependentFillTarget.SystemButtonFill:
                    return new StateDependentFill("#B#systemButtons_bg{0}", TilingStyle.Stretch);
                case StateDependentFillTarget.RibbonBarTitle:
                    // Built with the parameterless constructor and no key, so its look comes only
                    // from the gradient states added next; only Default and Hovered are given.
                    StateDependentFill result1 = new StateDependentFill();
                    result1.AddState(ControlState.Default, new GradientBrushDescriptor(Color.FromArgb(182, 184, 184),
                        Color.FromArgb(159, 160, 160), LinearGradientMode.Vertical));
                    // A vertical gradient runs from the first color at the top to the second at
                    // the bottom. Hovered falls from 175 to 109 per channel, against 182 to 159
                    // for Default: a 66-step drop instead of 23, ending darker at the bottom.
                    result1.AddState(ControlState.Hovered,
                        new GradientBrushDescriptor(Color.FromArgb(175, 176, 176), Color.FromArgb(109, 110, 110),
                            LinearGradientMode.Vertical));
                    return result1;
                default:
                    throw new ArgumentException("Unknown StateDependentFillTarget.");
            }
        }

        /// <summary>
        /// Returns Object because the result type varies by target: a Color, an Image, an
        /// ImageFrame, a TiledImage, a RoundRectFill, or an Object array of several of these.
        /// Callers must test the runtime type before using the result.
        /// </summary>
        public override Object GetFill(FillTarget target)
        {
            switch (target)
            {
                // Scroll-bar arrows and thumbs are ImageFrames on plain keys with the flag set to
                // true, one Def/Hov key pair per part.
                case FillTarget.HScrollBarArrowDef: return new ImageFrame("hScrollDef_arrow", true);
                case FillTarget.HScrollBarArrowHov: return new ImageFrame("hScrollHov_arrow", true);

                case FillTarget.HScrollBarThumbDef: return new ImageFrame("hScrollDef_Thumb", true);
                case FillTarget.HScrollBarThumbHov: return new ImageFrame("hScrollHov_Thumb", true);

                case FillTarget.VScrollBarArrowDef: return new ImageFrame("vScrollDef_arrow", true);
                case FillTarget.VScrollBarArrowHov: return new ImageFrame("vScrollHov_arrow", true);

                case FillTarget.VScrollBarThumbDef: return new ImageFrame("vScrollDef_Thumb", true);
                case FillTarget.VScrollBarThumbHov: return new ImageFrame("vScrollHov_Thumb", true);

                // FormBackground0 is a solid light gray, while the numbered 1a to 7b variants are
                // raw images under #B# keys.
                case FillTarget.FormBackground0:
                    return Color.FromArgb(191, 191, 191);
                case FillTarget.FormBackground1a:
                    return ImageStore.Instance.GetImage("#B#FormBackground1a");
                case FillTarget.FormBackground1b:
                    return ImageStore.Instance.GetImage("#B#FormBackground1b");
                case FillTarget.FormBackground2a:
                    return ImageStore.Instance.GetImage("#B#FormBackground2a");
                case FillTarget.FormBackground2b:
                    return ImageStore.Instance.GetImage("#B#FormBackground2b");
                case FillTarget.FormBackground3a:
                    return ImageStore.Instance.GetImage("#B#FormBackground3a");
                case FillTarget.FormBackground3b:
                    return ImageStore.Instance.GetImage("#B#FormBackground3b");
                case FillTarget.FormBackground4a:
                    return ImageStore.Instance.GetImage("#B#FormBackground4a");
                case FillTarget.FormBackground4b:
                    return ImageStore.Instance.GetImage("#B#FormBackground4b");
                case FillTarget.FormBackground5a:
                    return ImageStore.Instance.GetImage("#B#FormBackground5a");
                case FillTarget.FormBackground5b:
                    return ImageStore.Instance.GetImage("#B#FormBackground5b");
                case FillTarget.FormBackground6a:
                    return ImageStore.Instance.GetImage("#B#FormBackground6a");
                case FillTarget.FormBackground6b:
                    return ImageStore.Instance.GetImage("#B#FormBackground6b");
                case FillTarget.FormBackground7a:
                    return ImageStore.Instance.GetImage("#B#FormBackground7a");
                case FillTarget.FormBackground7b:
                    return ImageStore.Instance.GetImage("#B#FormBackground7b");
                case FillTarget.RibbonFormButtonBar:
                    return ImageStore.Instance.GetImage("#B#RibbonFormButtonBar");
                case FillTarget.RibbonFormResizeHandler:
                    return ImageStore.Instance.GetImage("#B#RibbonFormResizeHandler");
                // The hovered gallery background is a flat near-white color, not an image.
                case FillTarget.GalleryBackgroundHovered:
                    return Color.FromArgb(247, 247, 247);
                // The resizing-control center is gray-converted at request time and wrapped in a
                // TiledImage with HTileVStretch. This matches the gray-converted grip image that
                // GetImage returns.
                case FillTarget.ResizingControl:
                    return new TiledImage(DrawUtils.ToGrayScale(ImageStore.Instance.GetImage("sizingControl_center")), 
                        TilingStyle.HTileVStretch);
                case FillTarget.OfficeButtonBgPsh:
                    return ImageStore.Instance.GetImage("offButtonBgPushed");
                case FillTarget.OfficeButtonBgHov:
                    return ImageStore.Instance.GetImage("offButtonBgHover");
                case FillTarget.ComboBoxBackgroundDef:
                    return Color.FromArgb(232, 232, 232);
                // The ribbon-bar title background (122,123,123) is one flat color, separate from
                // the per-state RibbonBarTitle gradients in GetStateDependentFill.
                case FillTarget.RibbonBarTitleBackground:
                    return Color.FromArgb(122, 123, 123);
                // The ribbon page background is an ImageFrame rather than a plain image, with its
                // flag true like the scroll-bar frames.
                case FillTarget.RibbonPageBackground:
                    return new ImageFrame("#B#tabPageFrm", true);
                case FillTarget.RibbonControlBackground:
                    return Color.FromArgb(83, 83, 83);
                case FillTarget.StatusBarDivider:
                    return ImageStore.Instance.GetImage("#B#StatusBarDivider");
                case FillTarget.StatusBarHandler:
                    return ImageStore.Instance.GetImage("#B#StatusBarHandler");
                case FillTarget.StatusBarLeft:
                    return ImageStore.Instance.GetImage("#B#StatusBarLeft");
                case FillTarget.StatusBarRight:
                    return ImageStore.Instance.GetImage("#B#StatusBarRight");
                case FillTarget.ScreenTipDef_bg:
                    return ImageStore.Instance.GetImage("#B#screenTipDef_bg");
                // Tab button fills are arrays of layers, listed as gradient then frame. The active
                // default and active hover arrays share the same gradient colors and frame key, so
                // the hover array differs only by the extra element at its end.
                case FillTarget.TabButtonBgActDef: 
                    return new Object[] { new GradientBrushDescriptor(Color.FromArgb(238, 239, 239), Color.FromArgb(214,  217, 223),
			            LinearGradientMode.Vertical), new ImageFrame("#B#tabButtonFrmActDef", false) };
                // The highlight gradient uses the four-argument FromArgb with alpha first. 170 of
                // 255 is about 67% opaque at the top and 230 about 90% at the bottom, so what lies
                // beneath it shows through, more so at the top.
                case FillTarget.TabButtonBgActHov: 
                    return new Object[] { new GradientBrushDescriptor(Color.FromArgb(238, 239, 239), Color.FromArgb(214, 217, 223),
			            LinearGradientMode.Vertical), new ImageFrame("#B#tabButtonFrmActDef", false),
			            new TabButtonHighlightFrame(new GradientBrushDescriptor(Color.FromArgb(170, 254, 209, 94),
			            Color.FromArgb(230, 254, 209, 94), LinearGradientMode.Vertical)) };
                // The inactive hovered tab starts with a stored image instead of a gradient,
                // followed by its own #B# frame.
                case FillTarget.TabButtonBgInaHov: 
                    return new Object[] { ImageStore.Instance.GetImage("#B#tabButtonBgInaHov"),
			            new ImageFrame("#B#tabButtonFrmInaHov", false) };

                // Title-bar and fast-panel backgrounds come in plain and Ina variants. Each is a
                // TiledImage with HTileVStretch over a #B# key.
                case FillTarget.FormTitleBg: return new TiledImage(
                    ImageStore.Instance.GetImage("#B#formTitle_titleBg"), TilingStyle.HTileVStretch);
                case FillTarget.FastPanelBg: return new TiledImage(
                    ImageStore.Instance.GetImage("#B#formTitle_fastPanelBg"), TilingStyle.HTileVStretch);
                case FillTarget.FormTitleInaBg: return new TiledImage(
                    ImageStore.Instance.GetImage("#B#formTitleIna_titleBg"), TilingStyle.HTileVStretch);
                case FillTarget.FastPanelInaBg: return new TiledImage(
                    ImageStore.Instance.GetImage("#B#formTitleIna_fastPanelBg"), TilingStyle.HTileVStretch);
                // The main-menu background, the recent-files area and the submenu title are solid
                // light colors between 233 and 250 per channel.
                case FillTarget.RibbonMainMenuBg: return Color.FromArgb(250, 250, 250);
                // The selected menu item and the menu system-button background both wrap a tiled
                // #B# image and a one-color LineFrame in a RoundRectFill with 1 as the first
                // argument. They differ in image key and in border color: 221,207,155 versus
                // 67,66,65.
                case FillTarget.SelectedMenuItem: return new RoundRectFill(1, new TiledImage(
                    ImageStore.Instance.GetImage("#B#ribbonMainMenu_activeItemBg"), TilingStyle.HTileVStretch),
                    new LineFrame(Color.FromArgb(221, 207, 155)));
                case FillTarget.RibbonMenuRecentFilesBg: return Color.FromArgb(233, 234, 238);
                case FillTarget.RibbonSubmenuTitleBg: return Color.FromArgb(235, 235, 235);
                case FillTarget.RibbonMenuSystemButtonBg: return new RoundRectFill(1, new TiledImage(
                    ImageStore.Instance.GetImage("#B#ribbonMainMenu_SystemButtonBg"), TilingStyle.HTileVStretch),
                    new LineFrame(Color.FromArgb(67, 66, 65)));
                
                // An unlisted FillTarget throws ArgumentException instead of yielding a fallback
                // fill.
                default: throw new ArgumentException("Unknown FillTarget.");
            }
        }
    }
}
