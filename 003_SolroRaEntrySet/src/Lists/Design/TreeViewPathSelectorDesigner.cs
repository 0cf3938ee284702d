/*
 * Hides colour, text, background image, input-method and validation properties from the property
 * list of the control this designs.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SolroRa.EntrySet.Lists.Design {
	[DesignTimeVisible(false)]
	[ToolboxItem(false)]
	[SecuritySafeCritical()]
	internal class TreeViewPathSelectorDesigner : ControlDesigner {
		protected override void PreFilterProperties(IDictionary properties) {
			string[] propsToRemove = new string[] { "BackColor", "BackgroundImage", "ForeColor", "RightToLeft", "Text", "ImeMode", "CausesValidation" };
			foreach(string s in propsToRemove) {
				if(properties.Contains(s)) {
					properties.Remove(s);
				}
			}
			// The entries are removed before the base call, so the base filtering sees the reduced
			// set.
			base.PreFilterProperties(properties);
		}
		
	}
}
