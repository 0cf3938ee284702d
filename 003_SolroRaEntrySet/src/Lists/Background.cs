/*
 * Base for list backgrounds. Subclasses paint a rectangle for a given control state, and Border
 * reports how much edge the background takes, which by default is none.
 */
using System.Drawing;
using System.Windows.Forms;
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	abstract class Background
	{
		public abstract void Paint(Graphics gr, Rectangle rect, ControlState state);
		public virtual Padding Border { get { return new Padding(0); } }
	}
}
