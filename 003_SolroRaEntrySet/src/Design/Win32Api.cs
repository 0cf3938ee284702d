using System;
using System.Runtime.InteropServices;

namespace SolroRa.EntrySet.Design
{
	enum ShowWindowCommands { SW_HIDE = 0, SW_SHOWNA = 8 }

	[StructLayout(LayoutKind.Sequential)]
	struct MSG
	{
		public IntPtr hwnd;
		public int message;
		public IntPtr wParam;
		public IntPtr lParam;
		public int time;
		public POINT pt;
	}

	[StructLayout(LayoutKind.Sequential, Pack = 1)]
	struct BLENDFUNCTION
	{
		public byte BlendOp;
		public byte BlendFlags;
		public byte SourceConstantAlpha;
		public byte AlphaFormat;
	}

	static class WinNT
	{
		public const byte AC_SRC_OVER = 0x00;
		public const byte AC_SRC_ALPHA = 0x01;
	}

	static class User32
	{
		public const int ULW_ALPHA = 0x02;
		[DllImport("user32.dll")] public static extern bool ShowWindow(IntPtr hWnd, int nCmdShow);
		[DllImport("user32.dll")] public static extern IntPtr GetDC(IntPtr hWnd);
		[DllImport("user32.dll")] public static extern int ReleaseDC(IntPtr hWnd, IntPtr hDC);
		[DllImport("user32.dll")] public static extern bool ScreenToClient(IntPtr hWnd, ref POINT pt);
		[DllImport("user32.dll")] public static extern bool ClientToScreen(IntPtr hWnd, ref POINT pt);
		[DllImport("user32.dll")] public static extern bool WaitMessage();
		[DllImport("user32.dll")] public static extern bool PeekMessage(ref MSG msg, int hWnd, uint filterMin, uint filterMax, uint remove);
		[DllImport("user32.dll")] public static extern bool GetMessage(ref MSG msg, int hWnd, uint filterMin, uint filterMax);
		[DllImport("user32.dll")] public static extern bool TranslateMessage(ref MSG msg);
		[DllImport("user32.dll")] public static extern IntPtr DispatchMessage(ref MSG msg);
		[DllImport("user32.dll")]
		public static extern bool UpdateLayeredWindow(IntPtr hwnd, IntPtr hdcDst, ref POINT pptDst, ref SIZE psize, IntPtr hdcSrc, ref POINT pprSrc, int crKey, ref BLENDFUNCTION pblend, int dwFlags);
	}

	static class Gdi32
	{
		[DllImport("gdi32.dll")] public static extern IntPtr CreateCompatibleDC(IntPtr hDC);
		[DllImport("gdi32.dll")] public static extern IntPtr SelectObject(IntPtr hDC, IntPtr hObject);
		[DllImport("gdi32.dll")] public static extern bool DeleteObject(IntPtr hObject);
		[DllImport("gdi32.dll")] public static extern bool DeleteDC(IntPtr hDC);
	}
}
