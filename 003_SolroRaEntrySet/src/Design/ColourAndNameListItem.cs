/*
 * Pairs a colour with a display name, and its text form is just the name.
 */
using System;
using System.Drawing;
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Design {
	[Serializable()]
	[SecuritySafeCritical()]
	internal class ColourAndNameListItem {
		public override string ToString() {
			return Name;
		}

		public Color Colour;
		public string Name;
	}
}
