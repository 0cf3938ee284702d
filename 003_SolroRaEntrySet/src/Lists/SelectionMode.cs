/*
 * Numbered 0 to 3. An unassigned field defaults to Single, because Single is 0.
 */
namespace SolroRa.EntrySet.Lists 
{
    using System.Security;

    [SecuritySafeCritical()]
    public enum SelectionMode
    {
        Single = 0, 
        Multiple = 1, 
        MultipleExtended = 2,
        MultiFormSelect = 3
    }
}
