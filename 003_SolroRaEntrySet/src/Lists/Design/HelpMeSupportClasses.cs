/*
 * Draws a small help button that switches between a normal and a highlighted image. When clicked,
 * it opens an ActionMenuNative popup built from HelpMeItem entries grouped by their Group name.
 * The owner passes screen-coordinate mouse positions to DoMouseMove, HitTest and DoMouseClick,
 * which convert them to client coordinates. m_Select and m_MenuShow together pick the image in
 * OnPaint, and the menu's MenuHide event clears both. An item click closes the menu, then either
 * starts a browser on a fixed page for four known texts or calls the item's own handler.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.InteropServices.ComTypes;
using System.Security;
using System.Windows.Forms;
using SolroRa.EntrySet.Design;
using SolroRa.EntrySet.Lists.Common;
using Cursors = System.Windows.Forms.Cursors;

namespace SolroRa.EntrySet.Lists.Design
{
	[SecuritySafeCritical]
	[DesignTimeVisible(false)]
	[ToolboxItem(false)]
	class HelpMeButtonCtrl : Control
	{
		#region Data members

		readonly ActionMenuNative m_Menu = new ActionMenuNative();
		readonly Image m_image;
		readonly Image m_image2;
		/// <summary>
		/// True while the popup is open, so the highlighted image stays even after the mouse leaves
		/// the button.
		/// </summary>
		bool m_MenuShow;
		internal bool m_Select;

		#endregion

		#region Constructor/Destructor

		public HelpMeButtonCtrl(string nameControl, List<HelpMeItem> helpMeItems, int width)
		{
			m_Menu.Title = "Help Me with " + nameControl;
			m_Menu.Width = width;

			ActionMenuGroup oGroup = null;
			foreach (var item in helpMeItems)
			{
				oGroup = m_Menu.GetMenuGroup(item.Group);
				if (oGroup == null)
				{
					oGroup = m_Menu.AddMenuGroup(item.Group);
				}
				oGroup.Expanded = true;
				if (oGroup.Title == "How Do I")
				{
					oGroup.Expanded = false;
				}
				if (oGroup.Title == "Help")
				{
					oGroup.Expanded = false;
				}
				ActionMenuItem oItem = new ActionMenuItem();
				oItem.Text = item.Text;
				oItem.Tag = item.Keyword;
				oItem.ThemeType = item.ThemeType;
				oItem.Handler = item.Handler;
				oGroup.Items.Add(oItem);
			}

			m_Menu.ItemClick += m_Menu_itemClick;

			m_image = Image.FromStream(Helper.GetResourceStream("HelpMeSelector.png"));
			m_image2 = Image.FromStream(Helper.GetResourceStream("HelpMeSelector_Select.PNG"));
		}
		#endregion

		#region Overrides

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			if (!m_Select && !m_MenuShow)
			{
				e.Graphics.DrawImage(m_image, 0, 0, Width, Height);
			}
			else
			{
				e.Graphics.DrawImage(m_image2, 0, 0, Width, Height);
			}
		}
		#endregion

		#region Methods

		internal bool DoMouseMove(Point p)
		{
			// The hand cursor and the highlight are set only while the point lies inside the
			// button; outside, the highlight is cleared and false is returned.
			p = PointToClient(p);
			if (!ClientRectangle.Contains(p))
			{
				m_Select = false;
				Invalidate();
				return false;
			}
			if (Cursor.Current != Cursors.Hand)
			{
				Cursor.Current = Cursors.Hand;
			}
			m_Select = true;
			Invalidate();
			return true;
		}

		internal bool HitTest(Point p)
		{
			p = PointToClient(p);
			return ClientRectangle.Contains(p);
		}

		internal bool DoMouseClick(Point p)
		{
			p = PointToClient(p);
			if (ClientRectangle.Contains(p))
			{
				if ((m_Menu != null) && (!m_Menu.Visible))
				{
					// Location is relative to the parent, so it is converted through Parent and
					// shifted Width + 2 pixels right, placing the menu just past the button's
					// right edge.
					p = Location;
					p = Parent.PointToScreen(p);
					p.Offset(Width + 2, 0);

					m_Select = true;
					Invalidate();
					m_MenuShow = true;
					// Removing before adding keeps exactly one MenuHide subscription across
					// repeated clicks.
					m_Menu.MenuHide -= m_Menu_MenuHide;
					m_Menu.MenuHide += m_Menu_MenuHide;
					m_Menu.Show(p.X, p.Y);
					return true;
				}
			}
			return false;
		}

		void m_Menu_MenuHide(object sender, EventArgs e)
		{
			m_MenuShow = false;
			m_Select = false;
			Invalidate();
		}
		
		void m_Menu_itemClick(ActionMenuItem oItem)
		{
			try
			{
				m_Menu.Hide();

				if (oItem.Text == "Discussion Forum")
				{
					Process.Start("iexplore.exe", "http://www.vendor.example/links/forum.aspx?id=ESC&ref=Doc");
				}
				else if (oItem.Text == "Request Support")
				{
					Process.Start("iexplore.exe", "http://www.vendor.example/links/support.aspx?id=ESC&ref=Doc");
				}
				else if (oItem.Text == "Show Online FAQ")
				{
					Process.Start("iexplore.exe", "http://www.vendor.example/links/knowledge.aspx?id=ESC&ref=Doc");
				}
				else if (oItem.Text == "Buy Online Now!")
				{
					Process.Start("iexplore.exe", "http://www.vendor.example/links/buy.aspx?id=ESC&ref=Doc&license=OL");
				}
				else
				{
					if (oItem.Handler != null)
					{
						oItem.Handler(oItem, EventArgs.Empty);
					}
				}
			}
			catch (Exception ex)
			{
				// Any failure, whether from starting the browser process or from an item handler,
				// is shown as a message box with the full exception text.
				MessageBox.Show(ex.ToString());
			}
		}
		#endregion

	}

	class HelpMeItem
	{
		public string Keyword;
		public string Text;
		public string Group;
		public string ThemeType = String.Empty;
		public EventHandler Handler;

		public HelpMeItem(string group, string text, string keyword)
		{
			Group = group;
			Text = text;
			Keyword = keyword;
		}

		public HelpMeItem(string group, string text, string keyword, EventHandler handler)
		{
			Group = group;
			Text = text;
			Keyword = keyword;
			Handler = handler;
		}
	}
}
