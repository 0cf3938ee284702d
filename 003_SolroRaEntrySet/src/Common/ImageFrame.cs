/*
 * Draws a nine-part frame. A 3×3 grid of images, indexed [column, row], is loaded by name from
 * ImageStore. The center image is loaded only for a filled frame. The border thickness is read off
 * the edge images, and Draw tiles each image into its cell of the target rectangle.
 */
using System.Drawing;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;

namespace SolroRa.EntrySet.Common
{
  [SecuritySafeCritical]
  internal class ImageFrame : Frame
  {
    /// <summary>
    /// Cache for Border, where Padding.Empty means not computed yet. A border that works out to all
    /// zeros also equals Padding.Empty, so it is recomputed on every read.
    /// </summary>
    Padding m_border = Padding.Empty;
    internal Image[,] m_images = new Image[3, 3];

    public ImageFrame(string prefix, bool filled)
    {
      for (int i = 0; i < 3; i++)
      {
        for (int j = 0; j < 3; j++)
        {
          if (i == 1 && j == 1 && filled == false)
            continue;
          // The name gets the row part, then the column part: column 0, row 0 gives
          // prefix_TopLeft; column 1, row 2 gives prefix_Bottom; column 0, row 1 gives
          // prefix_Left.
          string name = prefix + "_";
          switch (j)
          {
            case 0:
              name += "Top";
              break;
            case 2:
              name += "Bottom";
              break;
          }
          switch (i)
          {
            case 0:
              name += "Left";
              break;
            case 2:
              name += "Right";
              break;
          }
          if (i == 1 && j == 1)
            name += "Center";

          m_images[i, j] = ImageStore.Instance.GetImage(name);
        }
      }
    }

    public override Padding Border
    {
      get
      {
        if (m_border == Padding.Empty)
        {
          // Only the middle edge images set the thickness. Left and right come from the side
          // images' widths, and top and bottom from the heights of the top and bottom images.
          // Corners are ignored.
          m_border = new Padding(0);
          if (m_images[0, 1] != null) m_border.Left = m_images[0, 1].Width;
          if (m_images[1, 0] != null) m_border.Top = m_images[1, 0].Height;
          if (m_images[2, 1] != null) m_border.Right = m_images[2, 1].Width;
          if (m_images[1, 2] != null) m_border.Bottom = m_images[1, 2].Height;
        }
        return m_border;
      }
    }
    public override void Draw(Graphics gr, Rectangle rect)
    {
      for (int i = 0; i < 3; i++)
      {
        for (int j = 0; j < 3; j++)
        {
          if (m_images[i,j] != null)
          {
            // Example: rect (0, 0, 100×50) with borders 4, 6, 4, 6 gives a center cell of (4, 6,
            // 92×38) and a bottom-right cell of (96, 44, 4×6). Null images leave their cell
            // unpainted.
            Rectangle r = new Rectangle();
            switch (j)
            {
              case 0:
                r.Y = rect.Top;
                r.Height = this.Border.Top;
                break;
              case 1:
                r.Y = rect.Top + this.Border.Top;
                r.Height = rect.Height - this.Border.Vertical;
                break;
              case 2:
                r.Y = rect.Bottom - this.Border.Bottom;
                r.Height = this.Border.Bottom;
                break;
            }
            switch (i)
            {
              case 0:
                r.X = rect.Left;
                r.Width = this.Border.Left;
                break;
              case 1:
                r.X = rect.Left + this.Border.Left;
                r.Width = rect.Width - this.Border.Horizontal;
                break;
              case 2:
                r.X = rect.Right - this.Border.Right;
                r.Width = this.Border.Right;
                break;
            }
            DrawUtils.DrawImageTiled(gr, m_images[i, j], r);
          }
        }
      }
    }
  }
}
