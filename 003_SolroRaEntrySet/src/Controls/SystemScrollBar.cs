using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Controls
{
	/// <summary>
	/// The system scroll bar as a control: a horizontal or vertical bar, as the subclass says,
	/// filling the control and passing its values and Scroll event on.
	/// </summary>
	[ToolboxItem(false)]
	public abstract class SystemScrollBar : Control
	{
		readonly ScrollBar m_bar;

		protected SystemScrollBar()
		{
			m_bar = IsHorizontal ? (ScrollBar)new HScrollBar() : new VScrollBar();
			m_bar.Dock = DockStyle.Fill;
			m_bar.Scroll += (s, e) => { if (Scroll != null) Scroll(this, e); };
			Controls.Add(m_bar);
			Size = m_bar.Size;
		}

		protected abstract bool IsHorizontal { get; }

		public event ScrollEventHandler Scroll;
		public int Value { get { return m_bar.Value; } set { m_bar.Value = value; } }
		public int Minimum { get { return m_bar.Minimum; } set { m_bar.Minimum = value; } }
		public int Maximum { get { return m_bar.Maximum; } set { m_bar.Maximum = value; } }
		public int LargeChange { get { return m_bar.LargeChange; } set { m_bar.LargeChange = value; } }
		public int SmallChange { get { return m_bar.SmallChange; } set { m_bar.SmallChange = value; } }
	}
}
