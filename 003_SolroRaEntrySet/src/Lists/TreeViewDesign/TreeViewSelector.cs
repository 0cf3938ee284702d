/*
 * Shows a small topmost popup that paints an embedded selector image, then runs its own message
 * loop until Hide is called, so Show does not return while the selector is up. Show loads the
 * image, clamps the position to the screen size, recreates the native handle, shows and paints it,
 * then peeks each queued message. Mouse moves and left-button releases inside the selector's
 * rectangle are taken off the queue without dispatch, and other messages are dispatched normally.
 * The m_exitLoop flag links Hide to that loop, whether Hide comes from a release inside the
 * selector or from WndProc.
 */
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using SolroRa.EntrySet.Design;
using WindowMessage = SolroRa.EntrySet.Common.Win32.WindowMessage;

namespace SolroRa.EntrySet.Lists.TreeViewDesign
{
	internal class TreeViewSelector : NativeWindow
	{
		/// <summary>
		/// Reads an embedded resource from the assembly holding the named type and returns null if
		/// the resource is absent.
		/// </summary>
		private static Image LoadImage(string imageName)
		{
			System.IO.Stream stream = System.Type.GetType("SolroRa.EntrySet.Lists.TreeView").Assembly.GetManifestResourceStream("SolroRa.EntrySet.Lists.TreeView.Design." + imageName);
			Image image = null;

			if (stream != null)
			{
				// Copies into a new Bitmap because an image built by Image.FromStream needs its
				// stream kept open, and the stream is closed next.
				using (Image loaded = Image.FromStream(stream)) image = new Bitmap(loaded);
				stream.Close();
			}

			return image;
		}

		internal ISelectionService SelectionService;
		internal TreeView TreeView;
		internal bool Visible;

		private Image m_SelectorImage = null;
		private bool m_exitLoop;

		private Point m_oCurrentPoint = new Point();
		private Size m_oCurrentSize = new Size();
		private Point m_oScreenPos = new Point();

		protected void RecalcLayout()
		{
			// The window size is fixed at 13 by 13 regardless of the loaded image.
			m_oCurrentSize = new Size(13, 13);
		}

		protected void UpdateLayeredWindow()
		{
			UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, 255);
		}

		protected void UpdateLayeredWindow(byte alpha)
		{
			UpdateLayeredWindow(m_oCurrentPoint, m_oCurrentSize, alpha);
		}

		protected void UpdateLayeredWindow(Point point, Size size, byte alpha)
		{
			Graphics g = Graphics.FromHwnd(Handle);

			// Paints the selector image at the window's top-left corner.
			g.DrawImage(m_SelectorImage, 0, 0);
			g.Dispose();
		}

		protected POINT MousePositionToClient(POINT point)
		{
			POINT pt;
			pt.x = point.x;
			pt.y = point.y;
			User32.ScreenToClient(Handle, ref pt);
			return pt;
		}

		protected POINT MousePositionToScreen(POINT point)
		{
			POINT pt;
			pt.x = point.x;
			pt.y = point.y;
			User32.ClientToScreen(Handle, ref pt);
			return pt;
		}

		protected POINT MousePositionToScreen(MSG msg)
		{
			POINT p;
			// The low word becomes x and the high word y, each cast to short so negative
			// coordinates keep their sign. For example, lParam 0x0014FFFE gives x = -2 and y = 20.
			p.x = unchecked((short)((long)msg.lParam));
			p.y = unchecked((short)(((long)msg.lParam & 0xFFFF0000) >> 16));

			// If the is a client coordinates we need to translate to a screen position.
			// The only message we should ever see with client coordinates is the
			// double-click message - all other messages return screen coordinates.
			if ((msg.message != 0xA2) &&
				(msg.message != 0xA8) &&
				(msg.message != 0xA5) &&
				(msg.message != 0xAC) &&
				(msg.message != 0xA1) &&
				(msg.message != 0xA7) &&
				(msg.message != 0xA4) &&
				(msg.message != 0xAB))
			{
				// Message codes outside the list above are taken as client coordinates of the
				// message's window and converted to screen coordinates.
				User32.ClientToScreen(msg.hwnd, ref p);
			}

			return p;
		}

		protected POINT MousePositionToScreen(Message msg)
		{
			POINT p;
			p.x = unchecked((short)((long)msg.LParam));
			p.y = unchecked((short)(((long)msg.LParam & 0xFFFF0000) >> 16));

			// If the is a client coordinates we need to translate to a screen position.
			// The only message we should ever see with client coordinates is the
			// double-click message - all other messages return screen coordinates.
			if ((msg.Msg != 0xA2) &&
				(msg.Msg != 0xA8) &&
				(msg.Msg != 0xA5) &&
				(msg.Msg != 0xAC) &&
				(msg.Msg != 0xA1) &&
				(msg.Msg != 0xA7) &&
				(msg.Msg != 0xA4) &&
				(msg.Msg != 0xAB))
			{
				User32.ClientToScreen(msg.HWnd, ref p);
			}

			return p;
		}

		public void Show(int nX, int nY)
		{
			Visible = true;
			m_SelectorImage = LoadImage("Selector.gif");

			CreateParams p = new CreateParams();
			p.Caption = "Fabrikam.TreeViewSelector";
			RecalcLayout();
			Screen s = Screen.FromHandle(Handle);

			// Clamps to the screen size, so with a width of 1920 a request at nX = 1915 becomes
			// 1920 - 13 = 1907.
			if (nX + m_oCurrentSize.Width > s.Bounds.Width) nX = s.Bounds.Width - m_oCurrentSize.Width;
			if (nY + m_oCurrentSize.Height > s.Bounds.Height) nY = s.Bounds.Height - m_oCurrentSize.Height;

			m_oScreenPos = new Point(nX, nY);

			Size size = m_oCurrentSize;
			Point point = m_oScreenPos;

			p.X = nX;
			p.Y = nY;
			p.Height = size.Height;
			p.Width = size.Width;
			p.Parent = System.IntPtr.Zero;

			// Initial window styles.
			p.Style = unchecked((int)WindowStyles.WS_POPUP);
			p.ExStyle = (int)WindowExStyles.WS_EX_TOOLWINDOW +
				(int)WindowExStyles.WS_EX_TOPMOST;

			// Destroys any handle left from an earlier Show so the window is recreated at the new
			// position.
			if (Handle != System.IntPtr.Zero) DestroyHandle();
			CreateHandle(p);

			m_oCurrentSize = size;
			m_oCurrentPoint = point;

			// Show with a null z-order.
			User32.ShowWindow(Handle, 4);
			UpdateLayeredWindow();

			MSG msg = new MSG();
			m_exitLoop = false;

			while (!m_exitLoop)
			{
				if (User32.WaitMessage())
				{
					// PM_NOREMOVE lets the code inspect a message first, and GetMessage below then
					// removes it either to discard or to dispatch.
					while (!m_exitLoop && User32.PeekMessage(ref msg, 0, 0, 0, (uint)PeekMessageFlags.PM_NOREMOVE))
					{
						int nWidth = m_oCurrentSize.Width;
						int nHeight = m_oCurrentSize.Height;
						bool bRemoveMessage = false;

						if(msg.message == (int)WindowMessage.WM_MOUSEMOVE)
						{
							POINT screenPoint = MousePositionToScreen(msg);
							// Bounds are inclusive, so a point at X + 13 still counts as inside.
							if((screenPoint.x >= m_oCurrentPoint.X) && (screenPoint.x <= m_oCurrentPoint.X + nWidth) &&
								(screenPoint.y >= m_oCurrentPoint.Y) && (screenPoint.y <= m_oCurrentPoint.Y + nHeight))
							{
								bRemoveMessage = true;
							}
							else if(User32.GetMessage(ref msg, 0, 0, 0))
							{
								User32.TranslateMessage(ref msg);
								User32.DispatchMessage(ref msg);
								// The message is already removed and dispatched, so the
								// discard-or-dispatch step is skipped.
								continue;
							}
						}
						
						// WM_LBUTTONUP
						if(msg.message == 0x0202)
						{
							POINT mousepoint = MousePositionToScreen(msg);
							if((mousepoint.x >= m_oCurrentPoint.X) && (mousepoint.x <= m_oCurrentPoint.X + nWidth) &&
								(mousepoint.y >= m_oCurrentPoint.Y) && (mousepoint.y <= m_oCurrentPoint.Y + nHeight))
							{
								bRemoveMessage = true;
								// Hide sets m_exitLoop, so both loops end once this message is
								// discarded.
								Hide();
								MousePositionToClient(mousepoint);
							}
						}

						if(bRemoveMessage)
						{
							MSG msgcls = new MSG();
							// Removes the peeked message into a scratch MSG without dispatching
							// it.
							User32.GetMessage(ref msgcls, 0, 0, 0);
							bRemoveMessage = false;
						}
						else if(User32.GetMessage(ref msg, 0, 0, 0))
						{
							User32.TranslateMessage(ref msg);
							User32.DispatchMessage(ref msg);
						}

					}
				}
			}
		}

		public void Hide()
		{
			// Read by the loop in Show, which keeps running until this flag is set.
			m_exitLoop = true;
			Visible = false;
			User32.ShowWindow(Handle, (int)ShowWindowCommands.SW_HIDE);
		}

		protected override void WndProc(ref Message m)
		{
			int message = m.Msg;

			if (message == (int)WindowMessage.WM_ACTIVATEAPP)
			{
				// A change in application activation hides the selector, which ends the loop in
				// Show, and the message still goes to the base handler.
				Hide();
				base.WndProc(ref m);
				return;
			}

			// Other message pass through
			base.WndProc (ref m);
		}
	}
}
