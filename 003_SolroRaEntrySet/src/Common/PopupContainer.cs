using System;
using System.Drawing;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Common
{
	/// <summary>
	/// A control that shows as a popup: it sits in a borderless top-most window of its own size,
	/// placed on screen at a point of the control that opens it.
	/// </summary>
	internal class PopupContainer : Control
	{
		readonly Form m_form = new Form { FormBorderStyle = FormBorderStyle.None, ShowInTaskbar = false, StartPosition = FormStartPosition.Manual, TopMost = true };
		Timer m_fade;

		public PopupContainer()
		{
			m_form.Controls.Add(this);
		}

		public bool Shown { get { return m_form.Visible; } }

		public IntPtr FormHandle { get { return m_form.Handle; } }

		/// <summary>Shows the popup with its top-left corner at topLeft, given in realParent's client coordinates.</summary>
		public virtual void ShowUp(Control realParent, Point topLeft, bool animate)
		{
			m_form.Location = realParent.PointToScreen(topLeft);
			m_form.ClientSize = Size;
			m_form.Opacity = animate ? 0.2 : 1.0;
			m_form.Show(realParent.FindForm());
			if (!animate) return;
			m_fade = new Timer { Interval = 20 };
			m_fade.Tick += (s, e) => { m_form.Opacity = Math.Min(1.0, m_form.Opacity + 0.2); if (m_form.Opacity >= 1.0) m_fade.Stop(); };
			m_fade.Start();
		}

		public new void Hide()
		{
			if (m_fade != null) m_fade.Stop();
			m_form.Hide();
		}

		protected override void OnSizeChanged(EventArgs e)
		{
			base.OnSizeChanged(e);
			Location = Point.Empty;
			m_form.ClientSize = Size;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && !m_form.IsDisposed)
			{
				m_form.Controls.Remove(this);
				m_form.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
