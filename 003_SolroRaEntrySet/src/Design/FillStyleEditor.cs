/*
 * A design-time UITypeEditor that paints a small preview swatch of a FillStyle value in a property
 * grid. GetPaintValueSupported returns true, so the grid calls PaintValue with a bounds rectangle
 * and a Graphics. PaintValue casts the value to FillStyle and picks a drawing routine: three
 * multi-band styles are drawn first and return early, and the other styles fall through to one
 * brush over the whole bounds. Only fixed gray, white and black colours are used, so the swatch
 * shows the shape of the fill, not a control's real colours.
 */
using System;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Design
{
	[
	ToolboxItem(false),
	DesignTimeVisible(false),
	Serializable()
	]
	internal class FillStyleEditor : UITypeEditor
	{
		/// <summary>
		/// Returns true for any context, so every FillStyle value gets a swatch.
		/// </summary>
		public override bool GetPaintValueSupported(System.ComponentModel.ITypeDescriptorContext context)
		{
			return true;
		}

		public override void PaintValue(PaintValueEventArgs pe)
		{
			// The cast assumes the grid passes a FillStyle; a value of another type throws
			// InvalidCastException.
			FillStyle fillStyle = (FillStyle) pe.Value;
			Brush brWhite;

			// this first one is special, because it really isn't a fillstyle. It actually uses and paints three different brushes.
			if (fillStyle == FillStyle.VistaFading)
			{
				Brush b1 = null, b2 = null, b3 = null;

				// With bounds height 20, b1 covers rows Top..Top+9, b2 starts at Top+9 with height
				// 11, and b3 starts at Top+13 with height 6.
				b1 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top, pe.Bounds.Width, pe.Bounds.Height / 2),
					Color.Gray, Color.White,
					LinearGradientMode.Vertical);

				b2 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) - 1, pe.Bounds.Width, (pe.Bounds.Height / 2)  + 1),
					Color.White, Color.Gray,
					LinearGradientMode.Vertical);

				// b3 uses alpha 150 and two shades made by passing factors 0.8 and 1.2 to
				// ColorManager.ModifyBrightness, so it partly shows b2 beneath it.
				b3 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) + 3, pe.Bounds.Width, (pe.Bounds.Height / 2) - 4),
					Color.FromArgb(150, ColorManager.ModifyBrightness(Color.Gray, 0.8)), Color.FromArgb(150, ColorManager.ModifyBrightness(Color.Gray, 1.2)),
					LinearGradientMode.Vertical);

				// Drawing order matters: b2 overwrites the row shared with b1, and b3 is painted
				// last over part of b2.
				pe.Graphics.FillRectangle(b1, pe.Bounds.Left, pe.Bounds.Top, pe.Bounds.Width, pe.Bounds.Height / 2);
				pe.Graphics.FillRectangle(b2, pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) - 1, pe.Bounds.Width, (pe.Bounds.Height / 2) + 1);
				pe.Graphics.FillRectangle(b3, pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) + 3, pe.Bounds.Width, (pe.Bounds.Height / 2) - 4);

				b1.Dispose();
				b2.Dispose();
				b3.Dispose();

				return;
			}

			// A three-band style: a top half, a bottom half, and a band drawn over the bottom
			// half.
			if (fillStyle == FillStyle.VerticalFading3)
			{
				Brush b4 = null, b5 = null, b6 = null;
				Color c1 = Color.White;
				Color c2 = c1, c3 = Color.Gray, c4 = Color.FromArgb(175, c3);
				Blend blend;

				// c3 is always Color.Gray here, so every call takes the same branch; the branches
				// differ only in c4's alpha (196, 210 or 235), and each sets c2 to white.
				if (ColorManager.RGB_to_HLS(c3).L > 0.7)
				{
					c2 = c1;
					c4 = Color.FromArgb(196, c3);
				}
				else if ((ColorManager.RGB_to_HLS(c3).L > 0.5) && (ColorManager.RGB_to_HLS(c3).L <= 0.7))
				{
					c2 = c1;
					c4 = Color.FromArgb(210, c3);
				}
				else
				{
					c2 = c1;
					c4 = Color.FromArgb(235, c3);
				}

				// left column, middle
				b4 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top, pe.Bounds.Width + 2, pe.Bounds.Height / 2 + 1),
											 c2, c4, LinearGradientMode.Vertical);

				// Blend maps position to mix: at 30% down the gradient is already 73% of the way
				// from c2 to c4, and at 95% it is 95% of the way.
				blend = new Blend();
				blend.Factors = new float[4] { 0.0F, 0.73F, 0.95F, 1.0F };
				blend.Positions = new float[4] { 0.0F, 0.30F, 0.95F, 1.0F };
				((LinearGradientBrush) b4).Blend = blend;

				// b5 runs the other way, c4 back to white, starting 2 rows above the middle.
				b5 = new LinearGradientBrush(
					new Rectangle(pe.Bounds.Left,
								  pe.Bounds.Top + (pe.Bounds.Height /2) - 2,
								  pe.Bounds.Width + 2,
								  pe.Bounds.Height/2 + 4),
					c4, c2,
					LinearGradientMode.Vertical);

				// b6 runs from gray to white, but its blend holds the mix at 3% by 30% and 5% by
				// 75%, so it stays nearly gray until the last quarter.
				b6 = new LinearGradientBrush(
					new Rectangle(pe.Bounds.Left,
								  pe.Bounds.Top + (pe.Bounds.Height /2) - 3,
								  pe.Bounds.Width + 2,
								  pe.Bounds.Height/2 + 5),
					c3, c2,
					LinearGradientMode.Vertical);

				// Reusing the variable is fine because b4 was already given its own Blend object.
				blend = new Blend();
				blend.Factors = new float[4] { 0.0F, 0.03F, 0.05F, 1.0F };
				blend.Positions = new float[4] { 0.0F, 0.30F, 0.75F, 1.0F };
				((LinearGradientBrush) b6).Blend = blend;

				// this is done to give it a slightly curved right edge
				GraphicsPath gp;
				Region reg;

				// Consecutive AddLine calls are joined, so the step from (Right-1, Top) to (Right,
				// Top+1) becomes a one-pixel diagonal, and CloseFigure joins the middle-left point
				// back to (Left+1, Top).
				gp = new GraphicsPath();
				gp.StartFigure();
				gp.AddLine(new Point(pe.Bounds.Left + 1, pe.Bounds.Top), new Point(
					pe.Bounds.Left + pe.Bounds.Width - 1, pe.Bounds.Top));
				gp.AddLine(new Point(pe.Bounds.Left + pe.Bounds.Width,pe.Bounds.Top + 1),
					new Point(pe.Bounds.Left + pe.Bounds.Width, pe.Bounds.Top + pe.Bounds.Height / 2));
				gp.AddLine(new Point(pe.Bounds.Left + pe.Bounds.Width, pe.Bounds.Top + pe.Bounds.Height / 2),
					new Point(pe.Bounds.Left, pe.Bounds.Top + pe.Bounds.Height / 2));
				gp.CloseFigure();
				reg = new Region(gp);
				// Only the top half is filled, through the path's region rather than the brush
				// rectangle.
				pe.Graphics.FillRegion(b4, reg);

				// this is done to give it a slightly curved left edge
				gp = new GraphicsPath();
				gp.StartFigure();
				gp.AddLine(new Point(pe.Bounds.Left, pe.Bounds.Top + pe.Bounds.Height / 2),
						   new Point(pe.Bounds.Left + pe.Bounds.Width, pe.Bounds.Top + pe.Bounds.Height / 2));
				gp.AddLine(new Point(pe.Bounds.Left + pe.Bounds.Width, pe.Bounds.Top + pe.Bounds.Height / 2),
						   new Point(pe.Bounds.Left + pe.Bounds.Width,pe.Bounds.Top + pe.Bounds.Height - 1));
				gp.AddLine(new Point(pe.Bounds.Left + pe.Bounds.Width - 1, pe.Bounds.Top + pe.Bounds.Height),
						   new Point(pe.Bounds.Left + 1, pe.Bounds.Top + pe.Bounds.Height));
				gp.CloseFigure();
				reg = new Region(gp);
				pe.Graphics.FillRegion(b5, reg);

				// the line in the middle
				SmoothingMode oldMode = pe.Graphics.SmoothingMode;
				pe.Graphics.SmoothingMode = SmoothingMode.HighQuality;
				// Inset one pixel on each side; for height 20 this band covers rows Top+10 to
				// Top+17 over b5.
				pe.Graphics.FillRectangle(b6, pe.Bounds.Left + 1, pe.Bounds.Top + pe.Bounds.Height / 2,
										  pe.Bounds.Width - 2, pe.Bounds.Height / 2 - 2);
				pe.Graphics.SmoothingMode = oldMode;


				b4.Dispose();
				b5.Dispose();
				b6.Dispose();

				return;
			}

			// The same two gradients as the first two bands of VistaFading, without the
			// translucent b3 overlay.
			if (fillStyle == FillStyle.VerticalFading2)
			{
				Brush b1 = null, b2 = null;

				b1 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top, pe.Bounds.Width, pe.Bounds.Height / 2),
					Color.Gray, Color.White,
					LinearGradientMode.Vertical);

				b2 = new LinearGradientBrush(new Rectangle(pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) - 1, pe.Bounds.Width, (pe.Bounds.Height / 2) + 1),
					Color.White, Color.Gray,
					LinearGradientMode.Vertical);

				pe.Graphics.FillRectangle(b1, pe.Bounds.Left, pe.Bounds.Top, pe.Bounds.Width, pe.Bounds.Height / 2);
				pe.Graphics.FillRectangle(b2, pe.Bounds.Left, pe.Bounds.Top + (pe.Bounds.Height / 2) - 1, pe.Bounds.Width, (pe.Bounds.Height / 2) + 1);

				b1.Dispose();
				b2.Dispose();

				return;
			}

			// Remaining styles use one brush: plain white for Solid, otherwise a black-to-white
			// gradient in the named direction.
			brWhite = null;

			if (fillStyle == FillStyle.Solid)
			{
				brWhite = new SolidBrush(Color.White);
			}
			else if (fillStyle == FillStyle.DiagonalBackward)
			{
				brWhite = new LinearGradientBrush(pe.Bounds, Color.Black, Color.White, LinearGradientMode.BackwardDiagonal);
			}
			else if (fillStyle == FillStyle.DiagonalForward)
			{
				brWhite = new LinearGradientBrush(pe.Bounds, Color.Black, Color.White, LinearGradientMode.ForwardDiagonal);
			}
			else if (fillStyle == FillStyle.HorizontalFading)
			{
				brWhite = new LinearGradientBrush(pe.Bounds, Color.Black, Color.White, LinearGradientMode.Horizontal);
			}
			else if (fillStyle == FillStyle.VerticalFading)
			{
				brWhite = new LinearGradientBrush(pe.Bounds, Color.Black, Color.White, LinearGradientMode.Vertical);
			}

			// The whole bounds is filled in one call, then the brush is disposed.
			pe.Graphics.FillRectangle(brWhite, pe.Bounds);

			brWhite.Dispose();
		}
	}
}
