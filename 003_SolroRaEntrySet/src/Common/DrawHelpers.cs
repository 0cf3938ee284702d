using System.Drawing;
using System.Drawing.Drawing2D;

namespace SolroRa.EntrySet.Common
{
	internal class RoundRectUtils
	{
		static readonly RoundRectUtils s_instance = new RoundRectUtils();
		public static RoundRectUtils GetInstance() { return s_instance; }

		/// <summary>A rectangle whose corners are cut by arcs of the given radius.</summary>
		public Region GetRoundRectRegion(Rectangle r, int radius)
		{
			using (var path = new GraphicsPath())
			{
				int d = radius * 2;
				if (d <= 0) path.AddRectangle(r);
				else
				{
					path.AddArc(r.Left, r.Top, d, d, 180, 90);
					path.AddArc(r.Right - d, r.Top, d, d, 270, 90);
					path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
					path.AddArc(r.Left, r.Bottom - d, d, d, 90, 90);
					path.CloseFigure();
				}
				return new Region(path);
			}
		}
	}

	internal class CharacterFormat
	{
		public readonly Font Font;
		public readonly Brush Brush;
		public CharacterFormat(Font font, Brush brush) { Font = font; Brush = brush; }
	}

	internal class ParagraphFormat
	{
		public readonly ParagraphAlignment Alignment;
		public readonly ParagraphVerticalAlignment VerticalAlignment;
		public readonly bool WordWrap, LineLimit;
		public readonly StringTrimming Trimming;
		public readonly Brush BackBrush;

		public ParagraphFormat(ParagraphAlignment alignment, ParagraphVerticalAlignment verticalAlignment, bool wordWrap, bool lineLimit, StringTrimming trimming, Brush backBrush)
		{
			Alignment = alignment; VerticalAlignment = verticalAlignment; WordWrap = wordWrap; LineLimit = lineLimit; Trimming = trimming; BackBrush = backBrush;
		}
	}

	internal class StringDrawUtils
	{
		static readonly StringDrawUtils s_instance = new StringDrawUtils();
		public static StringDrawUtils GetInstance() { return s_instance; }

		/// <summary>A graphics object for measuring and for region handles when no control is at hand.</summary>
		public readonly Graphics DummyGraphics = Graphics.FromImage(new Bitmap(1, 1));

		public void DrawStringInRectangle(Graphics gr, string text, Rectangle rect, CharacterFormat cf, ParagraphFormat pf)
		{
			if (pf.BackBrush != null) gr.FillRectangle(pf.BackBrush, rect);
			using (var sf = new StringFormat())
			{
				sf.Alignment = pf.Alignment == ParagraphAlignment.Center ? StringAlignment.Center : pf.Alignment == ParagraphAlignment.Right ? StringAlignment.Far : StringAlignment.Near;
				sf.LineAlignment = pf.VerticalAlignment == ParagraphVerticalAlignment.Center ? StringAlignment.Center : pf.VerticalAlignment == ParagraphVerticalAlignment.Bottom ? StringAlignment.Far : StringAlignment.Near;
				sf.Trimming = pf.Trimming;
				if (!pf.WordWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
				if (pf.LineLimit) sf.FormatFlags |= StringFormatFlags.LineLimit;
				gr.DrawString(text, cf.Font, cf.Brush, rect, sf);
			}
		}
	}
}
