/*
 * Describes a fill without holding a brush. Subclasses create a new solid or linear-gradient brush
 * on each call. FillRect fills the rectangle with that brush and disposes it right away, so
 * callers using GetBrush directly must dispose the brush themselves.
 */
using System.Security;
using System.Security.Permissions;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	abstract class BrushDescriptor
	{
		public abstract Brush GetBrush(Rectangle rect);
		public void FillRect(Graphics gr, Rectangle rect)
		{
			Brush br = GetBrush(rect);
			gr.FillRectangle(br, rect);
			br.Dispose();
		}
	}

	class SolidBrushDescriptor : BrushDescriptor
	{
		public readonly Color Color;

		public SolidBrushDescriptor(Color c)
		{
			Color = c;
		}

		public override Brush GetBrush(Rectangle rect)
		{
			return new SolidBrush(Color);
		}
	}

	class GradientBrushDescriptor : BrushDescriptor
	{
		public readonly Color First;
		public readonly LinearGradientMode Mode;
		public readonly Color Second;

		public GradientBrushDescriptor(Color first, Color second, LinearGradientMode mode)
		{
			First = first;
			Second = second;
			Mode = mode;
		}

		public override Brush GetBrush(Rectangle rect)
		{
			// The gradient is fitted to the rectangle passed in, so the same descriptor spans
			// whatever area it fills, from First to Second.
			return new LinearGradientBrush(rect, First, Second, Mode);
		}
	}
}
