namespace SolroRa.EntrySet.Lists
{
    /// <summary>
    /// Describes a simple method signature
    /// </summary>
    public delegate void SimpleDelegate();
}
