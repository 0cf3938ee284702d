/*
 * Turns stored fill settings into GDI+ brushes sized to a target rectangle. Each descriptor keeps
 * fixed settings and builds a new Brush on every GetBrush call: one color, two colors with a
 * direction, or a color list with stop positions. FillRect calls GetBrush, fills the rectangle and
 * disposes the brush. Both gradient kinds extend the brush rectangle one pixel upward first.
 */
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
    [SecuritySafeCritical]
    internal abstract class BrushDescriptor
    {
        public abstract Brush GetBrush(Rectangle rect);

        /// <summary>
        /// The brush is disposed right after filling, so every GetBrush override must return a new
        /// brush on each call rather than a cached one.
        /// </summary>
        public void FillRect(Graphics gr, Rectangle rect)
        {
            Brush brush = GetBrush(rect);
            gr.FillRectangle(brush, rect);
            brush.Dispose();
        }
    }

    internal class SolidBrushDescriptor : BrushDescriptor
    {
        public readonly Color Color;

        public SolidBrushDescriptor(Color c)
        {
            this.Color = c;
        }

        public override Brush GetBrush(Rectangle rect)
        {
            return new SolidBrush(this.Color);
        }
    }

    internal class GradientBrushDescriptor : BrushDescriptor
    {
        public readonly Color First;

        public readonly LinearGradientMode Mode;
        public readonly Color Second;

        public GradientBrushDescriptor(Color first, Color second,
          LinearGradientMode mode)
        {
            this.First = first;
            this.Second = second;
            this.Mode = mode;
        }

        public override Brush GetBrush(Rectangle originalRect)
        {
            // Example: a target of (10, 20, 100×30) becomes (10, 19, 100×31) for the brush, while
            // FillRect still fills only the original rectangle.
            Rectangle rect = new Rectangle(originalRect.Location - new Size(0, 1),
              originalRect.Size + new Size(0, 1));
            return new LinearGradientBrush(rect, this.First, this.Second,
              this.Mode);
        }
    }

    internal class MulticolorGradientBrushDescriptor : BrushDescriptor
    {
        public readonly Color[] Colors;

        public readonly LinearGradientMode Mode;
        public readonly float[] Positions;

        /// <summary>
        /// Spreads the stops evenly from 0 to 1; four colors give 0, 1/3, 2/3 and 1. The cast
        /// applies to i before dividing, so the division is in floating point. An empty array
        /// throws at Positions[0].
        /// </summary>
        public MulticolorGradientBrushDescriptor(Color[] colors,
          LinearGradientMode mode)
        {
            this.Colors = colors;
            this.Mode = mode;
            int ln = this.Colors.Length;
            this.Positions = new float[ln];
            this.Positions[0] = 0;
            this.Positions[ln - 1] = 1;
            for (int i = 1; i < ln - 1; i++)
            {
                this.Positions[i] = (float) i/(ln - 1);
            }
        }

        public MulticolorGradientBrushDescriptor(Color[] colors,
          float[] positions, LinearGradientMode mode)
        {
            this.Colors = colors;
            this.Positions = positions;
            this.Mode = mode;
        }

        public override Brush GetBrush(Rectangle originalRect)
        {
            Rectangle rect = new Rectangle(originalRect.Location - new Size(0, 1),
              originalRect.Size + new Size(0, 1));
            int ln = this.Colors.Length;
            // The two end colors passed here are replaced by the blend assigned below, which sets
            // every stop.
            LinearGradientBrush brush =
              new LinearGradientBrush(rect, this.Colors[0], this.Colors[ln - 1],
                this.Mode);
            ColorBlend b = new ColorBlend(ln);
            b.Positions = this.Positions;
            b.Colors = this.Colors;
            brush.InterpolationColors = b;
            return brush;
        }
    }
}
