using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Common
{
	/// <summary>
	/// The library's run-time licence check: outside a designer, a control of the library runs only
	/// when the application has set the run-time key in Licensing.RunTimeLicenseKey.
	/// </summary>
	internal static class RuntimeEngine
	{
		public static void Run(Type type, Control control)
		{
			if (LicenseManager.UsageMode == LicenseUsageMode.Designtime) return;
			if (string.IsNullOrEmpty(Licensing.RunTimeLicenseKey))
				throw new LicenseException(type, control, type.Name + " needs a run-time licence key (Licensing.RunTimeLicenseKey).");
		}
	}
}
