using System.IO;
using System.Reflection;
using System.Security;

namespace SolroRa.EntrySet.Lists.Common
{
	[SecuritySafeCritical]
	class Helper
	{
		/// <summary>
		/// The name gets the "SolroRa.EntrySet.Lists." prefix, so "HelpMeSelector.png" resolves to
		/// "SolroRa.EntrySet.Lists.HelpMeSelector.png".
		/// </summary>
		public static Stream GetResourceStream(string resourceName)
		{
			Assembly thisAssembly = Assembly.GetAssembly(typeof(Design.HelpMeButtonCtrl));
			return thisAssembly.GetManifestResourceStream("SolroRa.EntrySet.Lists." + resourceName);
		}
	}
}
