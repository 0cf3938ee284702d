using System;
using System.ComponentModel;
using System.Drawing;

namespace SolroRa.EntrySet.Lists
{
	/// <summary>Every change to a style object is announced here, so the trees drawn with it repaint.</summary>
	internal static class StyleChange
	{
		internal static event EventHandler Changed;

		internal static void Set<T>(ref T field, T value)
		{
			field = value;
			if (Changed != null) Changed(null, EventArgs.Empty);
		}
	}

	/// <summary>Look of a whole tree: background, border, lines, flag column and the default node style.</summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class TreeViewStyle
	{
		Color m_back = SystemColors.Window, m_border = SystemColors.ControlDark, m_fade = SystemColors.Window;
		Color m_flagsBack = Color.Transparent, m_flagsFade = SystemColors.Window, m_flash = Color.Red, m_line = Color.Gray;
		FillStyle m_fill = FillStyle.Flat;
		int m_spaceH = 4, m_spaceV = 2;
		bool m_subitems;
		NodeStyle m_node = new NodeStyle();

		public Color BackColor { get => m_back; set => StyleChange.Set(ref m_back, value); }
		public Color BorderColor { get => m_border; set => StyleChange.Set(ref m_border, value); }
		/// <summary>Second colour of the background when FillStyle is a fading one.</summary>
		public Color FadeColor { get => m_fade; set => StyleChange.Set(ref m_fade, value); }
		public FillStyle FillStyle { get => m_fill; set => StyleChange.Set(ref m_fill, value); }
		public Color FlagsBackColor { get => m_flagsBack; set => StyleChange.Set(ref m_flagsBack, value); }
		public Color FlagsFadeColor { get => m_flagsFade; set => StyleChange.Set(ref m_flagsFade, value); }
		public Color FlashColor { get => m_flash; set => StyleChange.Set(ref m_flash, value); }
		public Color LineColor { get => m_line; set => StyleChange.Set(ref m_line, value); }
		/// <summary>Gap in pixels between a node's image and its text.</summary>
		public int NodeSpaceHorizontal { get => m_spaceH; set => StyleChange.Set(ref m_spaceH, value); }
		/// <summary>Extra height in pixels of every row.</summary>
		public int NodeSpaceVertical { get => m_spaceV; set => StyleChange.Set(ref m_spaceV, value); }
		/// <summary>Marks collapsed nodes that have children with a small arrow after their text.</summary>
		public bool ShowSubitemsIndicator { get => m_subitems; set => StyleChange.Set(ref m_subitems, value); }
		public NodeStyle NodeStyle { get => m_node; set => StyleChange.Set(ref m_node, value ?? new NodeStyle()); }
	}

	/// <summary>
	/// Look of nodes. An empty colour, a null font or sub-style is unset: a node's own style then
	/// falls back on the tree's node style, and that on the control's defaults.
	/// </summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class NodeStyle
	{
		Color m_fore, m_hoverBack, m_hoverFore, m_selBack, m_selBorder, m_selFore, m_underline;
		Font m_font;
		FillStyle? m_selFill;
		CheckBoxStyle m_check;
		ExpandBoxStyle m_expand;
		NodeTooltipStyle m_tooltip;

		public Font Font { get => m_font; set => StyleChange.Set(ref m_font, value); }
		public Color ForeColor { get => m_fore; set => StyleChange.Set(ref m_fore, value); }
		public Color HoverBackColor { get => m_hoverBack; set => StyleChange.Set(ref m_hoverBack, value); }
		public Color HoverForeColor { get => m_hoverFore; set => StyleChange.Set(ref m_hoverFore, value); }
		public Color SelectedBackColor { get => m_selBack; set => StyleChange.Set(ref m_selBack, value); }
		public Color SelectedBorderColor { get => m_selBorder; set => StyleChange.Set(ref m_selBorder, value); }
		public Color SelectedForeColor { get => m_selFore; set => StyleChange.Set(ref m_selFore, value); }
		/// <summary>Colour of the line under the text of the node the mouse is over.</summary>
		public Color UnderlineColor { get => m_underline; set => StyleChange.Set(ref m_underline, value); }
		public FillStyle SelectedFillStyle { get => m_selFill ?? FillStyle.Flat; set => StyleChange.Set(ref m_selFill, value); }
		public CheckBoxStyle CheckBoxStyle { get => m_check ?? (m_check = new CheckBoxStyle()); set => StyleChange.Set(ref m_check, value); }
		public ExpandBoxStyle ExpandBoxStyle { get => m_expand ?? (m_expand = new ExpandBoxStyle()); set => StyleChange.Set(ref m_expand, value); }
		public NodeTooltipStyle TooltipStyle { get => m_tooltip ?? (m_tooltip = new NodeTooltipStyle()); set => StyleChange.Set(ref m_tooltip, value); }

		internal FillStyle? RawSelectedFillStyle => m_selFill;
		internal CheckBoxStyle RawCheckBoxStyle => m_check;
		internal ExpandBoxStyle RawExpandBoxStyle => m_expand;
		internal NodeTooltipStyle RawTooltipStyle => m_tooltip;
	}

	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class CheckBoxStyle
	{
		Color m_back = SystemColors.Window, m_border = SystemColors.ControlDark, m_check = SystemColors.ControlText;
		Color m_hoverBack = SystemColors.Window, m_hoverBorder = SystemColors.Highlight, m_hoverCheck = SystemColors.ControlText;

		public Color BackColor { get => m_back; set => StyleChange.Set(ref m_back, value); }
		public Color BorderColor { get => m_border; set => StyleChange.Set(ref m_border, value); }
		public Color CheckColor { get => m_check; set => StyleChange.Set(ref m_check, value); }
		public Color HoverBackColor { get => m_hoverBack; set => StyleChange.Set(ref m_hoverBack, value); }
		public Color HoverBorderColor { get => m_hoverBorder; set => StyleChange.Set(ref m_hoverBorder, value); }
		public Color HoverCheckColor { get => m_hoverCheck; set => StyleChange.Set(ref m_hoverCheck, value); }
	}

	/// <summary>Look of the box with + or - that expands and collapses a node.</summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class ExpandBoxStyle
	{
		Color m_back = SystemColors.Window, m_border = SystemColors.ControlDark, m_fore = SystemColors.ControlText;

		public Color BackColor { get => m_back; set => StyleChange.Set(ref m_back, value); }
		public Color BorderColor { get => m_border; set => StyleChange.Set(ref m_border, value); }
		public Color ForeColor { get => m_fore; set => StyleChange.Set(ref m_fore, value); }
	}

	/// <summary>Look of the tooltip shown for a node; a null font means the tree's font.</summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class NodeTooltipStyle
	{
		Color m_back = SystemColors.Info, m_border = SystemColors.ControlDark, m_fore = SystemColors.InfoText;
		Font m_font;

		public Color BackColor { get => m_back; set => StyleChange.Set(ref m_back, value); }
		public Color BorderColor { get => m_border; set => StyleChange.Set(ref m_border, value); }
		public Font Font { get => m_font; set => StyleChange.Set(ref m_font, value); }
		public Color ForeColor { get => m_fore; set => StyleChange.Set(ref m_fore, value); }
	}

	/// <summary>Captions of the node commands (add, collapse, copy, delete, edit, expand) for a host that offers them.</summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class ContextMenuStrings
	{
		public string AddNode { get; set; }
		public string Collapse { get; set; }
		public string Copy { get; set; }
		public string DeleteNode { get; set; }
		public string EditNode { get; set; }
		public string Expand { get; set; }
	}

	/// <summary>Style of a tree-view path selector; the designer builds it through its parameterless constructor.</summary>
	[TypeConverter(typeof(TreeViewPathSelectorStyleConverter))]
	public class TreeViewPathSelectorStyle
	{
	}
}
