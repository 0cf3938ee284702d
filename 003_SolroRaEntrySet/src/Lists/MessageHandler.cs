namespace SolroRa.EntrySet.Lists
{
    using System.Windows.Forms;

    /// <summary>
    /// Describes a windows message handler that can be attached to StuffWindow's WndProcReceipt event
    /// </summary>
    /// <param name="msg">The intercepted message</param>
    public delegate void MessageHandler(Message msg);
}
