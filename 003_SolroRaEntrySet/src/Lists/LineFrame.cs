using System.Drawing;
using System.Security;
using SolroRa.EntrySet.Design;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	internal class LineFrame : Frame
	{
		private readonly Color m_color;


		public LineFrame(Color c)
		{
			m_color = c;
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
				// DrawRectangle covers Right and Bottom inclusively. Shrinking by 1 keeps the line
				// inside rect, matching the 1-pixel Border.
				gr.DrawRectangle(pen, new Rectangle(rect.Location, rect.Size - new Size(1, 1)));
			}
		}
	}
}
