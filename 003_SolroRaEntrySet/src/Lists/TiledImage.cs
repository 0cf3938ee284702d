using System.Drawing;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Lists
{
  /// <summary>
  /// Keeps an image together with the tiling style used to draw it.
  /// </summary>
  [System.Security.SecuritySafeCritical]
  internal class TiledImage
  {
    public Image Image;
    public TilingStyle TilingStyle;

    public TiledImage (Image image, TilingStyle tilingStyle)
    {
      Image = image;
      TilingStyle = tilingStyle;
    }
  }
}
