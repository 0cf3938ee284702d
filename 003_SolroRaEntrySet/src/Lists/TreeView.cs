using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Lists
{
	/// <summary>
	/// A tree of nodes drawn by itself: expand boxes, lines, check boxes, images, text and flags,
	/// coloured by Style and each node's own style. Nodes are found by key; one node (or, outside
	/// Single selection mode, several) can be selected.
	/// </summary>
	public class TreeView : ScrollableControl, ISupportInitialize
	{
		const int Indent = 16;
		readonly Dictionary<string, Node> m_keys = new Dictionary<string, Node>();
		readonly List<Node> m_selected = new List<Node>();
		readonly List<Node> m_rows = new List<Node>();
		readonly ToolTip m_tip = new ToolTip { OwnerDraw = true };
		TreeViewStyle m_style = new TreeViewStyle();
		ImageList m_imageList;
		Node m_hover, m_pressed;
		Point m_pressPoint;
		bool m_layoutDirty = true, m_initializing, m_checkBoxes, m_flags = true, m_focusRect = true, m_hideSelection;
		int m_rowHeight = Indent;

		public TreeView()
		{
			Nodes = new NodeCollection(null, this);
			SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
			AutoScroll = true;
			TabStop = true;
			StyleChange.Changed += OnStyleChanged;
			m_tip.Popup += (s, e) => e.ToolTipSize = TextRenderer.MeasureText(m_tip.GetToolTip(this), TooltipFont) + new Size(8, 6);
			m_tip.Draw += DrawTooltip;
		}

		public NodeCollection Nodes { get; private set; }
		public TreeViewStyle Style { get => m_style; set { m_style = value ?? new TreeViewStyle(); OnNodesChanged(); } }
		public ImageList ImageList { get => m_imageList; set { m_imageList = value; Invalidate(); } }
		public bool CheckBoxes { get => m_checkBoxes; set { m_checkBoxes = value; Invalidate(); } }
		/// <summary>Shows the flag column on the right, where nodes with a visible Flag draw it.</summary>
		public bool Flags { get => m_flags; set { m_flags = value; Invalidate(); } }
		public bool FocusRectangle { get => m_focusRect; set { m_focusRect = value; Invalidate(); } }
		/// <summary>Hides the selection while the tree does not have the focus.</summary>
		public bool HideSelection { get => m_hideSelection; set { m_hideSelection = value; Invalidate(); } }
		/// <summary>Nodes added with Add go in text order (case ignored); Insert keeps the index given.</summary>
		public bool Sorted { get; set; }
		public SelectionMode SelectionMode { get; set; }
		// Adding, deleting, editing and drag-arranging nodes with the mouse are not built in; these keep the host's settings.
		public ContextMenuStrings ContextMenuStrings { get; set; }
		public bool AllowAdding { get; set; }
		public bool AllowArranging { get; set; }
		public bool AllowDeleting { get; set; }
		public bool AllowEditing { get; set; }
		public bool AutoDragDrop { get; set; }
		public bool CancelMove { get; set; }

		/// <summary>The selected node (the last one selected when several are); setting it selects only that node.</summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public Node SelectedNode
		{
			get => m_selected.Count == 0 ? null : m_selected[m_selected.Count - 1];
			set { m_selected.Clear(); Select(value, true); Invalidate(); }
		}

		public Node GetNodeByKey(string key)
		{
			Node n;
			return key != null && m_keys.TryGetValue(key, out n) ? n : null;
		}

		public void BeginInit() { m_initializing = true; }
		public void EndInit() { m_initializing = false; OnNodesChanged(); }

		#region Nodes joining and leaving
		internal void Attach(Node node)
		{
			node.TreeView = this;
			Index(node);
			foreach (Node child in node.Nodes.List) Attach(child);
			OnNodesChanged();
		}

		internal void Detach(Node node)
		{
			Unindex(node);
			m_selected.Remove(node);
			if (m_hover == node) m_hover = null;
			node.TreeView = null;
			foreach (Node child in node.Nodes.List) Detach(child);
			OnNodesChanged();
		}

		internal void Index(Node node) { if (node.Key != null) m_keys[node.Key] = node; }

		internal void Unindex(Node node)
		{
			Node n;
			if (node.Key != null && m_keys.TryGetValue(node.Key, out n) && n == node) m_keys.Remove(node.Key);
		}

		internal bool IsSelected(Node node) => m_selected.Contains(node);

		/// <summary>Selects or unselects a node; in Single mode selecting one unselects the others.</summary>
		internal void Select(Node node, bool select)
		{
			if (node == null || node.TreeView != this) return;
			m_selected.Remove(node);
			if (select)
			{
				if (SelectionMode == SelectionMode.Single) m_selected.Clear();
				m_selected.Add(node);
			}
			Invalidate();
		}

		internal void OnNodesChanged()
		{
			m_layoutDirty = true;
			if (!m_initializing) Invalidate();
		}

		void OnStyleChanged(object sender, EventArgs e) { if (!IsDisposed) OnNodesChanged(); }

		protected override void Dispose(bool disposing)
		{
			StyleChange.Changed -= OnStyleChanged;
			if (disposing) m_tip.Dispose();
			base.Dispose(disposing);
		}
		#endregion

		#region Layout
		/// <summary>Lists the shown rows: visible nodes whose parents are all expanded.</summary>
		void EnsureLayout()
		{
			if (!m_layoutDirty) return;
			m_layoutDirty = false;
			m_rows.Clear();
			AddRows(Nodes);
			m_rowHeight = Math.Max(Indent, Math.Max(Font.Height, (Style.NodeStyle.Font ?? Font).Height)) + Style.NodeSpaceVertical;
			AutoScrollMinSize = new Size(0, m_rows.Count * m_rowHeight);
		}

		void AddRows(NodeCollection nodes)
		{
			foreach (Node n in nodes.List)
				if (n.Visible)
				{
					m_rows.Add(n);
					if (n.IsExpanded) AddRows(n.Nodes);
				}
		}

		/// <summary>The node shown at the point (client coordinates), or null.</summary>
		public Node GetNodeAt(Point pt) { return NodeAt(pt.Y); }

		Node NodeAt(int y)
		{
			EnsureLayout();
			int i = (y - AutoScrollPosition.Y) / m_rowHeight;
			return y >= 0 && i < m_rows.Count ? m_rows[i] : null;
		}

		internal void ScrollIntoView(Node node)
		{
			OnNodesChanged();
			EnsureLayout();
			int top = m_rows.IndexOf(node) * m_rowHeight, scroll = -AutoScrollPosition.Y;
			if (top < 0) return;
			if (top < scroll) AutoScrollPosition = new Point(0, top);
			else if (top + m_rowHeight > scroll + ClientSize.Height) AutoScrollPosition = new Point(0, top + m_rowHeight - ClientSize.Height);
		}

		static bool HasNextSibling(Node n)
		{
			List<Node> list = n.Owner.List;
			for (int i = list.IndexOf(n) + 1; i < list.Count; i++) if (list[i].Visible) return true;
			return false;
		}
		#endregion

		#region Styles of a node
		/// <summary>The node styles that apply to a node, nearest first, ending with the tree's.</summary>
		IEnumerable<NodeStyle> StylesOf(Node n)
		{
			for (Node m = n; m != null; m = m.Parent)
			{
				if (m.NodeStyleSource == NodeStyleSource.Parent) continue;
				if (m.NodeStyleSource != NodeStyleSource.Default && m.NodeStyle != null) yield return m.NodeStyle;
				break;
			}
			yield return Style.NodeStyle;
		}

		Color ColorOf(Node n, Func<NodeStyle, Color> get, Color fallback)
		{
			foreach (NodeStyle s in StylesOf(n)) if (!get(s).IsEmpty) return get(s);
			return fallback;
		}

		T StyleOf<T>(Node n, Func<NodeStyle, T> get) where T : class
		{
			foreach (NodeStyle s in StylesOf(n)) if (get(s) != null) return get(s);
			return null;
		}

		Font TooltipFont => (m_hover == null ? null : (StyleOf(m_hover, s => s.RawTooltipStyle) ?? new NodeTooltipStyle()).Font) ?? Font;
		#endregion

		#region Painting
		static void Fill(Graphics g, Rectangle r, Color c1, Color c2, FillStyle style)
		{
			if (r.Width <= 0 || r.Height <= 0) return;
			if (style == FillStyle.Flat || style == FillStyle.Solid || style == FillStyle.Simple)
				using (var b = new SolidBrush(c1)) g.FillRectangle(b, r);
			else
				using (var b = new LinearGradientBrush(r, c1, c2, style == FillStyle.HorizontalFading ? LinearGradientMode.Horizontal
					: style == FillStyle.DiagonalBackward ? LinearGradientMode.BackwardDiagonal : style == FillStyle.DiagonalForward ? LinearGradientMode.ForwardDiagonal : LinearGradientMode.Vertical))
					g.FillRectangle(b, r);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			EnsureLayout();
			Graphics g = e.Graphics;
			Fill(g, ClientRectangle, Style.BackColor, Style.FadeColor, Style.FillStyle);
			int y = AutoScrollPosition.Y;
			int first = Math.Max(0, -y / m_rowHeight), last = Math.Min(m_rows.Count - 1, (ClientSize.Height - y) / m_rowHeight);
			for (int i = first; i <= last; i++) DrawNode(g, m_rows[i], new Rectangle(0, y + i * m_rowHeight, ClientSize.Width, m_rowHeight));
			using (var p = new Pen(Style.BorderColor)) g.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1);
			base.OnPaint(e);
		}

		void DrawNode(Graphics g, Node n, Rectangle r)
		{
			int x = 2 + n.IndentLevel * Indent, mid = r.Top + r.Height / 2;
			using (var pen = new Pen(Style.LineColor) { DashStyle = DashStyle.Dot })
			{
				if (n.Parent != null)
				{
					g.DrawLine(pen, x - Indent / 2, r.Top, x - Indent / 2, HasNextSibling(n) ? r.Bottom : mid);
					g.DrawLine(pen, x - Indent / 2, mid, x + (n.Nodes.Count > 0 ? 3 : Indent - 2), mid);
				}
				for (Node a = n.Parent; a != null && a.Parent != null; a = a.Parent)
					if (HasNextSibling(a)) g.DrawLine(pen, 2 + a.IndentLevel * Indent - Indent / 2, r.Top, 2 + a.IndentLevel * Indent - Indent / 2, r.Bottom);
			}
			if (n.Nodes.Count > 0)
			{
				ExpandBoxStyle es = StyleOf(n, s => s.RawExpandBoxStyle) ?? new ExpandBoxStyle();
				var box = new Rectangle(x + 3, mid - 4, 8, 8);
				using (var b = new SolidBrush(es.BackColor)) g.FillRectangle(b, box);
				using (var p = new Pen(es.BorderColor)) g.DrawRectangle(p, box);
				using (var p = new Pen(es.ForeColor))
				{
					g.DrawLine(p, box.Left + 2, mid, box.Right - 2, mid);
					if (!n.IsExpanded) g.DrawLine(p, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2);
				}
			}
			x += Indent;
			bool hover = n == m_hover;
			if (CheckBoxes)
			{
				CheckBoxStyle cs = StyleOf(n, s => s.RawCheckBoxStyle) ?? new CheckBoxStyle();
				var box = new Rectangle(x + 1, mid - 6, 12, 12);
				using (var b = new SolidBrush(hover ? cs.HoverBackColor : cs.BackColor)) g.FillRectangle(b, box);
				using (var p = new Pen(hover ? cs.HoverBorderColor : cs.BorderColor)) g.DrawRectangle(p, box);
				if (n.Checked)
					using (var p = new Pen(hover ? cs.HoverCheckColor : cs.CheckColor, 2))
						g.DrawLines(p, new[] { new Point(box.Left + 3, mid), new Point(box.Left + 5, mid + 3), new Point(box.Right - 3, mid - 3) });
				x += Indent;
			}
			Image img = n.Image ?? (ImageList != null && n.ImageIndex >= 0 && n.ImageIndex < ImageList.Images.Count ? ImageList.Images[n.ImageIndex] : null);
			if (img != null)
			{
				g.DrawImage(img, new Rectangle(x, mid - 8, 16, 16));
				x += 16 + Style.NodeSpaceHorizontal;
			}

			Font font = StyleOf(n, s => s.Font) ?? Font;
			Size size = TextRenderer.MeasureText(g, n.FormattedText, font);
			var text = new Rectangle(x, r.Top, size.Width + 4, r.Height);
			Color fore = ColorOf(n, s => s.ForeColor, ForeColor);
			if (n.IsSelected && (Focused || !HideSelection))
			{
				Color back = ColorOf(n, s => s.SelectedBackColor, SystemColors.Highlight), border = ColorOf(n, s => s.SelectedBorderColor, Color.Empty);
				FillStyle fs = (n.NodeStyleSource != NodeStyleSource.Default && n.NodeStyle != null ? n.NodeStyle.RawSelectedFillStyle : null) ?? Style.NodeStyle.SelectedFillStyle;
				Fill(g, text, ControlPaint.LightLight(back), back, fs);
				if (!border.IsEmpty) using (var p = new Pen(border)) g.DrawRectangle(p, text.X, text.Y, text.Width - 1, text.Height - 1);
				if (Focused && FocusRectangle) ControlPaint.DrawFocusRectangle(g, text);
				fore = ColorOf(n, s => s.SelectedForeColor, SystemColors.HighlightText);
			}
			else if (hover)
			{
				Color back = ColorOf(n, s => s.HoverBackColor, Color.Empty);
				if (!back.IsEmpty) using (var b = new SolidBrush(back)) g.FillRectangle(b, text);
				fore = ColorOf(n, s => s.HoverForeColor, fore);
			}
			TextRenderer.DrawText(g, n.FormattedText, font, text, fore, TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix);
			Color underline = hover ? ColorOf(n, s => s.UnderlineColor, Color.Empty) : Color.Empty;
			if (!underline.IsEmpty) using (var p = new Pen(underline)) g.DrawLine(p, text.Left + 2, mid + size.Height / 2, text.Right - 2, mid + size.Height / 2);
			if (Style.ShowSubitemsIndicator && !n.IsExpanded && n.Nodes.Count > 0)
				using (var b = new SolidBrush(fore)) g.FillPolygon(b, new[] { new Point(text.Right + 2, mid - 3), new Point(text.Right + 5, mid), new Point(text.Right + 2, mid + 3) });

			if (Flags && n.FlagVisible && n.Flag != null)
			{
				var col = new Rectangle(r.Right - 18, r.Top, 18, r.Height);
				Fill(g, col, Style.FlagsBackColor, Style.FlagsFadeColor, FillStyle.HorizontalFading);
				DrawFlag(g, n.Flag, new Rectangle(col.Left + 3, mid - 6, 12, 12));
			}
		}

		static void DrawFlag(Graphics g, NodeFlag flag, Rectangle r)
		{
			int cx = r.Left + r.Width / 2, cy = r.Top + r.Height / 2;
			using (var b = new SolidBrush(flag.Color))
			using (var p = new Pen(flag.Color, 2))
			using (var f = new Font(FontFamily.GenericSansSerif, 7f, FontStyle.Bold))
				switch (flag.Style)
				{
					case NodeFlagStyle.Flag:
						g.DrawLine(p, r.Left + 2, r.Top, r.Left + 2, r.Bottom);
						g.FillPolygon(b, new[] { new Point(r.Left + 3, r.Top), new Point(r.Right, r.Top + 3), new Point(r.Left + 3, cy + 1) });
						break;
					case NodeFlagStyle.Point: g.FillEllipse(b, cx - 3, cy - 3, 7, 7); break;
					case NodeFlagStyle.Square: g.FillRectangle(b, cx - 4, cy - 4, 9, 9); break;
					case NodeFlagStyle.Diamond: g.FillPolygon(b, new[] { new Point(cx, r.Top), new Point(r.Right, cy), new Point(cx, r.Bottom), new Point(r.Left, cy) }); break;
					case NodeFlagStyle.Arrow: g.FillPolygon(b, new[] { new Point(r.Left + 2, r.Top + 1), new Point(r.Right, cy), new Point(r.Left + 2, r.Bottom - 1) }); break;
					case NodeFlagStyle.ArrowUp: g.FillPolygon(b, new[] { new Point(r.Left, r.Bottom - 2), new Point(cx, r.Top), new Point(r.Right, r.Bottom - 2) }); break;
					case NodeFlagStyle.ArrowDown: g.FillPolygon(b, new[] { new Point(r.Left, r.Top + 2), new Point(cx, r.Bottom), new Point(r.Right, r.Top + 2) }); break;
					case NodeFlagStyle.Lock:
						g.DrawArc(p, cx - 3, r.Top, 6, 8, 180, 180);
						g.FillRectangle(b, r.Left + 1, cy, r.Width - 2, r.Height / 2);
						break;
					case NodeFlagStyle.Warning:
						g.FillPolygon(b, new[] { new Point(cx, r.Top), new Point(r.Right, r.Bottom), new Point(r.Left, r.Bottom) });
						TextRenderer.DrawText(g, "!", f, new Rectangle(r.Left, r.Top + 2, r.Width, r.Height), Color.White, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
						break;
					case NodeFlagStyle.Info:
						g.FillEllipse(b, r);
						TextRenderer.DrawText(g, "i", f, r, Color.White, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
						break;
					case NodeFlagStyle.Exclamation:
					case NodeFlagStyle.Text:
						TextRenderer.DrawText(g, flag.Style == NodeFlagStyle.Text ? "T" : "!", f, r, flag.Color, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
						break;
				}
		}

		void DrawTooltip(object sender, DrawToolTipEventArgs e)
		{
			NodeTooltipStyle ts = (m_hover == null ? null : StyleOf(m_hover, s => s.RawTooltipStyle)) ?? new NodeTooltipStyle();
			using (var b = new SolidBrush(ts.BackColor)) e.Graphics.FillRectangle(b, e.Bounds);
			using (var p = new Pen(ts.BorderColor)) e.Graphics.DrawRectangle(p, e.Bounds.X, e.Bounds.Y, e.Bounds.Width - 1, e.Bounds.Height - 1);
			TextRenderer.DrawText(e.Graphics, e.ToolTipText, TooltipFont, e.Bounds, ts.ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
		}
		#endregion

		#region Mouse and keys

		/// <summary>Raised after the user checks or clears a node's check box.</summary>
		public event Action<Node> AfterCheck;

		void ToggleCheck(Node n)
		{
			n.Checked = !n.Checked;
			AfterCheck?.Invoke(n);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			Focus();
			Node n = NodeAt(e.Y);
			if (n == null || e.Button != MouseButtons.Left) return;
			int x = 2 + n.IndentLevel * Indent;
			if (e.X >= x && e.X < x + Indent && n.Nodes.Count > 0) Toggle(n);
			else if (CheckBoxes && e.X >= x + Indent && e.X < x + 2 * Indent) ToggleCheck(n);
			else if (SelectionMode != SelectionMode.Single && (ModifierKeys & Keys.Control) != 0) n.IsSelected = !n.IsSelected;
			else SelectedNode = n;
			m_pressed = n;
			m_pressPoint = e.Location;
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			m_pressed = null;
		}

		protected override void OnMouseDoubleClick(MouseEventArgs e)
		{
			base.OnMouseDoubleClick(e);
			Node n = NodeAt(e.Y);
			if (n != null && n.Nodes.Count > 0 && e.X >= 2 + (n.IndentLevel + 1) * Indent) Toggle(n);
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			// A node that allows it is dragged (as the Node) once the pressed mouse leaves the drag size.
			Size drag = SystemInformation.DragSize;
			if (m_pressed != null && e.Button == MouseButtons.Left && m_pressed.AllowDrag && (Math.Abs(e.X - m_pressPoint.X) > drag.Width || Math.Abs(e.Y - m_pressPoint.Y) > drag.Height))
			{
				Node dragged = m_pressed;
				m_pressed = null;
				DoDragDrop(dragged, DragDropEffects.Move);
			}
			Node n = NodeAt(e.Y);
			if (n == m_hover) return;
			m_hover = n;
			m_tip.SetToolTip(this, n == null ? null : n.Tooltip);
			Invalidate();
		}

		protected override void OnMouseLeave(EventArgs e)
		{
			base.OnMouseLeave(e);
			m_hover = null;
			Invalidate();
		}

		static void Toggle(Node n) { if (n.IsExpanded) n.Collapse(); else n.Expand(); }

		protected override bool IsInputKey(Keys keyData)
		{
			return (keyData & Keys.KeyCode) >= Keys.Left && (keyData & Keys.KeyCode) <= Keys.Down || base.IsInputKey(keyData);
		}

		protected override void OnKeyDown(KeyEventArgs e)
		{
			base.OnKeyDown(e);
			EnsureLayout();
			Node n = SelectedNode;
			int i = n == null ? -1 : m_rows.IndexOf(n);
			Node go = null;
			switch (e.KeyCode)
			{
				case Keys.Up: go = i > 0 ? m_rows[i - 1] : null; break;
				case Keys.Down: go = i + 1 < m_rows.Count ? m_rows[i + 1] : null; break;
				case Keys.Left: if (n != null && n.IsExpanded) n.Collapse(); else if (n != null) go = n.Parent; break;
				case Keys.Right: if (n != null && !n.IsExpanded && n.Nodes.Count > 0) n.Expand(); else if (i >= 0 && i + 1 < m_rows.Count && m_rows[i + 1].Parent == n) go = m_rows[i + 1]; break;
				case Keys.Space: if (n != null && CheckBoxes) ToggleCheck(n); break;
			}
			if (go == null) return;
			SelectedNode = go;
			go.EnsureVisible();
		}

		protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
		protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }
		protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); OnNodesChanged(); }
		#endregion
	}
}
