/*
 * Loads images by name from the assembly's embedded image resources through one lazily created
 * shared instance, caches every lookup, and picks among state-suffixed image names for a given
 * control state.
 */
using System.Collections;
using System.Drawing;
using System.Resources;
using System.Security;

namespace SolroRa.EntrySet.Lists
{
  [SecuritySafeCritical]
  internal class ImageStore
  {
    #region Images retrieving
    //Gets an image. To spare I/O ops, stores opened images.
    public Image GetImage(string name)
    {
      if (!m_imageCache.ContainsKey(name))
      {
        // The result is stored even when it is null, so a missing name is looked up only once; a
        // resource that is not an Image makes the cast below throw.
        m_imageCache[name] = m_mgr.GetObject(name);
      }
      return (Image)m_imageCache[name];
    }
    //Gets an image suffixed by state list derived from supplied state
    public Image GetImageByState(string source, ControlState cs)
    {
      // Appends a placeholder if there is none, then tries each state string in the order
      // returned: "btn" with states A, B tries "btnA", then "btnB", and returns the first image
      // found, or null.
      if (source.IndexOf("{0}") == -1) source += "{0}";
      var states = CommonProcs.GetControlStateStrings(cs);
      foreach (var state in states)
      {
        var img = GetImage(string.Format(source, state));
        if (img != null)
          return img;
      }
      return null;
    }
    #endregion

    public static ImageStore Instance
    {
      get
      {
        if (s_instance == null)
          s_instance = new ImageStore();
        return s_instance;
      }
    }
    #region Static Variables
    private static ImageStore s_instance;
    #endregion
    #region Variables
    private readonly Hashtable m_imageCache;
    private readonly ResourceManager m_mgr;
    #endregion

    private ImageStore()
    {
      m_imageCache = new Hashtable();
      m_mgr = new ResourceManager("SolroRa.EntrySet.Lists.images", this.GetType().Assembly);
    }
  }
}
