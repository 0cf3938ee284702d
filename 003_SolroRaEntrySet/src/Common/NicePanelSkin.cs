using System;
using System.Drawing;
using SolroRa.EntrySet.Lists;

namespace SolroRa.EntrySet.Common
{
	/// <summary>The look of the panels and popups of this namespace, read through VisualManager.</summary>
	internal abstract class NicePanelSkin
	{
		public abstract Image GetImage(ImageTarget target);
		public abstract Color GetColor(ColorTarget target);
		public abstract Frame GetFrame(FrameTarget target);
		public abstract StateDependentFill GetStateDependentFill(StateDependentFillTarget target);
		public abstract object GetFill(FillTarget target);
	}

	/// <summary>Blue panel skin: the same images and colours as the blue ribbon skin for the targets both know.</summary>
	internal class BlueNicePanelSkin : NicePanelSkin
	{
		public override Image GetImage(ImageTarget target)
		{
			switch (target)
			{
				case ImageTarget.HelpButton: return ImageStore.Instance.GetImage("helpButton");
				case ImageTarget.MinimizeBtn: return ImageStore.Instance.GetImage("systemButtons_imgMinimize");
				case ImageTarget.MaximizeBtn: return ImageStore.Instance.GetImage("systemButtons_imgMaximize");
				case ImageTarget.RestoreBtn: return ImageStore.Instance.GetImage("systemButtons_imgRestore");
				case ImageTarget.CloseBtn: return ImageStore.Instance.GetImage("systemButtons_imgClose");
				case ImageTarget.ResizingControlGrip: return ImageStore.Instance.GetImage("sizingControl_Right");
				default: throw new ArgumentException("Unknown ImageTarget.");
			}
		}

		public override Color GetColor(ColorTarget target)
		{
			switch (target)
			{
				case ColorTarget.FormFrame: return Color.FromArgb(59, 90, 130);
				case ColorTarget.ForeColor: return Color.FromArgb(29, 29, 130);
				case ColorTarget.FormTitleBottomEdge1: return Color.FromArgb(176, 207, 247);
				case ColorTarget.FormTitleBottomEdge2: return Color.FromArgb(220, 232, 249);
				case ColorTarget.FormTitleText: return Color.FromArgb(121, 106, 184);
				case ColorTarget.OfficeButtonFrameHov: return Color.FromArgb(215, 181, 100);
				case ColorTarget.OfficeButtonFramePsh: return Color.FromArgb(142, 129, 101);
				default: throw new ArgumentException("Unknown ColorTarget.");
			}
		}

		public override Frame GetFrame(FrameTarget target)
		{
			if (target == FrameTarget.RibbonMainMenuFrame) return new ImageFrame("ribbonMainMenu", false);
			throw new ArgumentException("Unknown FrameTarget.");
		}

		public override StateDependentFill GetStateDependentFill(StateDependentFillTarget target)
		{
			if (target != StateDependentFillTarget.SystemButtonFill) throw new ArgumentException("Unknown StateDependentFillTarget.");
			var fill = new StateDependentFill();
			foreach (ControlState cs in new[] { ControlState.Default, ControlState.Hovered, ControlState.Pushed })
				fill.AddState(cs, ImageStore.Instance.GetImageByState("systemButtons_bg{0}", cs), Lists.TilingStyle.Stretch);
			return fill;
		}

		public override object GetFill(FillTarget target)
		{
			switch (target)
			{
				case FillTarget.FormTitleBg: return new TiledImage(ImageStore.Instance.GetImage("formTitle_titleBg"), Lists.TilingStyle.HTileVStretch);
				case FillTarget.OfficeButtonBgHov: return ImageStore.Instance.GetImage("offButtonBgHover");
				case FillTarget.OfficeButtonBgPsh: return ImageStore.Instance.GetImage("offButtonBgPushed");
				case FillTarget.FormBackground0: return Color.FromArgb(191, 219, 255);
				case FillTarget.ResizingControl: return new TiledImage(ImageStore.Instance.GetImage("sizingControl_center"), Lists.TilingStyle.HTileVStretch);
				// The status bar parts and the other background steps are images named as the target.
				default: return ImageStore.Instance.GetImage(target.ToString());
			}
		}
	}
}
