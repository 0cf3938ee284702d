/*
 * Drop-down popup that hides itself when the application is deactivated, when a mouse button
 * message arrives for a window outside this popup's form, or when Escape is pressed while it is
 * shown. Its three handlers hang on the shared WindowsEvents singleton from construction until
 * Dispose.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel.Design;
using System.Security;
using System.Security.Permissions;

using SolroRa.EntrySet.Common.Win32Api;

namespace SolroRa.EntrySet.Common
{
	internal class DropDownPopupContainer : OfficeResizablePopupContainer
	{
		public DropDownPopupContainer()
		{
			WindowsEvents.Instance.AppDeactivated += new EventHandler(Events_appDeactivated);
			WindowsEvents.Instance.MouseButtonMessage += new MessageHandler(Events_MouseButtonMessage);
			WindowsEvents.Instance.KeyDownMessage += new MessageHandler(Events_keyDownMessage);

			SetStyle(ControlStyles.DoubleBuffer, true);
		}

		/// <summary>
		/// Chains to the parameterless constructor first, so the inherited resizer and the event
		/// subscriptions already exist when showFooter sets the grip's visibility.
		/// </summary>
		public DropDownPopupContainer(bool showFooter)
			: this()
		{
			ResizerVisible = showFooter;
		}

		protected override void Dispose(bool disposing)
		{
			// Removing a freshly created delegate works because delegates compare equal by target
			// and method.
			WindowsEvents.Instance.AppDeactivated -= new EventHandler(Events_appDeactivated);
			WindowsEvents.Instance.MouseButtonMessage -= new MessageHandler(Events_MouseButtonMessage);
			WindowsEvents.Instance.KeyDownMessage -= new MessageHandler(Events_keyDownMessage);
			base.Dispose(disposing);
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
			if (Win32.GetAncestor(msg.HWnd, 2u) != FormHandle)
				Hide();
 		}

		private void Events_keyDownMessage(System.Windows.Forms.Message msg)
		{
			if (!Shown)
				return;
			// WParam of a key-down message carries the key code, compared here with Keys.Escape.
			if ((int) msg.WParam == (int) System.Windows.Forms.Keys.Escape)
				Hide();
 		}

		protected override void OnSizeChanged(EventArgs e)
		{
			base.OnSizeChanged(e);
		}
	}
}
