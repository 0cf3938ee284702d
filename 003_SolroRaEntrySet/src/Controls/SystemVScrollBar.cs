/*
 * A vertical scroll bar control built on SystemScrollBar that also serves as an IScrollbar. Each
 * interface member is implemented explicitly and forwards to the control's own property or event,
 * so code holding an IScrollbar reference works on the same state as code holding the control. The
 * constructor hands its runtime type and itself to RuntimeEngine.Run. Orientation is fixed by
 * returning false from IsHorizontal.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Controls
{
	[ToolboxItem(true)]
	[Serializable()]
	[DefaultEvent("Scroll")]
	[System.Reflection.DefaultMember("")]
	[DefaultProperty("")]
	public class SystemVScrollBar : SystemScrollBar, IScrollbar
	{
		public SystemVScrollBar() : base()
		{
			// GetType() gives the actual runtime type, so a subclass passes its own type here
			// rather than SystemVScrollBar.
			SolroRa.EntrySet.Common.RuntimeEngine.Run(GetType(), this);
		}

		/// <summary>
		/// Constant false; this is the only place the class sets its orientation.
		/// </summary>
		protected override bool IsHorizontal
		{
			get
			{
				return false;
			}
		}

		#region IScrollbar interface
		bool IScrollbar.CausesValidation {
			get { return base.CausesValidation;  }
			set { base.CausesValidation = value; }
		}

		Point IScrollbar.Location {
			get { return base.Location; }
			set { base.Location = value; }
		}

		string IScrollbar.Name {
			get { return base.Name; }
			set { base.Name = value; }
		}

		Control IScrollbar.Parent {
			get { return base.Parent;  }
			set { base.Parent = value; }
		}

		int IScrollbar.Height {
			get { return base.Height; }
			set { base.Height = value; }
		}

		int IScrollbar.Width {
			get { return base.Width;  }
			set { base.Width = value; }
		}

		/// <summary>
		/// Value, Maximum, Minimum, LargeChange and SmallChange use unqualified names rather than
		/// base., so any override of them in this class hierarchy is the one called.
		/// </summary>
		int IScrollbar.Value {
			get { return Value; }
			set { Value = value;}
		}

		int IScrollbar.Maximum {
			get { return Maximum; }
			set { Maximum = value;}
		}

		int IScrollbar.Minimum {
			get { return Minimum; }
			set { Minimum = value;}
		}

		bool IScrollbar.Visible {
			get { return base.Visible; }
			set { base.Visible = value;}
		}

		int IScrollbar.Top {
			get { return base.Top; }
			set { base.Top = value;}
		}

		int IScrollbar.Left {
			get { return base.Left; }
			set { base.Left = value;}
		}

		int IScrollbar.LargeChange {
			get { return LargeChange;  }
			set { LargeChange = value; }
		}

		int IScrollbar.SmallChange {
			get { return SmallChange;  }
			set { SmallChange = value; }
		}

		/// <summary>
		/// Right and Bottom are read-only through the interface because Control computes them from
		/// position and size.
		/// </summary>
		int IScrollbar.Right {
			get { return base.Right; }
		}

		int IScrollbar.Bottom {
			get { return base.Bottom; }
		}

		/// <summary>
		/// Handlers added through the interface go onto the control's own Scroll event, so one
		/// removed through either route must be the same delegate.
		/// </summary>
		event ScrollEventHandler IScrollbar.Scroll {
			add    { base.Scroll += value; }
			remove { base.Scroll -= value; }
		}
		#endregion
	}
}
