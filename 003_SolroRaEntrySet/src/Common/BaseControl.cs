/*
 * Base Windows Forms control that makes itself selectable and turns animations off by default.
 * GetInnerRectangle gives derived controls the part of the client area not covered by visible
 * children docked to an edge.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using SolroRa.EntrySet.Win32;
using System.ComponentModel;
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
	[ToolboxItem(false), DesignTimeVisible(false), SecuritySafeCritical]
	internal class BaseControl : Control
	{
		public BaseControl()
			: base()
		{
			SetStyle(ControlStyles.Selectable, true);
			AllowAnimations = false;
		}

		protected override void OnGotFocus(EventArgs e)
		{
			base.OnGotFocus (e);
		}

		protected Rectangle GetInnerRectangle()
		{
			Padding p = new Padding(0);
			// Only children docked to Top, Bottom, Left or Right count, and sizes on the same edge
			// add up. For example, two visible 20-pixel Top children leave a top inset of 40.
			foreach (Control c in Controls)
				if (c.Visible)
					switch (c.Dock)
					{
						case DockStyle.Top: p.Top += c.Height; break;
						case DockStyle.Bottom: p.Bottom += c.Height; break;
						case DockStyle.Left: p.Left += c.Width; break;
						case DockStyle.Right: p.Right += c.Width; break;
					}
			return p.SubtractFromRect(ClientRectangle);
		}
		internal bool IsDesignMode { get { return DesignMode; } }
		protected virtual int MinimalizedWidth { get { return 29; } }
		protected bool AllowAnimations { get; set; }
	}
}
