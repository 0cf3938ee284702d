using System;
using System.Drawing;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Design
{
	/// <summary>The colour models of the colour wheel: a colour as red, green, blue and as hue, saturation, value.</summary>
	internal class ColorManagerWheel
	{
		public struct RGB { public int Red, Green, Blue; }
		public struct HSV { public int Hue, Saturation, Value; }
	}

	internal static class ColorManager
	{
		/// <summary>Hue, lightness and saturation, each from 0 to 1.</summary>
		public struct HLS { public double H, L, S; }

		public static HLS RGB_to_HLS(Color c)
		{
			HLS r;
			DrawUtils.RGB2HSL(c.R / 255.0, c.G / 255.0, c.B / 255.0, out r.H, out r.S, out r.L);
			return r;
		}

		/// <summary>The colour with its lightness multiplied by factor (kept within 0 to 1); alpha stays.</summary>
		public static Color ModifyBrightness(Color c, double factor)
		{
			HLS h = RGB_to_HLS(c);
			double r, g, b;
			DrawUtils.HSL2RGB(h.H, h.S, Math.Min(1.0, Math.Max(0.0, h.L * factor)), out r, out g, out b);
			return Color.FromArgb(c.A, (int)(r * 255), (int)(g * 255), (int)(b * 255));
		}
	}

	/// <summary>Designer editor for colour properties: the framework's colour picker.</summary>
	internal class ColorUIEditor : System.Drawing.Design.ColorEditor
	{
	}

	/// <summary>A text box for editing text of several lines.</summary>
	internal class MultilineStringEditor : TextBox
	{
		public MultilineStringEditor()
		{
			Multiline = true;
			AcceptsReturn = true;
			AcceptsTab = true;
			ScrollBars = ScrollBars.Both;
			WordWrap = false;
		}

		public string MultilineString { get { return Text; } set { Text = value; } }
	}
}
