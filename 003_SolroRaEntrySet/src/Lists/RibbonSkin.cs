using System.Drawing;

namespace SolroRa.EntrySet.Lists
{
	/// <summary>The look VisualManager reads: one image, colour, frame or fill per target.</summary>
	internal abstract class RibbonSkin
	{
		public abstract Image GetImage(ImageTarget target);
		public abstract Color GetColor(ColorTarget target);
		public abstract Frame GetFrame(FrameTarget target);
		public abstract StateDependentFill GetStateDependentFill(StateDependentFillTarget target);
		public abstract object GetFill(FillTarget target);
	}
}
