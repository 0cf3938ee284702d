/*
 * Holds a run-time license key in a static property shared by all callers.
 */
namespace SolroRa.EntrySet
{
    public class Licensing
    {
        #region Constructors

        public Licensing() { }

        #endregion

        #region Properties

        public static string RunTimeLicenseKey { get; set; }

        #endregion
    }//class
}
