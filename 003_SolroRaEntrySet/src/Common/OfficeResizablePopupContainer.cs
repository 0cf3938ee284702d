/*
 * Office popup with a resizing grip child that is kept right after the other content controls and
 * ahead of the border fill strips in child order. The grip's visibility is exposed as
 * ResizerVisible, and the popup's Text is mirrored onto it.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Security;
using System.Security.Permissions;

using SolroRa.EntrySet.Common.Win32Api;

namespace SolroRa.EntrySet.Common
{
	// OfficeResizablePopupContainer
	//=====================================================================
	/// <summary>Popup container that has a resizing grip</summary>
    [SecuritySafeCritical()]
	[DesignTimeVisible(false)]
	[ToolboxItem(false)]
	internal class OfficeResizablePopupContainer : OfficePopupContainer
	{
		readonly OfficeResizingControl m_resizer;

		public OfficeResizablePopupContainer()
		{
			m_resizer = new OfficeResizingControl();
			Text = string.Empty;
			Controls.Add(m_resizer);
		}

		protected override void OnSizeChanged(EventArgs e)
		{
			base.OnSizeChanged(e);
		}

		protected override void OnControlAdded(ControlEventArgs e)
		{
			base.OnControlAdded(e);
			int maxIndex = 0;
			for (int i = 0; i < Controls.Count; i++)
				if (! (Controls[i] is OfficePopupContainer.FillControl))
					maxIndex = i;
			// m_resizer is still null while the base constructor adds the fill strips, hence the
			// check. Example: adding X to [R,F1,F2,F3,F4] gives [R,X,F1,F2,F3,F4] after the base
			// reorder, then R moves to index 1, giving [X,R,F1,F2,F3,F4].
			if (m_resizer != null && Controls.Contains(m_resizer))
			{
				maxIndex = Math.Max(maxIndex, 0);
				if (Controls.GetChildIndex(m_resizer) != maxIndex)
					Controls.SetChildIndex(m_resizer, maxIndex);
			}
		}

		public bool ResizerVisible
		{
			set { m_resizer.Visible = value; }
			get { return m_resizer.Visible; }
		}

		protected override void OnTextChanged(EventArgs e)
		{
			base.OnTextChanged(e);
			// The constructor clears Text, so the grip starts empty.
			m_resizer.Text = Text;
		}
	}
}
