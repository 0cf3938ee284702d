/*
 * Draws a one-pixel border in a single color, either as a full rectangle or as separate lines on
 * the chosen sides, and always reports a one-pixel padding on every side to its Frame base,
 * whatever sides are drawn.
 */
using System.Drawing;
using System.Security;
using System.Windows.Forms;
using SolroRa.EntrySet.Common;
using SolroRa.EntrySet.Design;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	internal class LineFrame : Frame
	{
		private readonly Color m_color;
		private readonly RectangleParts m_parts;


		public LineFrame(Color c) : this(c, RectangleParts.All)
		{
		}

		/// <summary>A frame drawn only on the given sides.</summary>
		public LineFrame(Color c, RectangleParts parts)
		{
			m_color = c;
			m_parts = parts;
		}

		public RectangleParts Parts
		{
			get { return m_parts; }
		}


		public override Padding Border
		{
			get { return new Padding(1); }
		}


		public Color Color
		{
			get { return m_color; }
		}

		public override void Draw(Graphics gr, Rectangle rect)
		{
			using (var pen = new Pen(m_color))
			{
				// The size shrinks by one because GDI+ draws a rectangle of width w across w + 1
				// pixels; for a 10x10 rect the lines land on columns 0 and 9, so they stay inside
				// rect.
				Rectangle r = new Rectangle(rect.Location, rect.Size - new Size(1, 1));
				// With all sides set, a single DrawRectangle call replaces the four lines;
				// otherwise each flag adds its own line.
				if (m_parts == RectangleParts.All) { gr.DrawRectangle(pen, r); return; }
				if ((m_parts & RectangleParts.Left) != 0) gr.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom);
				if ((m_parts & RectangleParts.Right) != 0) gr.DrawLine(pen, r.Right, r.Top, r.Right, r.Bottom);
				if ((m_parts & RectangleParts.Top) != 0) gr.DrawLine(pen, r.Left, r.Top, r.Right, r.Top);
				if ((m_parts & RectangleParts.Bottom) != 0) gr.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Bottom);
			}
		}
	}
}
