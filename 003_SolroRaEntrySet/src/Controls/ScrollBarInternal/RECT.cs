/*
 * Holds a rectangle as four edge coordinates in sequential layout, so it can be passed to native
 * calls, and converts to and from System.Drawing.Rectangle, which uses a position plus a size.
 */
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices;

namespace SolroRa.EntrySet.Controls.ScrollBarInternal
{
	[ToolboxItem(false)]
	[StructLayout(LayoutKind.Sequential)]
	internal struct RECT
	{
		public int left;
		public int top;
		public int right;
		public int bottom;

		public RECT(int left, int top, int right, int bottom)
		{
			this.left = left;
			this.top = top;
			this.right = right;
			this.bottom = bottom;
		}

		public static RECT FromRectangle(Rectangle rect)
		{
			return new RECT(rect.Left, rect.Top, rect.Right, rect.Bottom);
		}

		public static RECT FromXYWH(int x, int y, int width, int height)
		{
			return new RECT(x, y, x + width, y + height);
		}

		public Rectangle ToRectangle()
		{
			// Width and height are edge differences, so FromXYWH(10, 20, 30, 40) stores right 40
			// and bottom 60, and this converts it back to 10, 20, 30, 40.
			return new Rectangle(left, top, (right - left), (bottom - top));
		}
	}
}
