/*
 * Event data that carries one color in both ColorManagerWheel RGB and HSV form. Both values are
 * set once in the constructor and exposed read-only.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Security;
using System.Security.Permissions;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Design
{
	[ToolboxItem(false), DesignTimeVisible(false), SecuritySafeCritical]
	internal class ColorChangedEventArgs : EventArgs
	{
		private readonly ColorManagerWheel.HSV mHSV;
		private readonly ColorManagerWheel.RGB mRGB;

		 public ColorChangedEventArgs(ColorManagerWheel.RGB RGB, ColorManagerWheel.HSV HSV)
		{
			// Both values are stored exactly as given. Nothing checks that they describe the same
			// color.
			mRGB = RGB;
			mHSV = HSV;
		}

		public ColorManagerWheel.RGB RGB
		{
			get
			{
				return mRGB;
			}
		}

		public ColorManagerWheel.HSV HSV
		{
			get
			{
				return mHSV;
			}
		}
	}
}
