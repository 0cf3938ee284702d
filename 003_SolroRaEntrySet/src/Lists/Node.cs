using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel.Design.Serialization;
using System.Drawing;

namespace SolroRa.EntrySet.Lists
{
	/// <summary>A mark drawn in the tree's flag column next to a node.</summary>
	public class NodeFlag
	{
		public NodeFlag(Color color, NodeFlagStyle style) { Color = color; Style = style; }
		public Color Color { get; set; }
		public NodeFlagStyle Style { get; set; }
	}

	/// <summary>A node of a TreeView: text, key, tag, tooltip, image, style, flag and check box, with child nodes.</summary>
	[DesignerSerializer(typeof(Design.NodeCodeDomSerializer), typeof(CodeDomSerializer))]
	public class Node
	{
		string m_text = "", m_key;
		Image m_image;
		int m_imageIndex = -1;
		NodeStyle m_style;
		NodeStyleSource m_source;
		NodeFlag m_flag;
		bool m_flagVisible, m_checked, m_visible = true;

		public Node() { Nodes = new NodeCollection(this, null); }
		public Node(string text) : this() { m_text = text ?? ""; }
		public Node(string text, string key) : this(text) { m_key = key; }

		public NodeCollection Nodes { get; private set; }
		public Node Parent { get; internal set; }
		internal NodeCollection Owner { get; set; }
		internal TreeView TreeView { get; set; }
		internal bool IsExpanded { get; private set; }

		public string Text { get => m_text; set { m_text = value ?? ""; Changed(); } }
		/// <summary>The text as the tree shows it.</summary>
		public string FormattedText => m_text;
		/// <summary>Name the tree finds the node by (GetNodeByKey); case matters.</summary>
		public string Key
		{
			get => m_key;
			set { if (TreeView != null) TreeView.Unindex(this); m_key = value; if (TreeView != null) TreeView.Index(this); }
		}
		public object Tag { get; set; }
		public string Tooltip { get; set; }
		public Image Image { get => m_image; set { m_image = value; Changed(); } }
		/// <summary>Image from the tree's ImageList, used when Image is not set.</summary>
		public int ImageIndex { get => m_imageIndex; set { m_imageIndex = value; Changed(); } }
		public NodeStyle NodeStyle { get => m_style; set { m_style = value; Changed(); } }
		public NodeStyleSource NodeStyleSource { get => m_source; set { m_source = value; Changed(); } }
		public NodeFlag Flag { get => m_flag; set { m_flag = value; Changed(); } }
		public bool FlagVisible { get => m_flagVisible; set { m_flagVisible = value; Changed(); } }
		public bool AllowDrag { get; set; } = true;
		public bool Checked { get => m_checked; set { m_checked = value; Changed(); } }
		/// <summary>A hidden node is not shown, nor are its children.</summary>
		public bool Visible { get => m_visible; set { m_visible = value; Changed(); } }
		public int IndentLevel => Parent == null ? 0 : Parent.IndentLevel + 1;

		public bool IsSelected
		{
			get => TreeView != null && TreeView.IsSelected(this);
			set { if (TreeView != null) TreeView.Select(this, value); }
		}

		public void Expand() { IsExpanded = true; Changed(); }
		public void Collapse() { IsExpanded = false; Changed(); }

		/// <summary>Expands the node and every node under it.</summary>
		public void ExpandAll()
		{
			IsExpanded = true;
			foreach (Node n in Nodes.List) n.ExpandAll();
			Changed();
		}

		/// <summary>Expands the node's parents and scrolls the tree so the node is in view.</summary>
		public void EnsureVisible()
		{
			for (Node p = Parent; p != null; p = p.Parent) p.IsExpanded = true;
			if (TreeView != null) TreeView.ScrollIntoView(this);
		}

		public void Remove() { if (Owner != null) Owner.Remove(this); }

		/// <summary>Takes the node from where it is and adds it to newParent's nodes.</summary>
		public void MoveTo(Node newParent) { Remove(); newParent.Nodes.Add(this); }

		void Changed() { if (TreeView != null) TreeView.OnNodesChanged(); }
	}

	/// <summary>The child nodes of a node, or the root nodes of a tree.</summary>
	public class NodeCollection : IEnumerable<Node>
	{
		internal readonly List<Node> List = new List<Node>();
		readonly Node m_owner;
		readonly TreeView m_tree;

		internal NodeCollection(Node owner, TreeView tree) { m_owner = owner; m_tree = tree; }

		TreeView Tree => m_owner != null ? m_owner.TreeView : m_tree;

		public int Count => List.Count;
		public Node this[int index] => List[index];

		/// <summary>Adds the node last, or in text order when the tree is Sorted; returns its index.</summary>
		public int Add(Node node)
		{
			int i = List.Count;
			if (Tree != null && Tree.Sorted)
			{
				i = List.FindIndex(n => string.Compare(n.Text, node.Text, StringComparison.CurrentCultureIgnoreCase) > 0);
				if (i < 0) i = List.Count;
			}
			Insert(i, node);
			return List.IndexOf(node);
		}

		/// <summary>Puts the node at index; a node that is elsewhere leaves its old place first.</summary>
		public void Insert(int index, Node node)
		{
			node.Remove();
			List.Insert(Math.Min(index, List.Count), node);
			node.Owner = this;
			node.Parent = m_owner;
			if (Tree != null) Tree.Attach(node);
		}

		/// <summary>Takes the node out of the collection that holds it, as Node.Remove does.</summary>
		public void Remove(Node node)
		{
			NodeCollection owner = node.Owner;
			if (owner == null) return;
			owner.List.Remove(node);
			node.Owner = null;
			node.Parent = null;
			if (node.TreeView != null) node.TreeView.Detach(node);
		}

		public void Clear()
		{
			foreach (Node n in List.ToArray()) Remove(n);
		}

		public NodeEnumerator GetEnumerator() => new NodeEnumerator(List.ToArray());
		IEnumerator<Node> IEnumerable<Node>.GetEnumerator() => GetEnumerator();
		IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
	}

	/// <summary>Walks the nodes a collection held when the walk began.</summary>
	public class NodeEnumerator : IEnumerator<Node>
	{
		readonly Node[] m_nodes;
		int m_index = -1;

		internal NodeEnumerator(Node[] nodes) { m_nodes = nodes; }

		public Node Current => m_nodes[m_index];
		object IEnumerator.Current => Current;
		public bool MoveNext() => ++m_index < m_nodes.Length;
		public void Reset() { m_index = -1; }
		public void Dispose() { }
	}
}
