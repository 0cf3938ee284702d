using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Design
{
	class ActionMenuItem
	{
		public string Text;
		public object Tag;
		public string ThemeType = String.Empty;
		public EventHandler Handler;
	}

	class ActionMenuGroup
	{
		public readonly string Title;
		public bool Expanded;
		public readonly List<ActionMenuItem> Items = new List<ActionMenuItem>();
		public ActionMenuGroup(string title) { Title = title; }
	}

	delegate void ActionMenuItemClickHandler(ActionMenuItem item);

	/// <summary>
	/// A popup menu of item groups under a title. An expanded group lists its items under its
	/// heading; a collapsed group opens them as a submenu.
	/// </summary>
	class ActionMenuNative
	{
		readonly List<ActionMenuGroup> m_groups = new List<ActionMenuGroup>();
		ContextMenuStrip m_menu;

		public string Title;
		public int Width;
		public event ActionMenuItemClickHandler ItemClick;
		public event EventHandler MenuHide;

		public bool Visible { get { return m_menu != null && m_menu.Visible; } }

		public ActionMenuGroup GetMenuGroup(string title) { return m_groups.Find(g => g.Title == title); }

		public ActionMenuGroup AddMenuGroup(string title)
		{
			var g = new ActionMenuGroup(title);
			m_groups.Add(g);
			return g;
		}

		public void Show(int x, int y)
		{
			m_menu = new ContextMenuStrip { MinimumSize = new Size(Width, 0) };
			m_menu.Items.Add(new ToolStripLabel(Title) { Font = new Font(m_menu.Font, FontStyle.Bold) });
			foreach (var g in m_groups)
			{
				m_menu.Items.Add(new ToolStripSeparator());
				var head = new ToolStripMenuItem(g.Title) { Enabled = !g.Expanded };
				m_menu.Items.Add(head);
				foreach (var item in g.Items)
				{
					var it = item;
					var mi = new ToolStripMenuItem(it.Text, null, (s, e) => { if (ItemClick != null) ItemClick(it); });
					if (g.Expanded) m_menu.Items.Add(mi); else head.DropDownItems.Add(mi);
				}
			}
			m_menu.Closed += (s, e) => { if (MenuHide != null) MenuHide(this, EventArgs.Empty); };
			m_menu.Show(new Point(x, y));
		}

		public void Hide()
		{
			if (m_menu != null) m_menu.Close();
		}
	}
}
