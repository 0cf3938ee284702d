/*
 * Turns application-wide Win32 messages into .NET events through a singleton created on first
 * access to Instance. Its constructor registers a message filter with Application that reports
 * left and right button-down messages, in client and non-client areas, through MouseButtonMessage.
 * It also creates a hidden native window that raises AppDeactivated when the application loses
 * activation. Both helpers hold a reference back to the singleton and call its protected raise
 * methods.
 */
using System;
using System.Security;
using System.Windows.Forms;
using WindowMessage = SolroRa.EntrySet.Common.Win32.WindowMessage;

namespace SolroRa.EntrySet.Lists {

    [SecuritySafeCritical]
    public class WindowsEvents
    {
        private WindowsEvents()
        {
            Application.AddMessageFilter(new MsgFilter(this));
            new DeactListener(this);
        }
        protected void OnMouseButtonMessage(Message msg)
        {
            // Copying to a local means an unsubscribe between the null check and the call cannot
            // leave a null delegate to invoke.
            var handlers = MouseButtonMessage;

            if (handlers != null)
                handlers(msg);
        }
        protected void OnAppDeactivated()
        {
            var handlers = AppDeactivated;

            if (handlers != null)
                handlers(this, EventArgs.Empty);
        }

        public static WindowsEvents Instance
        {
            get { return s_instance ?? (s_instance = new WindowsEvents()); }
        }
        public event MessageHandler MouseButtonMessage;
        public event EventHandler AppDeactivated;

        private static WindowsEvents s_instance;

        private class MsgFilter : IMessageFilter
        {
            private readonly WindowsEvents we;

            public MsgFilter(WindowsEvents we)
            {
                this.we = we;
            }
            public bool PreFilterMessage(ref Message m)
            {
                // m.Msg is not a native int -- it is a value that maps to the Win32 type UINT.
                if (m.Msg == (int)WindowMessage.WM_LBUTTONDOWN || m.Msg == (int)WindowMessage.WM_RBUTTONDOWN || m.Msg == (int)WindowMessage.WM_NCLBUTTONDOWN || m.Msg == (int)WindowMessage.WM_NCRBUTTONDOWN)
                {
                    we.OnMouseButtonMessage(m);
                }
                // Returning false lets the click still reach its target window, so observing it
                // never swallows it.
                return false; // Continue routing message.
            }
        }

        private class DeactListener : NativeWindow
        {
            private readonly WindowsEvents we;

            public DeactListener(WindowsEvents we)
            {
                this.we = we;
                // An empty CreateParams gives an invisible top-level window, which can receive the
                // WM_ACTIVATEAPP notification.
                CreateHandle(new CreateParams());
            }
            protected override void WndProc(ref Message m)
            {
                if (m.Msg == (int)WindowMessage.WM_ACTIVATEAPP)
                {
                    // A zero WParam means another application is being activated; activation of
                    // this one is ignored.
                    if (m.WParam.ToInt32() == 0)
                    {
                        we.OnAppDeactivated();
                    }
                }
                base.WndProc(ref m);
            }
        }
    }
}
