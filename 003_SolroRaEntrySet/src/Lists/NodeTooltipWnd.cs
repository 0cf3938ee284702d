/*
 * Shows a text tooltip as a topmost, non-activating popup window that closes itself after a set
 * interval. Show copies the style and text into shared fields, RecalcLayout turns them into
 * colors, brushes and the window size, the position is clamped to the screen, and the native
 * window is created. Where layered windows are available, the whole tooltip, including a soft
 * alpha shadow, is drawn into a 32-bit bitmap and handed to UpdateLayeredWindow, optionally faded
 * in on a background thread; otherwise it is painted opaque on WM_PAINT. Show then pumps messages
 * until a one-shot timer calls Hide, which destroys the window and ends the loop.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Security;
using System.Security.Permissions;
using System.Threading;
using System.Timers;
using System.Windows.Forms;
using SolroRa.EntrySet.Design;
using Timer = System.Timers.Timer;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	internal class NodeTooltipWnd : NativeWindow
	{
		/// <summary>
		/// Column indices into m_aPosition; the drawing code here reads only the SW and SH entries.
		/// </summary>
		private enum PaintItem
		{
			BT = 0,
			BL,
			BB,
			BR,
			IGT,
			IGL,
			IGB,
			IGR,
			TGL,
			TGR,
			SMGL,
			SMW,
			SBGR,
			SPH,
			SPW,
			SG,
			SW,
			SH,
			EWG,
			EHG,
			ERG,
			ER
		}

		private const int WM_PAINT = 0x000F;
		private const int WM_LBUTTONDOWN = 0x0201;
		private const int WM_NCLBUTTONDOWN = 0x00A1;
		private const int WM_NCLBUTTONUP = 0x00A2;
		private const int WM_NCRBUTTONDOWN = 0x00A4;
		private const int WM_NCRBUTTONUP = 0x00A5;
		private const int WM_NCMBUTTONDOWN = 0x00A7;
		private const int WM_NCMBUTTONUP = 0x00A8;
		private const int WM_NCXBUTTONDOWN = 0x00AB;
		private const int WM_NCXBUTTONUP = 0x00AC;

		private static int m_nImageWidth = 16;
		/// <summary>
		/// Side of the faded corner squares in both shadow strips; a strip shorter than this gets
		/// no corner piece.
		/// </summary>
		private static int m_nShadowLength = 4;
		/// <summary>
		/// One corner bitmap shared by every instance, rebuilt by GetShadowCache whenever a
		/// different size is requested.
		/// </summary>
		private static Bitmap m_oShadowCache;
		private static int m_nShadowCacheWidth;
		private static int m_nShadowCacheHeight;

		/// <summary>
		/// Fixed once at construction from the OS feature check; each Show copies it into
		/// m_bLayered.
		/// </summary>
		private readonly bool m_bSupportsLayered;

		private NodeTooltipStyle m_Style;
		/// <summary>
		/// Milliseconds the tooltip stays fully shown before the closing timer hides it; replaced
		/// on every Show.
		/// </summary>
		private int m_interval = 1000;
		private string m_Tooltip;

		/// <summary>
		/// Set by Hide to end the message-pumping loop that keeps Show from returning.
		/// </summary>
		private bool m_bExitLoop;
		private bool m_bLayered;
		private bool m_bWrap;

		private Color m_oBackColor;
		private Color m_oBorderColor = Color.FromArgb(170, 142, 125);
		private Color m_oControlLL;
		private Point m_oCurrentPoint;
		private Size m_oCurrentSize;
		/// <summary>
		/// Rebuilt by RecalcLayout on every Show from the style's back color.
		/// </summary>
		private SolidBrush m_oEBrush;
		private SolidBrush m_oLBrush;
		private SolidBrush m_oLLBrush;
		private Point m_oScreenPos;

		/// <summary>
		/// Layout table indexed as [row, PaintItem]; Draw reads row 0 only.
		/// </summary>
		private static readonly int[,] m_aPosition =
		{
			{
				2, 1, 0, 1, 2, 3, 3, 5, 4, 4, 2, 6, 5, 5, 1, 10, 4, 4, 2, 2, 0, 0
			},
			{
				1, 0, 1, 2, 2, 1, 3, 4, 3, 3, 2, 8, 5, 5, 5, 10, 0, 0, 2, 2, 2, 5
			}
		};

		public NodeTooltipWnd()
		{
			m_bSupportsLayered =
				OSFeature.Feature.GetVersionPresent(OSFeature.LayeredWindows) != null;
		}

		/// <summary>
		/// Shows with fade-in and word wrapping both enabled.
		/// </summary>
		public void Show(int nX, int nY, NodeTooltipStyle style, string tooltip, int interval)
		{
			Show(nX, nY, style, tooltip, interval, true, true);
		}

		/// <summary>
		/// Blocks the caller until the window is hidden: it stores the inputs, measures, clamps the
		/// position, creates and shows the window, then pumps messages until Hide sets m_bExitLoop.
		/// </summary>
		public void Show(int nX, int nY, NodeTooltipStyle style, string tooltip, int interval,
		                 bool animate, bool wrap)
		{
			m_interval = interval;
			m_Style = style;
			m_Tooltip = tooltip;
			m_bWrap = wrap;
			m_bLayered = m_bSupportsLayered;

			var createParams = new CreateParams();
			createParams.Caption = "PureComponents.Node.TooltipWnd";
			// Must run before the clamp below, which needs the m_oCurrentSize this computes.
			RecalcLayout(wrap);

			Screen screen = Screen.FromHandle(Handle);
			// Only the right and bottom edges are checked; e.g. screen width 1920, tooltip width
			// 200 and nX 1800 give nX 1720, so the right edge meets the screen edge.
			if (nX + m_oCurrentSize.Width > screen.Bounds.Width)
			{
				nX = (screen.Bounds.Width - m_oCurrentSize.Width);
			}
			if (nY + m_oCurrentSize.Height > screen.Bounds.Height)
			{
				nY = (screen.Bounds.Height - m_oCurrentSize.Height);
			}
			m_oScreenPos = new Point(nX, nY);

			Size size = m_oCurrentSize;
			Point screenPoint = m_oScreenPos;

			createParams.X = nX;
			createParams.Y = nY;
			createParams.Height = size.Height;
			createParams.Width = size.Width;
			createParams.Parent = IntPtr.Zero;
			// WS_POPUP has its top bit set, so the cast needs unchecked to fit in an int.
			createParams.Style = unchecked((int)WindowStyles.WS_POPUP);
			// Topmost keeps the tooltip above other windows, and the tool-window style keeps it
			// off the taskbar.
			createParams.ExStyle = (int)(WindowExStyles.WS_EX_TOPMOST | WindowExStyles.WS_EX_TOOLWINDOW);

			if (m_bLayered)
			{
				// The layered style makes the window show whatever bitmap UpdateLayeredWindow
				// supplies, with per-pixel alpha, instead of painting on WM_PAINT.
				createParams.ExStyle = createParams.ExStyle | (int)WindowExStyles.WS_EX_LAYERED;
			}

			// Hide destroys the window, so each Show creates it anew with these createParams.
			if (Handle == IntPtr.Zero)
			{
				CreateHandle(createParams);
			}

			m_oCurrentSize = size;
			m_oCurrentPoint = screenPoint;
			// Cleared before showing, so a Hide from an earlier show cannot end this call's loop.
			m_bExitLoop = false;

			if (m_bLayered)
			{
				if (animate)
				{
					// SW_SHOWNA shows the window without activating it, so focus stays where it
					// was.
					User32.ShowWindow(Handle, (int)ShowWindowCommands.SW_SHOWNA);

					// The fade runs on a background thread so this thread can reach the message
					// loop below; that thread starts the closing timer when the fade ends.
					var animationThread = new Thread(UpdateLayeredWindow);
					animationThread.IsBackground = true;
					animationThread.Start();
				}
				else
				{
					// Without animation the full-opacity bitmap is pushed before the window is
					// shown.
					UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, 255, wrap);
					User32.ShowWindow(Handle, (int)ShowWindowCommands.SW_SHOWNA);
					StartClosingTimer();

					Thread.Sleep(100);
				}
			}
			else
			{
				// Painted on WM_PAINT, with no fade.
				User32.ShowWindow(Handle, (int)ShowWindowCommands.SW_SHOWNA);
				StartClosingTimer();
			}

			// DoEvents dispatches pending messages, including WM_PAINT, until Hide runs from the
			// closing timer.
			while (!m_bExitLoop)
			{
				Application.DoEvents();
			}
		}

		/// <summary>
		/// Pushes 85 frames with alpha 0, 3, 6 … 252, then one at 255, and only then starts the
		/// closing timer.
		/// </summary>
		protected void UpdateLayeredWindow()
		{
			for (int i = 0; i < 255; i += 3)
			{
				if (i == 254)
				{
					i = 255;
				}
				UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, (byte)i, true);
			}

			UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, 255, true);
			StartClosingTimer();
		}

		protected void UpdateLayeredWindow(byte alpha, bool wrap)
		{
			UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, alpha, wrap);
		}

		/// <summary>
		/// Renders the tooltip into a 32-bit ARGB bitmap and gives it to the OS as the layered
		/// window's content at the given screen point and constant alpha.
		/// </summary>
		protected void UpdateLayeredWindow(Point point, Size size, byte alpha, bool wrap)
		{
			using (var b = new Bitmap(size.Width, size.Height, PixelFormat.Format32bppArgb))
			using (Graphics gr = Graphics.FromImage(b))
			{
				var rectWin = new Rectangle(0, 0, size.Width, size.Height);
				Draw(gr, rectWin, wrap);

				// The bitmap is selected into a memory DC compatible with the screen DC, which
				// UpdateLayeredWindow takes as its source.
				IntPtr srcDc = User32.GetDC(IntPtr.Zero);
				IntPtr memDc = Gdi32.CreateCompatibleDC(srcDc);
				IntPtr ptrDib = b.GetHbitmap(Color.FromArgb(0));
				IntPtr oldBits = Gdi32.SelectObject(memDc, ptrDib);

				var sz = new SIZE();
				sz.cx = size.Width;
				sz.cy = size.Height;

				var srcLayer = new POINT();
				// This is passed as the window's new screen position; topPos at 0,0 is the offset
				// into the source bitmap.
				srcLayer.x = point.X;
				srcLayer.y = point.Y;

				var topPos = new POINT();
				topPos.x = 0;
				topPos.y = 0;

				var blend = new BLENDFUNCTION();
				blend.BlendOp = WinNT.AC_SRC_OVER;
				blend.BlendFlags = 0;
				// SourceConstantAlpha scales the whole window from 0 (invisible) to 255, and
				// AC_SRC_ALPHA also applies each pixel's own alpha, so the shadow keeps its fade.
				blend.SourceConstantAlpha = alpha;
				blend.AlphaFormat = WinNT.AC_SRC_ALPHA;

				User32.UpdateLayeredWindow(Handle, srcDc, ref srcLayer, ref sz, memDc, ref topPos, 0, ref blend,
				                           User32.ULW_ALPHA);

				// The previous bitmap is selected back before the GDI copy from GetHbitmap is
				// deleted, since a GDI object still selected into a DC must not be deleted.
				Gdi32.SelectObject(memDc, oldBits);
				User32.ReleaseDC(IntPtr.Zero, srcDc);
				Gdi32.DeleteObject(ptrDib);
				Gdi32.DeleteDC(memDc);
			}
		}

		/// <summary>
		/// Paints background, border, text and both shadows; strips as wide as the SW entry and as
		/// tall as the SH entry are left outside the client rectangle for the shadow.
		/// </summary>
		protected void Draw(Graphics g, Rectangle rectWin, bool wrap)
		{
			// The extra 1 makes DrawRectangle's outline end on the last pixel of the area instead
			// of one beyond it.
			var clientrect = new Rectangle(0, 0, rectWin.Width - 1 - m_aPosition[0, (int)PaintItem.SW],
			                               rectWin.Height - 1 - m_aPosition[0, (int)PaintItem.SH]);
			int imagetop = clientrect.Top + m_aPosition[0, (int)PaintItem.SH];

			g.FillRectangle(m_oLLBrush, clientrect);

			using (var p = new Pen(m_oBorderColor))
			{
				g.DrawRectangle(p, clientrect);
			}

			SizeF size = g.MeasureString(m_Tooltip, m_Style.Font);
			// Text wider than 200 pixels is remeasured within a 200-pixel width so it wraps;
			// RecalcLayout applies the same rule, so the window fits the text drawn here.
			if (wrap && (int)size.Width > 200)
			{
				size = g.MeasureString(m_Tooltip, m_Style.Font, 200);
			}

			Brush b = new SolidBrush(m_Style.ForeColor);
			g.DrawString(m_Tooltip, m_Style.Font, b, new Rectangle(clientrect.Left + 2, clientrect.Top + 2,
				(int)size.Width + 5, (int)size.Height + 7));
			b.Dispose();

			// The bottom strip starts just below the border and is shifted right by the SW entry;
			// the right strip starts just right of the border and SH pixels below the top.
			var shadowtop = clientrect.Bottom + 1;
			var shadowleft = clientrect.Left + m_aPosition[0, (int)PaintItem.SW];
			var shadowright = clientrect.Right + 1;
			DrawShadowHorizontal(g, shadowleft, shadowtop, shadowright, m_aPosition[0, (int)PaintItem.SH]);
			DrawShadowVertical(g, shadowright, imagetop, m_aPosition[0, (int)PaintItem.SW],
			                   shadowtop - imagetop - 1);
		}

		/// <summary>
		/// In layered mode draws a diagonally faded corner square at the top when height allows,
		/// then a strip fading from left to right; otherwise a solid strip in a darker shade of the
		/// back color.
		/// </summary>
		protected void DrawShadowVertical(Graphics g, int left, int top, int width, int height)
		{
			if (m_bLayered)
			{
				var startColor = Color.FromArgb(64, 0, 0, 0);
				var middleColor = Color.FromArgb(48, 0, 0, 0);

				var endColor = Color.FromArgb(0, 0, 0, 0);

				// draw top corner shadow
				if (height >= m_nShadowLength)
				{
					using (
						var shadingBrush = new LinearGradientBrush(new Point(left - m_nShadowLength, top + m_nShadowLength),
						                                           new Point(left + m_nShadowLength, top),
						                                           startColor, endColor))
					{
						g.FillRectangle(shadingBrush, left, top, m_nShadowLength, m_nShadowLength);
						// The rest of the strip starts below the corner square.
						top += m_nShadowLength;
						height -= m_nShadowLength;
					}
				}

				using (var shadingBrush = new LinearGradientBrush(new Point(left, 0), new Point(left + width, 0),
				                                                  middleColor, endColor))
				{
					g.FillRectangle(shadingBrush, left, top, width, height + 1);
				}
			}
			else
			{
				using (Brush sb = new SolidBrush(ControlPaint.Dark(m_oBackColor)))
				{
					g.FillRectangle(sb, left, top, width, height + 1);
				}
			}
		}

		/// <summary>
		/// In layered mode puts the cached corner bitmap at the right end and fills the remaining
		/// width with a top-to-bottom fading strip; otherwise a solid strip.
		/// </summary>
		protected void DrawShadowHorizontal(Graphics g, int left, int top, int width, int height)
		{
			if (m_bLayered)
			{
				var middleColor = Color.FromArgb(48, 0, 0, 0);
				var endColor = Color.FromArgb(0, 0, 0, 0);

				// draw bottom right corner shadow
				if (width >= m_nShadowLength)
				{
					try
					{
						// An exception here is ignored, and the width is still reduced below.
						g.DrawImageUnscaled(GetShadowCache(m_nShadowLength, height), left + width - m_nShadowLength, top);
					}
					catch
					{
					}
					width -= m_nShadowLength;
				}

				// Both points share an x, so the gradient runs only along y and the x value has no
				// effect.
				using (var shadingBrush = new LinearGradientBrush(new Point(9999, top), new Point(9999, top + height),
				                                                  middleColor, endColor))
				{
					g.FillRectangle(shadingBrush, left, top, width, height);
				}
			}
			else
			{
				// draw a solid shadow because layered windows are disabled for this window
				using (Brush sb = new SolidBrush(ControlPaint.Dark(m_oBackColor)))
				{
					g.FillRectangle(sb, left, top, width, height);
				}
			}
		}

		/// <summary>
		/// Each call makes a new timer whose handler stops and disposes it, so it fires once;
		/// System.Timers.Timer raises Elapsed on a thread-pool thread when no synchronizing object
		/// is set.
		/// </summary>
		private void StartClosingTimer()
		{
			var timer = new Timer(m_interval);
			timer.Elapsed += OnClosingTimer;
			timer.Enabled = true;
		}

		//-------------------------------------------------------

		private void OnClosingTimer(object sender, ElapsedEventArgs args)
		{
			var timer = sender as Timer;
			if (timer == null) { return; }
			timer.Enabled = false;
			timer.Dispose();
			// Hide destroys the handle and releases the loop in Show.
			Hide();
		}

		//-------------------------------------------------------
		protected void RecalcLayout(bool wrap)
		{
			// Must run before any drawing: it sets the colors and brushes Draw uses and the size
			// Show positions with.
			m_oBorderColor = m_Style.BorderColor;
			m_oBackColor = m_Style.BackColor;

			// The fill is 220/255 system window color and 35/255 back color, a pale tint of the
			// style's back color.
			m_oControlLL = CalculateColor(SystemColors.Window, m_oBackColor, 220);
			m_oLBrush = new SolidBrush(CalculateColor(m_oBackColor, Color.White, 200));
			m_oEBrush = new SolidBrush(CalculateColor(m_oBackColor, Color.White, 150));
			m_oLLBrush = new SolidBrush(m_oControlLL);

			// Calculate window size
			Graphics g = Graphics.FromHwnd(Handle);
			SizeF st = g.MeasureString(m_Tooltip, m_Style.Font);

			if (wrap)
			{
				if ((int)st.Width > 200)
				{
					st = g.MeasureString(m_Tooltip, m_Style.Font, 200);
				}
				// Both branches add the same fixed margins to the measured text; wrapping changes
				// only the measurement.
				m_oCurrentSize = new Size((int)st.Width + 14, (int)st.Height + 9);
			}
			else
			{
				m_oCurrentSize = new Size((int)st.Width + 14, (int)st.Height + 9);
			}
		}

		[SecuritySafeCritical]
		public void Hide()
		{
			User32.ShowWindow(Handle, (int)ShowWindowCommands.SW_HIDE);
			DestroyHandle();
			// Set last, after the window is gone, so the loop in Show returns only once the
			// tooltip is hidden.
			m_bExitLoop = true;
		}

		//-------------------------------------------------------

		protected POINT MousePositionToClient(POINT point)
		{
			var z = new POINT();
			z.x = point.x;
			z.y = point.y;
			User32.ScreenToClient(Handle, ref z);
			return z;
		}

		//-------------------------------------------------------

		protected POINT MousePositionToScreen(POINT point)
		{
			var z = new POINT();
			z.x = point.x;
			z.y = point.y;
			User32.ClientToScreen(Handle, ref z);
			return z;
		}

		/// <summary>
		/// Coordinates are the signed low and high words of lParam, e.g. 0x00640032 gives x 50 and
		/// y 100; the short casts keep negative values.
		/// </summary>
		protected POINT MousePositionToScreen(MSG msg)
		{
			var z = new POINT();
			z.x = (short)(msg.lParam.ToInt32() & 0xFFFF);
			z.y = (short)((msg.lParam.ToInt32() & ~0xFFFF) >> 16);

			// Non-client mouse messages already carry screen coordinates, so only the other
			// messages are converted from the message window's client space.
			if ((msg.message != WM_NCLBUTTONUP) && (msg.message != WM_NCMBUTTONUP)
			    && (msg.message != WM_NCRBUTTONUP) && (msg.message != WM_NCXBUTTONUP)
			    && (msg.message != WM_NCLBUTTONDOWN) && (msg.message != WM_NCMBUTTONDOWN)
			    && (msg.message != WM_NCRBUTTONDOWN) && (msg.message != WM_NCXBUTTONDOWN))
			{
				User32.ClientToScreen(msg.hwnd, ref z);
			}
			return z;
		}

		/// <summary>
		/// Same unpacking and conversion as the MSG overload, for a WinForms Message.
		/// </summary>
		protected POINT MousePositionToScreen(Message msg)
		{
			var z = new POINT();
			z.x = (short)(msg.LParam.ToInt32() & 0xFFFF);
			z.y = (short)((msg.LParam.ToInt32() & ~0xFFFF) >> 16);

			if ((msg.Msg != WM_NCLBUTTONUP) && (msg.Msg != WM_NCMBUTTONUP)
			    && (msg.Msg != WM_NCRBUTTONUP) && (msg.Msg != WM_NCXBUTTONUP)
			    && (msg.Msg != WM_NCLBUTTONDOWN) && (msg.Msg != WM_NCMBUTTONDOWN)
			    && (msg.Msg != WM_NCRBUTTONDOWN) && (msg.Msg != WM_NCXBUTTONDOWN))
			{
				User32.ClientToScreen(msg.HWnd, ref z);
			}
			return z;
		}

		/// <summary>
		/// Builds a black corner square whose alpha falls toward the bottom and right, reused while
		/// the requested size stays the same; a size change disposes the old bitmap, so callers
		/// must not keep it.
		/// </summary>
		protected static Bitmap GetShadowCache(int width, int height)
		{
			if (m_nShadowCacheWidth == width && m_nShadowCacheHeight == height && m_oShadowCache != null)
			{
				return m_oShadowCache;
			}
			if (m_oShadowCache != null)
			{
				m_oShadowCache.Dispose();
			}

			Bitmap dib = new Bitmap(width, height, PixelFormat.Format32bppArgb);
			BitmapData bmpdata = dib.LockBits(new Rectangle(0, 0, width, height), ImageLockMode.WriteOnly,
			                                  PixelFormat.Format32bppArgb);
			unsafe
			{
				var ptrDst = (uint*)bmpdata.Scan0;
				for (int v = 0; v < height; v++)
				{
					// Stride is in bytes and each pixel is one 4-byte uint, so Stride * v / 4 is
					// the row start in pixels.
					int offset = bmpdata.Stride * v/4;
					// For width and height 4, row 0 gives t2 = 64*4/5 = 51 and pixel (0,0) gets
					// 51*4/5 = 40; the far pixel (3,3) gets 12*1/5 = 2.
					int t2 = 64*(height - v)/(height + 1);
					for (int u = 0; u < width; u++)
					{
						int t1 = t2*(width - u)/(width + 1);
						// Only the alpha byte is set, and the color bytes stay zero.
						ptrDst[offset + u] = (uint)t1 << 24;
					}
				}
			}
			dib.UnlockBits(bmpdata);

			m_oShadowCache = dib;
			m_nShadowCacheWidth = width;
			m_nShadowCacheHeight = height;
			return m_oShadowCache;
		}

		/// <summary>
		/// Blends channel by channel, ignoring both colors' alpha: front*alpha/255 +
		/// back*(255-alpha)/255, truncated; e.g. front 255, back 0, alpha 200 gives 200.
		/// </summary>
		protected Color CalculateColor(Color front, Color back, int alpha)
		{
			Color frontColor = Color.FromArgb(255, front);
			Color backColor = Color.FromArgb(255, back);

			float frontr = frontColor.R;
			float frontg = frontColor.G;
			float frontb = frontColor.B;

			float backr = backColor.R;
			float backg = backColor.G;
			float backb = backColor.B;

			var resultr = frontr*alpha/255f + backr*((255 - alpha)/255f);
			var resultg = frontg*alpha/255f + backg*((255 - alpha)/255f);
			var resultb = frontb*alpha/255f + backb*((255 - alpha)/255f);

			var byteresultr = (byte)resultr;
			var byteresultg = (byte)resultg;
			var byteresultb = (byte)resultb;
			return Color.FromArgb(255, byteresultr, byteresultg, byteresultb);
		}

		//-------------------------------------------------------

		protected override void WndProc(ref Message m)
		{
			switch (m.Msg)
			{
				case WM_LBUTTONDOWN:
					base.WndProc(ref m);
					return;
				case WM_PAINT:
					// A layered window gets no WM_PAINT; the plain one is drawn over the validated area.
					base.WndProc(ref m);
					using (Graphics g = Graphics.FromHwnd(Handle))
					{
						// Draws at the stored size with the wrap flag saved by Show, not from the
						// window's client rectangle.
						Draw(g, new Rectangle(Point.Empty, m_oCurrentSize), m_bWrap);
					}
					return;
			}
			base.WndProc(ref m);
		}
	}
}
