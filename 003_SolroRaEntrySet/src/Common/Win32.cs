using System;
using System.Runtime.InteropServices;

namespace SolroRa.EntrySet.Common.Win32Api
{
	internal static class NativeMethods
	{
		[DllImport("user32.dll")] internal static extern IntPtr GetAncestor(IntPtr hwnd, uint flags);
		[DllImport("user32.dll")] internal static extern int SetWindowRgn(IntPtr hWnd, IntPtr hRgn, bool redraw);
	}
}

namespace SolroRa.EntrySet.Common
{
	/// <summary>The window messages and calls the popups and event filters of this namespace use.</summary>
	internal static class Win32
	{
		internal enum WindowMessage
		{
			WM_ACTIVATEAPP = 0x1C, WM_KEYDOWN = 0x100, WM_MOUSEMOVE = 0x200, WM_LBUTTONDOWN = 0x201,
			WM_RBUTTONDOWN = 0x204, WM_NCLBUTTONDOWN = 0xA1, WM_NCRBUTTONDOWN = 0xA4
		}

		public static IntPtr GetAncestor(IntPtr hwnd, uint flags) { return Win32Api.NativeMethods.GetAncestor(hwnd, flags); }
		public static int SetWindowRgn(IntPtr hWnd, IntPtr hRgn, bool redraw) { return Win32Api.NativeMethods.SetWindowRgn(hWnd, hRgn, redraw); }
	}
}
