/*
 * Turns window messages into application-wide events through one lazily created instance. Its
 * constructor registers a message filter with the WinForms message loop and creates a hidden
 * native window. The filter raises the mouse-button, mouse-move and key-down events, while the
 * hidden window raises AppDeactivated when the application loses activation. Subscribers reach it
 * through Instance, whose first use performs this setup.
 */
using System;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Common
{
   internal class WindowsEvents
   {
      private WindowsEvents()
      {
         // The filter sees messages from the message loop before they are dispatched to their
         // target windows.
         Application.AddMessageFilter(new MsgFilter(this));
         // The hidden window is created so that WM_ACTIVATEAPP reaches this code; the field keeps
         // a reference to it.
         m_listener = new DeactListener(this);
      }

      public static WindowsEvents Instance {
         get {
            if (s_instance == null) {
               s_instance = new WindowsEvents();
            }
            return (s_instance);
         }
      }

      protected void OnMouseButtonMessage(Message msg)
      {
         if (MouseButtonMessage != null) {
            MouseButtonMessage(msg);
         }
      }

      protected void OnKeyDownMessage(Message msg)
      {
         if (KeyDownMessage != null) {
            KeyDownMessage(msg);
         }
      }

      protected void OnMouseMoveMessage(Message msg)
      {
         if (MouseMoveMessage != null) {
            MouseMoveMessage(msg);
         }
      }

      protected void OnAppDeactivated()
      {
         if (AppDeactivated != null) {
            AppDeactivated(this, EventArgs.Empty);
         }
      }

      public event MessageHandler MouseMoveMessage;
      public event MessageHandler MouseButtonMessage;
      public event MessageHandler KeyDownMessage;
      public event EventHandler AppDeactivated;

      private static WindowsEvents s_instance;

      #region Filters

      private DeactListener m_listener;

      class MsgFilter : IMessageFilter
      {
         private readonly WindowsEvents we;
         public MsgFilter(WindowsEvents we)
         {
            this.we = we;
         }

         public bool PreFilterMessage(ref Message m)
         {
            // Button-down messages from both the client and the non-client area, left or right, go
            // to the same event.
            if (m.Msg == (int)Win32.WindowMessage.WM_LBUTTONDOWN || m.Msg == (int)Win32.WindowMessage.WM_RBUTTONDOWN || m.Msg == (int)Win32.WindowMessage.WM_NCLBUTTONDOWN || m.Msg == (int)Win32.WindowMessage.WM_NCRBUTTONDOWN) {
               we.OnMouseButtonMessage(m);
            }
            if (m.Msg == (int)Win32.WindowMessage.WM_MOUSEMOVE) {
               we.OnMouseMoveMessage(m);
            }
            if (m.Msg == (int)Win32.WindowMessage.WM_KEYDOWN) {
               we.OnKeyDownMessage(m);
            }
            // Returning false lets every message continue to its window, so the filter only
            // observes.
            return false;
         }
      }

      class DeactListener : NativeWindow
      {
         private readonly WindowsEvents we;
         public DeactListener(WindowsEvents we)
         {
            this.we = we;
            CreateHandle(new CreateParams());
         }

         protected override void WndProc(ref Message m)
         {
            if (m.Msg == (int)Win32.WindowMessage.WM_ACTIVATEAPP) {
               // A zero wParam means the application is being deactivated; a nonzero value means
               // activation and raises nothing.
               if (m.WParam.ToInt32() == 0) {
                  we.OnAppDeactivated();
               }
            }
            // Every message, including WM_ACTIVATEAPP, still gets default handling.
            base.WndProc(ref m);
         }
      }
      #endregion
   }
}
