/*
 * Supplies the blue look for the ribbon controls by overriding each RibbonSkin lookup with a
 * switch that turns a target enum value into a drawing resource. Images come from the shared
 * ImageStore singleton by string key. Colors are fixed RGB values. Frames, tiled images and fills
 * are built as new objects on every call. GetFill returns plain object, so its callers must tell a
 * Color, Image, ImageFrame, TiledImage, RoundRectFill or object array apart. Each method throws
 * ArgumentException for any target it does not list, so a new enum member needs a matching case
 * here.
 */
using System;
using System.Drawing;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Lists
{
	internal class BlueRibbonSkin: RibbonSkin
	{
		/// <summary>
		/// Every case fetches an Image from ImageStore.Instance by a fixed key, so a renamed or
		/// missing key surfaces at the store, not in this switch. For example,
		/// ImageTarget.GalleryDown looks up "arrowDown".
		/// </summary>
		public override Image GetImage(ImageTarget target)
		{
			switch( target )
			{
				case ImageTarget.GalleryDown: return ImageStore.Instance.GetImage("arrowDown");
				case ImageTarget.GalleryDropDown: return ImageStore.Instance.GetImage("arrowDropDown");
				case ImageTarget.GalleryUp: return ImageStore.Instance.GetImage("arrowUp");
				case ImageTarget.MenuButtonDropDown: return ImageStore.Instance.GetImage("dropdownMarkImg");
				case ImageTarget.ResizingControlGrip: return ImageStore.Instance.GetImage("sizingControl_Right");
				case ImageTarget.RibbonBarDialogLauncher: return ImageStore.Instance.GetImage("dlgLauncherImg");
				// The page scroll arrows use the same plain arrow key family (arrowLeft,
				// arrowRight) as the gallery arrows above, so changing one of those images changes
				// every target that uses it.
				case ImageTarget.RibbonPageLeft: return ImageStore.Instance.GetImage("arrowLeft");
				case ImageTarget.RibbonPageRight: return ImageStore.Instance.GetImage("arrowRight");
				// Scroll bar keys carry a v or h prefix for the bar's orientation, matching the
				// hScroll and vScroll frame keys used in GetFill.
				case ImageTarget.ScrollBarDown:return ImageStore.Instance.GetImage("vScrollDownImage");
				case ImageTarget.ScrollBarLeft:return ImageStore.Instance.GetImage("hScrollLeftImage");
				case ImageTarget.ScrollBarRight:return ImageStore.Instance.GetImage("hScrollRightImage");
				case ImageTarget.ScrollBarUp:return ImageStore.Instance.GetImage("vScrollUpImage");
				case ImageTarget.FastPanelRightEdge:return ImageStore.Instance.GetImage("formTitle_fastPanelRight");
				// This differs from FastPanelRightEdge only by the formTitleIna_ key prefix, the
				// same pairing GetFill uses for FormTitleInaBg and FastPanelInaBg.
				case ImageTarget.FastPanelInaRightEdge:return ImageStore.Instance.GetImage("formTitleIna_fastPanelRight");
				case ImageTarget.HelpButton:return ImageStore.Instance.GetImage("helpButton");
				case ImageTarget.MinimizeBtn:return ImageStore.Instance.GetImage("systemButtons_imgMinimize");
				case ImageTarget.MaximizeBtn:return ImageStore.Instance.GetImage("systemButtons_imgMaximize");
				case ImageTarget.RestoreBtn:return ImageStore.Instance.GetImage("systemButtons_imgRestore");
				case ImageTarget.CloseBtn:return ImageStore.Instance.GetImage("systemButtons_imgClose");
				case ImageTarget.IconCircle:return ImageStore.Instance.GetImage("iconCircle");
				case ImageTarget.IconCircleHover:return ImageStore.Instance.GetImage("iconCircleHover");
				case ImageTarget.RibbonMainMenuSubitemsMark:return ImageStore.Instance.GetImage("ribbonMainMenu_SubitemsMark");
				case ImageTarget.RibbonMainMenuOptionsBtn:return ImageStore.Instance.GetImage("ribbonMainMenu_OptionsImg");
				case ImageTarget.RibbonMainMenuExitBtn:return ImageStore.Instance.GetImage("ribbonMainMenu_closeImg");

				default:
					// An unlisted target fails at once with an exception rather than handing back
					// a null image.
					throw new ArgumentException("Unknown ButtonImageKind.");
			}
		}

		/// <summary>
		/// Each case builds a Color value, and three-argument FromArgb gives it full alpha of 255,
		/// so none of these colors is translucent.
		/// </summary>
		public override Color GetColor(ColorTarget target)
		{
			switch( target )
			{
				case ColorTarget.GalleryFrame: return Color.FromArgb(185, 208, 237);
				case ColorTarget.ButtonGroupFrame: return Color.FromArgb(190, 212, 237);
				case ColorTarget.GroupedButtonEdge: return Color.FromArgb(148, 178, 217);
				case ColorTarget.OfficeButtonFrameHov: return Color.FromArgb(215, 181, 100);
				case ColorTarget.OfficeButtonFramePsh: return Color.FromArgb(142, 129, 101);
				case ColorTarget.ComboBoxFrame: return Color.FromArgb(171, 193, 222);
				case ColorTarget.RibbonBarFrameDark: return Color.FromArgb(145, 184, 217);
				case ColorTarget.RibbonBarFrameLightDef: return Color.FromArgb(234, 241, 249);
				case ColorTarget.RibbonBarFrameLightHov: return Color.White;
				case ColorTarget.RibbonPageFrame: return Color.FromArgb(141, 178, 227);
				case ColorTarget.FormFrame: return Color.FromArgb(59, 90, 130);
				// ForeColor and ControlForeColor fall through to one return, so editing this color
				// changes both targets.
				case ColorTarget.ForeColor:
				case ColorTarget.ControlForeColor:
					return Color.FromArgb(29, 29, 130);
				case ColorTarget.FormTitleBottomEdge1: return Color.FromArgb(176, 207, 247);
				case ColorTarget.FormTitleBottomEdge2: return Color.FromArgb(220, 232, 249);

				case ColorTarget.FormTitleText: return Color.FromArgb(121, 106, 184);
				case ColorTarget.RibbonMainMenuSeparator: return Color.FromArgb(197, 197, 197);
				case ColorTarget.RibbonMainMenuSeparatorLight: return Color.FromArgb(245, 245, 245);
				case ColorTarget.RibbonMainMenuText: return Color.FromArgb(0, 21, 110);
				// These three text targets all return Black but keep separate cases, so any one of
				// them can be changed without touching the others.
				case ColorTarget.RibbonBarTitleText:return Color.Black;
				case ColorTarget.RibbonPageButtonActiveText:return Color.Black;
				case ColorTarget.RibbonPageButtonInactiveText:return Color.Black;

				default:
					// Any ColorTarget not listed above ends here and throws.
					throw new ArgumentException("Unknown LineTarget.");
			}

		}

		/// <summary>
		/// Only RibbonMainMenuFrame is handled, and every other FrameTarget throws. The frame is
		/// created with false as its second argument, while the scroll bar and page frames in
		/// GetFill pass true.
		/// </summary>
		public override Frame GetFrame(FrameTarget target)
		{
			switch( target )
			{
				case FrameTarget.RibbonMainMenuFrame: return new ImageFrame("ribbonMainMenu", false);

				default:
					throw new ArgumentException("Unknown FrameTarget.");
			}

		}

		/// <summary>
		/// Each case pairs an image key with a TilingStyle, except RibbonBarTitle, which is built
		/// from colors. Keys such as groupedButtons{0}_center carry a {0} placeholder, while
		/// galleryControlBtn has none.
		/// </summary>
		public override StateDependentFill GetStateDependentFill(StateDependentFillTarget target)
		{
			switch( target )
			{
				case StateDependentFillTarget.GroupedButtonFill:
					// HTileVStretch is used here, whereas the other image-based fills in this
					// method use Stretch.
					return new StateDependentFill("groupedButtons{0}_center", TilingStyle.HTileVStretch);

				case StateDependentFillTarget.GalleryControlButton:
					return new StateDependentFill("galleryControlBtn", TilingStyle.Stretch);

				case StateDependentFillTarget.ComboBoxDropDownButton:
					return new StateDependentFill(
						"comboBox{0}_dropDownBtn", TilingStyle.Stretch);

				case StateDependentFillTarget.SystemButtonFill:
					return new StateDependentFill("systemButtons_bg{0}", TilingStyle.Stretch);

				// The braces give the local result its own scope, so this case can declare a
				// variable inside the switch.
				case StateDependentFillTarget.RibbonBarTitle:
				{
					// This fill is built with the parameterless constructor, and only the Default
					// and Hovered states get a color.
					StateDependentFill result = new StateDependentFill();
					result.AddState(ControlState.Default, Color.FromArgb(194, 219, 241));
					result.AddState(ControlState.Hovered, Color.FromArgb(213, 230, 245));
					return result;
				}

				default:
					throw new ArgumentException("Unknown StateDependentFillTarget.");
			}
		}

		/// <summary>
		/// The return type is object because the cases yield different kinds of values: ImageFrame,
		/// Color, Image, TiledImage, RoundRectFill or an object array.
		/// </summary>
		public override object GetFill(FillTarget target)
		{
			switch( target )
			{
				// Scroll bar frame keys combine orientation (h or v), state (Def or Hov) and the
				// part (arrow or Thumb). For example, VScrollBarThumbHov maps to
				// "vScrollHov_Thumb".
				case FillTarget.HScrollBarArrowDef: return new ImageFrame("hScrollDef_arrow", true);
				case FillTarget.HScrollBarArrowHov: return new ImageFrame("hScrollHov_arrow", true);
				case FillTarget.HScrollBarThumbDef: return new ImageFrame("hScrollDef_Thumb", true);
				case FillTarget.HScrollBarThumbHov: return new ImageFrame("hScrollHov_Thumb", true);
				case FillTarget.VScrollBarArrowDef: return new ImageFrame("vScrollDef_arrow", true);
				case FillTarget.VScrollBarArrowHov: return new ImageFrame("vScrollHov_arrow", true);
				case FillTarget.VScrollBarThumbDef: return new ImageFrame("vScrollDef_Thumb", true);
				case FillTarget.VScrollBarThumbHov: return new ImageFrame("vScrollHov_Thumb", true);

				// FormBackground0 is a solid color, while 1a through 7b are images whose keys are
				// spelled exactly like their enum names.
				case FillTarget.FormBackground0: return Color.FromArgb(191, 219, 255);
				case FillTarget.FormBackground1a: return ImageStore.Instance.GetImage("FormBackground1a");
				case FillTarget.FormBackground1b: return ImageStore.Instance.GetImage("FormBackground1b");
				case FillTarget.FormBackground2a: return ImageStore.Instance.GetImage("FormBackground2a");
				case FillTarget.FormBackground2b: return ImageStore.Instance.GetImage("FormBackground2b");
				case FillTarget.FormBackground3a: return ImageStore.Instance.GetImage("FormBackground3a");
				case FillTarget.FormBackground3b: return ImageStore.Instance.GetImage("FormBackground3b");
				case FillTarget.FormBackground4a: return ImageStore.Instance.GetImage("FormBackground4a");
				case FillTarget.FormBackground4b: return ImageStore.Instance.GetImage("FormBackground4b");
				case FillTarget.FormBackground5a: return ImageStore.Instance.GetImage("FormBackground5a");
				case FillTarget.FormBackground5b: return ImageStore.Instance.GetImage("FormBackground5b");
				case FillTarget.FormBackground6a: return ImageStore.Instance.GetImage("FormBackground6a"); 
				case FillTarget.FormBackground6b: return ImageStore.Instance.GetImage("FormBackground6b"); 
				case FillTarget.FormBackground7a: return ImageStore.Instance.GetImage("FormBackground7a");
				case FillTarget.FormBackground7b: return ImageStore.Instance.GetImage("FormBackground7b");

				case FillTarget.RibbonFormButtonBar: return ImageStore.Instance.GetImage("RibbonFormButtonBar");

				case FillTarget.RibbonFormResizeHandler: return ImageStore.Instance.GetImage("RibbonFormResizeHandler");
				case FillTarget.GalleryBackgroundHovered: return Color.FromArgb(236, 243, 251);
				// The sizing grip center image is wrapped in a TiledImage with HTileVStretch, the
				// same style used for the form title and fast panel backgrounds.
				case FillTarget.ResizingControl: return new TiledImage(ImageStore.Instance.GetImage("sizingControl_center"), TilingStyle.HTileVStretch);
				case FillTarget.OfficeButtonBgPsh: return ImageStore.Instance.GetImage("offButtonBgPushed");
				case FillTarget.OfficeButtonBgHov: return ImageStore.Instance.GetImage("offButtonBgHover");
				case FillTarget.ComboBoxBackgroundDef: return Color.FromArgb(234, 242, 251);
				case FillTarget.RibbonBarTitleBackground: return Color.FromArgb(194, 219, 242);

				case FillTarget.RibbonPageBackground: return new ImageFrame("tabPageFrm", true);
				case FillTarget.RibbonControlBackground: return Color.FromArgb(191, 219, 255);
				case FillTarget.StatusBarDivider: return ImageStore.Instance.GetImage("StatusBarDivider");
				case FillTarget.StatusBarHandler: return ImageStore.Instance.GetImage("StatusBarHandler");
				case FillTarget.StatusBarLeft: return ImageStore.Instance.GetImage("StatusBarLeft");
				case FillTarget.StatusBarRight: return ImageStore.Instance.GetImage("StatusBarRight");
				case FillTarget.ScreenTipDef_bg: return ImageStore.Instance.GetImage("screenTipDef_bg");
				// This returns an array of two fill parts: a vertical gradient between two fixed
				// colors, followed by a frame image.
				case FillTarget.TabButtonBgActDef:
					return new object[]{
							   new GradientBrushDescriptor(Color.FromArgb(239, 246, 254),Color.FromArgb(227, 236, 247), System.Drawing.Drawing2D.LinearGradientMode.Vertical),
							   new ImageFrame("tabButtonFrmActDef", false) };

				// This array repeats both entries of TabButtonBgActDef unchanged and adds a
				// highlight frame, so edits to the active-default tab must be copied here to keep
				// the two states in step. The four-argument FromArgb puts alpha first, so the
				// highlight runs from alpha 120 to alpha 180 over the same RGB.
				case FillTarget.TabButtonBgActHov:
					return new object[]{
							   new GradientBrushDescriptor(Color.FromArgb(239, 246, 254),Color.FromArgb(227, 236, 247), System.Drawing.Drawing2D.LinearGradientMode.Vertical),
							   new ImageFrame("tabButtonFrmActDef", false),
							   new TabButtonHighlightFrame(new GradientBrushDescriptor(Color.FromArgb(120, 254, 209, 94), Color.FromArgb(180, 254, 209, 94), System.Drawing.Drawing2D.LinearGradientMode.Vertical)) };


				// The inactive-hover tab uses a stored background image as its first part in place
				// of a gradient, and its own frame key.
				case FillTarget.TabButtonBgInaHov:
					return new object[]{
							   ImageStore.Instance.GetImage("tabButtonBgInaHov"),
							   new ImageFrame("tabButtonFrmInaHov", false) };

				// The title and fast panel backgrounds each come in a plain and an Ina pair. The
				// pairs differ only by the formTitle_ versus formTitleIna_ key prefix, and all
				// four use HTileVStretch.
				case FillTarget.FormTitleBg: return new TiledImage(ImageStore.Instance.GetImage("formTitle_titleBg"), TilingStyle.HTileVStretch);



				case FillTarget.FastPanelBg: return new TiledImage(ImageStore.Instance.GetImage("formTitle_fastPanelBg"), TilingStyle.HTileVStretch);
				case FillTarget.FormTitleInaBg: return new TiledImage(ImageStore.Instance.GetImage("formTitleIna_titleBg"), TilingStyle.HTileVStretch);
				case FillTarget.FastPanelInaBg: return new TiledImage(ImageStore.Instance.GetImage("formTitleIna_fastPanelBg"), TilingStyle.HTileVStretch);

				case FillTarget.RibbonMainMenuBg: return Color.FromArgb(250, 250, 250);
				// A RoundRectFill combines its leading numeric argument with a tiled image and a
				// line frame. RibbonMenuSystemButtonBg below has the same shape and differs only
				// in its image key and line color.
				case FillTarget.SelectedMenuItem: return new SolroRa.EntrySet.Common.RoundRectFill(1, new TiledImage(ImageStore.Instance.GetImage("ribbonMainMenu_activeItemBg"), TilingStyle.HTileVStretch), new LineFrame(Color.FromArgb(209, 190, 139)));
				case FillTarget.RibbonMenuRecentFilesBg: return Color.FromArgb(233, 234, 238);
				case FillTarget.RibbonSubmenuTitleBg: return Color.FromArgb(221, 231, 238);
				case FillTarget.RibbonMenuSystemButtonBg: return new SolroRa.EntrySet.Common.RoundRectFill(1, new TiledImage(ImageStore.Instance.GetImage("ribbonMainMenu_SystemButtonBg"), TilingStyle.HTileVStretch), new LineFrame(Color.FromArgb(119, 147, 185)));

				default:
					// Any FillTarget not listed above throws, including targets a caller might
					// expect to have a default fill.
					throw new ArgumentException("Unknown FillTarget.");
			}

		}

	}
}
