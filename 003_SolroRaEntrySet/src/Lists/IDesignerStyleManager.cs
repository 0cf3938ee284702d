/*
 * ApplyStyle matches the EventHandler signature, so it can subscribe to events.
 */
namespace SolroRa.EntrySet.Lists
{
    using System;
    using System.Security;

    [SecuritySafeCritical()]
    internal interface IDesignerStyleManager
    {
        void ApplyStyle(object sender, EventArgs e);
    }
}
