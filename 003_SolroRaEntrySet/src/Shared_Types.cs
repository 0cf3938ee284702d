using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace SolroRa.EntrySet
{
	/// <summary>A border drawn around a rectangle; Border tells how much of each side it covers.</summary>
	internal abstract class Frame
	{
		public abstract Padding Border { get; }
		public abstract void Draw(Graphics gr, Rectangle rect);
	}

	/// <summary>
	/// A fill that differs per control state. States are added explicitly, or come from an image name
	/// with a {0} slot that the Lists image store fills with the state's name.
	/// </summary>
	internal class StateDependentFill
	{
		readonly Hashtable m_states = new Hashtable();
		readonly string m_source;
		readonly Lists.TilingStyle m_tiling;

		public StateDependentFill() { }
		public StateDependentFill(string source, Lists.TilingStyle tiling) { m_source = source; m_tiling = tiling; }

		public void AddState(Enum state, object fill) { m_states[state] = fill; }
		public void AddState(Enum state, Image image, Lists.TilingStyle tiling) { m_states[state] = new Lists.TiledImage(image, tiling); }

		/// <summary>The states this fill has; an image-name fill has every basic state.</summary>
		public ICollection States
		{
			get
			{
				if (m_source == null) return m_states.Keys;
				var all = new ArrayList(m_states.Keys);
				foreach (Lists.ControlState cs in new[] { Lists.ControlState.Default, Lists.ControlState.Hovered, Lists.ControlState.Pushed, Lists.ControlState.Selected, Lists.ControlState.Disabled })
					if (!all.Contains(cs)) all.Add(cs);
				return all;
			}
		}

		public object this[Enum state]
		{
			get
			{
				if (m_states.ContainsKey(state) || m_source == null) return m_states[state];
				Image img = Lists.ImageStore.Instance.GetImageByState(m_source, (Lists.ControlState)Convert.ToInt32(state));
				return img == null ? null : new Lists.TiledImage(img, m_tiling);
			}
		}
	}

	/// <summary>Time line of one timed object: its handler runs every minDelta ms until duration has passed.</summary>
	public class TimingData
	{
		Lists.TimingEventHandler m_handler;
		int m_start, m_duration, m_minDelta;

		public TimingData(object timedObject) { TimedObject = timedObject; }

		public object TimedObject { get; private set; }
		public bool Active { get; private set; }
		public int NextEstimatedTick { get; private set; }

		public void InitTiming(Lists.TimingEventHandler handler, int duration, int minDelta)
		{
			lock (this)
			{
				m_handler = handler;
				m_start = Environment.TickCount;
				m_duration = Math.Max(0, duration);
				m_minDelta = Math.Max(1, minDelta);
				NextEstimatedTick = m_start + Math.Min(m_minDelta, m_duration);
				Active = true;
			}
			// Either manager may hold this entry; waking both lets the one that does see it at once.
			Common.TimingManager.Instance.OnDataChanged();
			Lists.TimingManager.Instance.OnDataChanged();
		}

		/// <summary>0 at the start, 1 once the duration has passed (also before any timing was set).</summary>
		public float GetProgress()
		{
			if (!Active || m_duration == 0) return 1f;
			return Math.Min(1f, (Environment.TickCount - m_start) / (float)m_duration);
		}

		public void DoEvent(int curTick)
		{
			float progress = GetProgress();
			if (progress >= 1f) Active = false;
			else NextEstimatedTick = Math.Min(curTick + m_minDelta, m_start + m_duration);
			if (m_handler != null) m_handler(this, new TimingEventArgs(TimedObject, progress));
		}
	}

	public class TimingEventArgs : EventArgs
	{
		public TimingEventArgs(object timedObject, float progress) { TimedObject = timedObject; Progress = progress; }
		public object TimedObject { get; private set; }
		public float Progress { get; private set; }
	}

	/// <summary>A delegate to be called later, keyed by its unique number.</summary>
	internal class DelayData
	{
		public readonly Delegate Delegate;
		public readonly object[] Params;
		public readonly int Uid;

		public DelayData(Delegate d, int uid, object[] pars = null) { Delegate = d; Uid = uid; Params = pars ?? new object[0]; }

		public Action Target { get { return () => Delegate.DynamicInvoke(Params); } }
		public override bool Equals(object obj) { return obj is DelayData && ((DelayData)obj).Uid == Uid; }
		public override int GetHashCode() { return Uid; }
	}

	internal static class CommonProcs
	{
		/// <summary>
		/// Image-name parts for a control state, best match first: "ActHov" for a hovered selected
		/// state, then "Hov", "ActDef" and "Def". Works for the state enums of Common and Lists.
		/// </summary>
		public static string[] GetControlStateStrings(Enum cs)
		{
			string s = cs.ToString();
			string state = s.Contains("Disabled") ? "Dis" : s.Contains("Pushed") ? "Psh" : s.Contains("Hovered") ? "Hov" : "Def";
			string sel = s.Contains("Selected") ? "Act" : "Ina";
			return new[] { sel + state, state, sel + "Def", "Def" };
		}

		public static Size PntDiff(Point a, Point b) { return new Size(a.X - b.X, a.Y - b.Y); }
	}

	internal static class DrawUtils
	{
		public static void RGB2HSL(double r, double g, double b, out double h, out double s, out double l)
		{
			double max = Math.Max(r, Math.Max(g, b)), min = Math.Min(r, Math.Min(g, b)), d = max - min;
			l = (max + min) / 2;
			h = s = 0;
			if (d == 0) return;
			s = l > 0.5 ? d / (2 - max - min) : d / (max + min);
			if (max == r) h = (g - b) / d + (g < b ? 6 : 0);
			else if (max == g) h = (b - r) / d + 2;
			else h = (r - g) / d + 4;
			h /= 6;
		}

		public static void HSL2RGB(double h, double s, double l, out double r, out double g, out double b)
		{
			if (s == 0) { r = g = b = l; return; }
			double q = l < 0.5 ? l * (1 + s) : l + s - l * s, p = 2 * l - q;
			r = Hue(p, q, h + 1.0 / 3);
			g = Hue(p, q, h);
			b = Hue(p, q, h - 1.0 / 3);
		}

		static double Hue(double p, double q, double t)
		{
			if (t < 0) t += 1;
			if (t > 1) t -= 1;
			if (t < 1.0 / 6) return p + (q - p) * 6 * t;
			if (t < 0.5) return q;
			if (t < 2.0 / 3) return p + (q - p) * (2.0 / 3 - t) * 6;
			return p;
		}

		public static void DrawImageTiled(Graphics gr, Image img, Rectangle rect)
		{
			if (img == null || rect.Width <= 0 || rect.Height <= 0) return;
			using (var br = new TextureBrush(img, WrapMode.Tile))
			{
				br.TranslateTransform(rect.X, rect.Y);
				gr.FillRectangle(br, rect);
			}
		}

		/// <summary>Draws a fill object: a Color, Image, brush, Frame, TiledImage, FillModifier or an array of layers.</summary>
		public static void DrawFillObject(Graphics gr, object fill, Rectangle rect)
		{
			if (fill is Color) using (var br = new SolidBrush((Color)fill)) gr.FillRectangle(br, rect);
			else if (fill is Image) gr.DrawImage((Image)fill, rect);
			else if (fill is Common.BrushDescriptor) ((Common.BrushDescriptor)fill).FillRect(gr, rect);
			else if (fill is Lists.BrushDescriptor) ((Lists.BrushDescriptor)fill).FillRect(gr, rect);
			else if (fill is Frame) ((Frame)fill).Draw(gr, rect);
			else if (fill is Common.FillModifier) ((Common.FillModifier)fill).Draw(gr, rect);
			else if (fill is Array) foreach (object o in (Array)fill) DrawFillObject(gr, o, rect);
			else if (fill is Lists.TiledImage)
			{
				var ti = (Lists.TiledImage)fill;
				Rectangle r = new Rectangle(rect.X + ti.Padding.Left, rect.Y + ti.Padding.Top, rect.Width - ti.Padding.Horizontal, rect.Height - ti.Padding.Vertical);
				if (ti.Image == null) return;
				if (ti.TilingStyle == Lists.TilingStyle.Tile) DrawImageTiled(gr, ti.Image, r);
				else if (ti.TilingStyle == Lists.TilingStyle.Stretch) gr.DrawImage(ti.Image, r);
				else for (int x = r.Left; x < r.Right; x += ti.Image.Width)
					gr.DrawImage(ti.Image, new Rectangle(x, r.Top, Math.Min(ti.Image.Width, r.Right - x), r.Height), new Rectangle(0, 0, Math.Min(ti.Image.Width, r.Right - x), ti.Image.Height), GraphicsUnit.Pixel);
			}
		}

		/// <summary>Grey by luminance.</summary>
		public static Image ToGrayScale(Image img) { return Remap(img, 0.299f, 0.587f, 0.114f); }

		/// <summary>Grey by the plain average of the channels, so blue parts keep their lightness.</summary>
		public static Image BlueToGray(Image img) { return Remap(img, 1 / 3f, 1 / 3f, 1 / 3f); }

		static Image Remap(Image img, float r, float g, float b)
		{
			if (img == null) return null;
			var bmp = new Bitmap(img.Width, img.Height);
			var cm = new ColorMatrix(new[] { new[] { r, r, r, 0, 0 }, new[] { g, g, g, 0, 0 }, new[] { b, b, b, 0, 0 }, new float[] { 0, 0, 0, 1, 0 }, new float[] { 0, 0, 0, 0, 1 } });
			using (var att = new ImageAttributes())
			using (var gr = Graphics.FromImage(bmp))
			{
				att.SetColorMatrix(cm);
				gr.DrawImage(img, new Rectangle(0, 0, img.Width, img.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, att);
			}
			return bmp;
		}
	}
}

namespace SolroRa.EntrySet.Win32
{
	internal static class PaddingExtensions
	{
		/// <summary>The part of rect left inside the padding.</summary>
		public static System.Drawing.Rectangle SubtractFromRect(this System.Windows.Forms.Padding p, System.Drawing.Rectangle rect)
		{
			return new System.Drawing.Rectangle(rect.Left + p.Left, rect.Top + p.Top, rect.Width - p.Horizontal, rect.Height - p.Vertical);
		}
	}
}
