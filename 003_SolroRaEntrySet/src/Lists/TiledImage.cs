/*
 * A plain holder that pairs an image with the tiling style used to draw it and an optional
 * padding. The two-argument constructor leaves Padding at its default, which is zero on all sides.
 */
using System.Drawing;
using System.Security.Permissions;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Lists
{
  [System.Security.SecuritySafeCritical]
  internal class TiledImage
  {
    public Image Image;
    public TilingStyle TilingStyle;
    /// <summary>Space kept free around the image inside the filled rectangle.</summary>
    public Padding Padding;

    public TiledImage (Image image, TilingStyle tilingStyle)
    {
      Image = image;
      TilingStyle = tilingStyle;
    }

    public TiledImage (Image image, TilingStyle tilingStyle, Padding padding) : this (image, tilingStyle)
    {
      Padding = padding;
    }
  }
}
