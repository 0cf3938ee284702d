/*
 * Borderless popup whose window is clipped to a rounded rectangle and framed by a border drawn
 * over its client area. Four transparent strips docked to the edges reserve the frame's border
 * thickness, so other docked children sit inside the frame. The frame and background fill are
 * built lazily on first show or paint, and rebuilt whenever VisualManager reports a visual change.
 * Subclasses change the look by overriding RetrieveFrame, RetrieveBackgroundFill and GetRegion.
 * The popup hides on application deactivation or on a click outside its own form.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Security;
using System.Security.Permissions;

using SolroRa.EntrySet.Common.Win32Api;
using SolroRa.EntrySet.Lists;

namespace SolroRa.EntrySet.Common
{
	[SecuritySafeCritical()]
	[DesignTimeVisible(false)]
	[ToolboxItem(false)]
	internal class OfficePopupContainer: PopupContainer
	{
		#region - FillControl -
		[DesignTimeVisible(false), ToolboxItem(false)]
		internal class FillControl: Control
		{
			public FillControl()
			{
				SetStyle(ControlStyles.SupportsTransparentBackColor, true);
				BackColor = Color.Transparent;
			}
		}
		#endregion

		/// <summary>
		/// Spacer strips, one per edge, sized in OnReloadAppearance to the frame's border widths.
		/// </summary>
		readonly FillControl m_fill1, m_fill2, m_fill3, m_fill4;

		bool m_appearanceLoaded = false;
		
		/// <summary>
		/// Read only by the default RetrieveFrame, so a change shows up on the next appearance
		/// reload.
		/// </summary>
		protected Color m_borderColor = Color.Gray;
		
		Object m_background = null;
		Frame m_frame = null;

		Region m_rgn = null;

		public OfficePopupContainer()
		{
			m_fill1 = new FillControl();
			m_fill1.Dock = DockStyle.Top;

			m_fill2 = new FillControl();
			m_fill2.Dock = DockStyle.Bottom;

			m_fill3 = new FillControl();
			m_fill3.Dock = DockStyle.Left;

			m_fill4 = new FillControl();
			m_fill4.Dock = DockStyle.Right;

			Controls.Add(m_fill1);
			Controls.Add(m_fill2);
			Controls.Add(m_fill3);
			Controls.Add(m_fill4);

			WindowsEvents.Instance.AppDeactivated += new EventHandler(Events_appDeactivated);
			WindowsEvents.Instance.MouseButtonMessage += new MessageHandler(Events_MouseButtonMessage);
			VisualManager.Instance.RegisterVisualChangeHandler(new SimpleDelegate(OnReloadAppearance));

			SetStyle(ControlStyles.DoubleBuffer, true);
		}

		protected override void Dispose(bool disposing)
		{
			WindowsEvents.Instance.AppDeactivated -= new EventHandler(Events_appDeactivated);
			WindowsEvents.Instance.MouseButtonMessage -= new MessageHandler(Events_MouseButtonMessage);
			VisualManager.Instance.UnregisterVisualChangeHandler(new SimpleDelegate(OnReloadAppearance));
			base.Dispose(disposing);
		}

		/// <summary>
		/// Appearance and window region are applied before the base class shows the window, so the
		/// popup first appears with its final shape.
		/// </summary>
		public override void ShowUp(Control realParent, Point topLeft, bool animate)
		{
			if (! m_appearanceLoaded)
				OnReloadAppearance();

			RefreshRegion();

			base.ShowUp(realParent, topLeft, animate);
		}

		protected virtual Object RetrieveBackgroundFill()
		{
			return Color.White;
		}
        
		protected virtual Frame RetrieveFrame()
		{
			return new LineFrame(m_borderColor);
		}

		/// <summary>
		/// The rectangle is one pixel larger than the size, e.g. a 200x100 popup gives a 201x101
		/// rectangle with corner value 1.
		/// </summary>
		protected virtual Region GetRegion()
		{
			return RoundRectUtils.GetInstance().GetRoundRectRegion(
				new Rectangle(new Point(0, 0), Size + new Size(1, 1)), 1);
		}

		protected void RefreshRegion()
		{
			if (m_rgn != null)
				m_rgn.Dispose();

			m_rgn = GetRegion();
			// RefreshRegion runs from ShowUp and from every OnResize, so the window shape tracks
			// the current size.
			Win32.SetWindowRgn(this.FormHandle, m_rgn.GetHrgn(StringDrawUtils.GetInstance().DummyGraphics), true);
		}

		protected override void OnControlAdded(ControlEventArgs e)
		{
			base.OnControlAdded(e);
			// Moves every FillControl behind the last non-fill control; since WinForms docks
			// children from the end of the collection backward, the strips claim the edges first.
			// Example: [F1,F2,F3,F4,X] gives maxIndex 4; each pass sends the front strip to the
			// end and rechecks the same index (i--), ending as [X,F1,F2,F3,F4].
			int maxIndex = 0;
			for (int i = 0; i < Controls.Count; i++)
				if (! (Controls[i] is FillControl))
					maxIndex = i;
			for (int i = 0; i < maxIndex; i++)
				if (Controls[i] is FillControl)
				{
					Controls.SetChildIndex(Controls[i], Controls.Count - 1);
					i--;
					maxIndex--;
				}
		}

		protected override void OnResize(EventArgs e)
		{
			base.OnResize(e);
			RefreshRegion();
		}

		private void Events_appDeactivated(object sender, EventArgs e)
		{
			if (Shown)
				Hide();
		}

		private void Events_MouseButtonMessage(System.Windows.Forms.Message msg)
		{
			if (!Shown)
				return;
			// A message for a window whose ancestor (flag 2u) is not this form counts as an
			// outside click.
			if (Win32.GetAncestor(msg.HWnd, 2u) != FormHandle)
				Hide();
 		}

		// OnReloadAppearance
		//=============================================================
		protected virtual void OnReloadAppearance()
		{
			if (! m_appearanceLoaded)
				m_appearanceLoaded = true;

			m_frame = RetrieveFrame();
			m_background = RetrieveBackgroundFill();

			// Strip sizes equal the frame's border widths, insetting docked content by the frame
			// thickness.
			m_fill1.Height = m_frame.Border.Top;
			m_fill2.Height = m_frame.Border.Bottom;
			m_fill3.Width = m_frame.Border.Left;
			m_fill4.Width = m_frame.Border.Right;

			Invalidate();
		}

		protected override void OnPaintBackground(PaintEventArgs pevent)
		{
			// Painting can come before ShowUp, so both paint paths load appearance on demand.
			if (!m_appearanceLoaded)
				OnReloadAppearance();

			DrawUtils.DrawFillObject(pevent.Graphics, m_background, ClientRectangle);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			if (!m_appearanceLoaded)
				OnReloadAppearance();
			base.OnPaint(e);

			// The frame is drawn after base painting so it lies on top.
			m_frame.Draw(e.Graphics, ClientRectangle);
		}
	}
}
