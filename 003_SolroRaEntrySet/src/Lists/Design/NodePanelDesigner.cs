/*
 * Design-time behaviour for a parent panel: it can be resized only from its bottom edge, shows no
 * snap grid, hides layout and appearance properties, and is drawn with a double dotted outline.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SolroRa.EntrySet.Lists.Design {
	[DesignTimeVisible(false)]
	[ToolboxItem(false)]
	[SecuritySafeCritical()]
	internal sealed class NodePanelDesigner : System.Windows.Forms.Design.ParentControlDesigner {
		/// <summary>
		/// Override this to only enable moving and resizing on the bottom
		/// of the control.
		/// </summary>
		public override System.Windows.Forms.Design.SelectionRules SelectionRules {
			get {
				return System.Windows.Forms.Design.SelectionRules.Visible | System.Windows.Forms.Design.SelectionRules.BottomSizeable;
			}
		}

		protected override bool DrawGrid {
			get {
				// No grid is ever drawn, though a set value is still passed on to the base.
				return false;
			}

			set {
				base.DrawGrid = value;
			}
		}

		protected override void PostFilterProperties(IDictionary properties) {
			base.PostFilterProperties(properties);
			// Removal runs after base filtering, so these entries are gone from the final list;
			// absent names are skipped.
			string[] propsToRemove = new string[] { "Anchor", "BackgroundImage", "Font", "ForeColor", "RightToLeft", "Text", "DockPadding", "Dock", "DrawGrid", "Location", "Visible" };
			foreach(string s in propsToRemove) {
				if(properties.Contains(s)) {
					properties.Remove(s);
				}
			}
		}

		protected override void OnPaintAdornments(PaintEventArgs pe) {
			Pen pen = new Pen(SystemBrushes.ControlDarkDark, 1.0f);
			pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
			pe.Graphics.DrawRectangle(pen, 0, 0, Control.Width - 1, Control.Height - 1);
			// The inner rectangle is inset one pixel per side, so a 100x50 panel draws 99x49 at
			// 0,0, then 97x47 at 1,1.
			pe.Graphics.DrawRectangle(pen, 1, 1, Control.Width - 3, Control.Height - 3);
		}
	}
}
