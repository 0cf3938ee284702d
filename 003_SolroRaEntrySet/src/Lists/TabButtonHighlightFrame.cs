/*
 * Draws a round-capped 2.5-pixel outline down the left, across the top and down the right of a tab
 * button, leaving the bottom open, with a brush built for the whole rectangle.
 */
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Security;
using System.Windows.Forms;
using SolroRa.EntrySet.Design;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	internal class TabButtonHighlightFrame : Frame
	{
		public readonly BrushDescriptor Brush;


		public TabButtonHighlightFrame(BrushDescriptor brush)
		{
			Brush = brush;
		}


		public override Padding Border
		{
			get { return new Padding(3, 4, 4, 0); }
		}


		public override void Draw(Graphics gr, Rectangle rect)
		{
			Rectangle original = rect;
			// The inset and one-unit end gaps keep the thick capped lines inside rect; for
			// 0,0,20,10 the sides run at x 2 and x 17.
			rect.Inflate(-2, -1);
			rect.Width--;
			int delta = 1;


			Brush br = Brush.GetBrush(original);
			var pen = new Pen(br, 2.5f) {StartCap = LineCap.Round, EndCap = LineCap.Round};

			gr.DrawLine(pen, rect.Left, rect.Bottom - delta, rect.Left, rect.Top + delta);
			gr.DrawLine(pen, rect.Left + delta, rect.Top, rect.Right - delta, rect.Top);
			gr.DrawLine(pen, rect.Right, rect.Bottom - delta, rect.Right, rect.Top + delta);

			pen.Dispose();
			br.Dispose();
		}
	}
}
