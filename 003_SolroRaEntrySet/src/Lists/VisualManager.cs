/*
 * Serves skin resources (images, colors, frames, per-state fills and general fills) after
 * recoloring them with a global hue shift and saturation factor. Results are kept in two caches:
 * one for the normal look and one for a desaturated disabled look. Each getter asks the current
 * Skin for the raw resource, passes it through the matching Alter method and stores the result by
 * target key. The Alter methods recurse through composite fills down to single colors, which are
 * converted to HSL, shifted and scaled, then converted back. Changing the skin, the fonts, the hue
 * shift or the saturation clears both caches and raises the change events, so callers fetch
 * freshly recolored resources.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Lists
{
  internal class VisualManager
  {
    #region Static Variables
    private static VisualManager s_instance;
    #endregion

    #region Constructors
    /// <summary>
    /// Starts with a blue ribbon skin and neutral color settings: a hue shift of 0 adds nothing and
    /// a saturation factor of 1 keeps saturation. Fields are set directly rather than through the
    /// property setters, so no change event is raised during construction.
    /// </summary>
    private VisualManager()
    {
      m_cache = new Hashtable();
      m_cacheDisabled = new Hashtable();
      m_skin = new BlueRibbonSkin();
      m_hueShift = 0;
      m_saturation = 1;
      this.TransitionTime = 200;
      this.m_font = new Font(FontFamily.GenericSansSerif, 8.25f);
      this.m_ScreenTipFont = new Font(FontFamily.GenericSansSerif, 8.25f);
    }
    #endregion

    #region Getting images/colors/frames/fills
    //Obtains an image for specified target, modified by hue shift and saturation
    public Image GetImage(ImageTarget target)
    {
      // A hit returns the stored object; entries stay until OnVisualChange clears the table, which
      // each setter of a color setting calls.
      if (m_cache.ContainsKey(target))
        return (Image)m_cache[target];
      Image img = Skin.GetImage(target);
      // The help button image is cached exactly as the skin supplies it, without recoloring, while
      // its disabled version is still desaturated.
      if (target != ImageTarget.HelpButton)
        img = this.AlterImage(img);
      m_cache[target] = img;
      return img;
    }
    //Obtains an image for specified target in disabled state
    public Image GetImageDisabled(ImageTarget target)
    {
      if (m_cacheDisabled.ContainsKey(target))
        return (Image)m_cacheDisabled[target];
      Image img = Skin.GetImage(target);
      // Disabled look: hue shift 0 and saturation factor 0, so every pixel loses its saturation
      // while alpha is kept; in standard HSL that is a gray of the same lightness.
      img = AlterImage(img, 0.0, 0.0);
      m_cacheDisabled[target] = img;
      return img;
    }

    //Obtains a color for specified target, modified by hue shift and saturation
    public Color GetColor(ColorTarget target)
    {
      if (m_cache.ContainsKey(target))
        return (Color)m_cache[target];
      Color color = Skin.GetColor(target);
      color = AlterColor(color);
      m_cache[target] = color;
      return color;
    }
    //Obtains a color for specified target, modified by hue shift and saturation
    public Color GetColor(
        ColorTarget target,
        double hue,
        double saturation)
    {
      // Not cached: the caller's shift and factor replace the global ones rather than adding to
      // them, and the result is recomputed on each call, so one target can be drawn in several
      // tints.
      Color color = Skin.GetColor(target);
      color = AlterColor(color, hue, saturation);
      return color;
    }
    //Obtains a color for specified target in disabled state
    public Color GetColorDisabled(ColorTarget target)
    {
      if (m_cacheDisabled.ContainsKey(target))
        return (Color)m_cacheDisabled[target];
      Color color = Skin.GetColor(target);
      color = AlterColor(color, 0.0, 0.0);
      m_cacheDisabled[target] = color;
      return color;
    }

    //Obtains a frame for specified target, modified by hue shift and saturation
    public Frame GetFrame(FrameTarget target)
    {
      if (m_cache.ContainsKey(target))
        return (Frame)m_cache[target];
      Frame frm = Skin.GetFrame(target);
      // For an ImageFrame, AlterFrame recolors the frame's own image grid in place and returns the
      // same object, so what is cached here is the instance the skin returned.
      frm = AlterFrame(frm);
      m_cache[target] = frm;
      return frm;
    }
    //Obtains a frame for specified target in disabled state
    public Frame GetFrameDisabled(FrameTarget target)
    {
      if (m_cacheDisabled.ContainsKey(target))
        return (Frame)m_cacheDisabled[target];
      Frame frm = Skin.GetFrame(target);
      frm = AlterFrame(frm, 0.0, 0.0);
      m_cacheDisabled[target] = frm;
      return frm;
    }

    //Obtains a StateDependentFill object for specified target, 
    //modified by hue shift and saturation
    public StateDependentFill GetStateDependentFill(StateDependentFillTarget target)
    {
      if (m_cache.ContainsKey(target))
        return (StateDependentFill)m_cache[target];
      StateDependentFill fill = Skin.GetStateDependentFill(target);
      fill = AlterStateDependentFill(fill);
      m_cache[target] = fill;
      return fill;
    }
    //Obtains a StateDependentFill object for specified target in disabled state
    public StateDependentFill GetStateDependentFillDisabled(StateDependentFillTarget target)
    {

      if (m_cacheDisabled.ContainsKey(target))
        return (StateDependentFill)m_cacheDisabled[target];
      StateDependentFill fill = Skin.GetStateDependentFill(target);
      fill = AlterStateDependentFill(fill, 0.0, 0.0);
      m_cacheDisabled[target] = fill;
      return fill;
    }

    //Obtains a fill object for specified target, 
    //modified by hue shift and saturation
    public object GetFill(FillTarget target)
    {
      if (m_cache.ContainsKey(target))
        return m_cache[target];
      object fill = Skin.GetFill(target);
      // Fills may be nested (arrays, modifiers, tiled images); AlterObject walks them and returns
      // recolored copies, except image frames, which it changes in place.
      fill = AlterObject(fill);
      m_cache[target] = fill;
      return fill;
    }
    //Obtains a fill object for specified target, 
    //modified by hue shift and saturation
    public object GetFill(
        FillTarget target,
        double hue,
        double saturation)
    {
      // Like the color overload with explicit values, this result is not cached and the global
      // settings are not applied.
      object fill = Skin.GetFill(target);
      fill = AlterObject(fill, hue, saturation);
      return fill;
    }
    //Obtains a fill object for specified target in disabled state
    public object GetFillDisabled(FillTarget target)
    {
      if (m_cacheDisabled.ContainsKey(target))
        return m_cacheDisabled[target];
      object fill = Skin.GetFill(target);
      fill = AlterObject(fill, 0.0, 0.0);
      m_cacheDisabled[target] = fill;
      return fill;
    }
    #endregion

    #region Alterations
    //Performs the alteration of a color
    internal void AlterColor(byte ir, byte ig, byte ib,
        out byte or, out byte og, out byte ob)
    {
      double h, l, s;
      // Channels are scaled to 0..1 for the conversion, and the code treats h, s and l as 0..1
      // values; the hue wrap and the multiplication by 255 below rely on that.
      DrawUtils.RGB2HSL(ir / 255.0, ig / 255.0, ib / 255.0, out h, out s, out l);
      // Only hues strictly between 0.2 and 1.0 are shifted; a hue at or below 0.2 keeps its value.
      // Example: h 0.6 with a shift of 0.5 gives 1.1, which wraps to 0.1, while h 0.1 stays 0.1.
      if (h > 0.2 && h < 1.0)
      {
        h += m_hueShift;
        if (h > 1.0)
          h -= 1;
      }
      // Saturation is scaled, not shifted: a factor of 0 removes all color and 1 keeps it. A
      // factor above 1 can push s past 1, and that value goes to HSL2RGB as it is.
      s *= m_saturation;
      double r, g, b;
      DrawUtils.HSL2RGB(h, s, l, out r, out g, out b);
      // The casts truncate: r 0.5 gives 127.5, which is stored as 127, so even neutral settings
      // can change a channel slightly.
      or = (byte)(r * 255);
      og = (byte)(g * 255);
      ob = (byte)(b * 255);
    }
    //Performs the alternation of a color with specified parameters
    internal void AlterColor(byte ir, byte ig, byte ib, double hue, double sat,
        out byte or, out byte og, out byte ob)
    {
      // Same steps as the overload above, with the hue shift and saturation factor taken from the
      // arguments instead of HueShift and Saturation.
      double h, l, s;
      DrawUtils.RGB2HSL(ir / 255.0, ig / 255.0, ib / 255.0, out h, out s, out l);
      if (h > 0.2 && h < 1.0)
      {
        h += hue;
        if (h > 1.0)
          h -= 1;
      }
      s *= sat;
      double r, g, b;
      DrawUtils.HSL2RGB(h, s, l, out r, out g, out b);
      or = (byte)(r * 255);
      og = (byte)(g * 255);
      ob = (byte)(b * 255);
    }
    //Performs the alteration of a color
    internal Color AlterColor(Color c)
    {
      byte r, g, b;
      AlterColor(c.R, c.G, c.B, out r, out g, out b);
      // Alpha is copied from the input; only R, G and B go through the HSL adjustment.
      return Color.FromArgb(c.A, r, g, b);
    }
    //Performs the alteration of a color with specified parameters
    internal Color AlterColor(Color c, double hue, double sat)
    {
      byte r, g, b;
      AlterColor(c.R, c.G, c.B, hue, sat, out r, out g, out b);
      return Color.FromArgb(c.A, r, g, b);
    }

    //Performs the alteration of a Bitmap
    internal unsafe Bitmap AlterBitmapPixels(Bitmap src)
    {
      // Builds a new bitmap of the same size and leaves the source unchanged. Both bitmaps are
      // locked as 32-bit ARGB, so each pixel is one int in memory, with its bytes in blue, green,
      // red, alpha order.
      Bitmap b = new Bitmap(src.Width, src.Height);
      BitmapData srcData = src.LockBits(new Rectangle(new Point(0, 0), src.Size),
          ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
      BitmapData dstData = b.LockBits(new Rectangle(new Point(0, 0), b.Size),
          ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb);
      try
      {
        const int pixln = 4; //pixel length: 4 bytes
        int wid = srcData.Width;
        int hei = srcData.Height;
        byte* pSrc = (byte*)srcData.Scan0;
        // Stride can exceed Width*4 because of row padding; these skips move the pointers past
        // that padding at the end of each row.
        int skipSrc = srcData.Stride - srcData.Width * pixln;
        byte* pDst = (byte*)dstData.Scan0;
        int skipDst = srcData.Stride - srcData.Width * pixln;
        byte* pReadSrc = pSrc;
        byte* pWriteDst = pDst;
        // Remembers the last converted pixel, so runs of identical pixels reuse the stored result
        // instead of repeating the HSL round trip.
        int cachedPixel = -1;
        int cachedResult = -1;
        for (int i = 0; i < hei; ++i)
        {
          for (int j = 0; j < wid; ++j)
          {
            // Compares all four bytes at once, so a pixel matches the cached one only if its alpha
            // matches as well.
            if (*(int*)pReadSrc == cachedPixel)
            {
              *(int*)pWriteDst = cachedResult;
            }
            else
            {
              byte a = *(pReadSrc + 3);
              byte r2 = *(pReadSrc + 2);
              byte g2 = *(pReadSrc + 1);
              byte b2 = *(pReadSrc + 0);
              byte r, g, bl;
              AlterColor(r2, g2, b2, out r, out g, out bl);
              *(pWriteDst + 3) = a;
              *(pWriteDst + 2) = r;
              *(pWriteDst + 1) = g;
              *(pWriteDst + 0) = bl;
              // Read back after writing, so the cached result is the full output pixel, alpha
              // included.
              cachedPixel = *(int*)pReadSrc;
              cachedResult = *(int*)pWriteDst;
            }
            pReadSrc += pixln;
            pWriteDst += pixln;
          }
          pReadSrc += skipSrc;
          pWriteDst += skipDst;
        }
      }
      finally
      {
        // Unlocking in finally releases both bitmaps even if the conversion throws.
        src.UnlockBits(srcData);
        b.UnlockBits(dstData);
      }
      return b;
    }
    //Performs the alteration of a Bitmap with specified parameters
    internal unsafe Bitmap AlterBitmapPixels(Bitmap src, double hue, double sat)
    {
      // Same loop as the overload above, but it calls the AlterColor that takes an explicit hue
      // shift and saturation factor.
      Bitmap b = new Bitmap(src.Width, src.Height);
      BitmapData srcData = src.LockBits(new Rectangle(new Point(0, 0), src.Size),
          ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
      BitmapData dstData = b.LockBits(new Rectangle(new Point(0, 0), b.Size),
          ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb);
      try
      {
        const int pixln = 4; //pixel length: 4 bytes
        int wid = srcData.Width;
        int hei = srcData.Height;
        byte* pSrc = (byte*)srcData.Scan0;
        int skipSrc = srcData.Stride - srcData.Width * pixln;
        byte* pDst = (byte*)dstData.Scan0;
        int skipDst = srcData.Stride - srcData.Width * pixln;
        byte* pReadSrc = pSrc;
        byte* pWriteDst = pDst;
        int cachedPixel = -1;
        int cachedResult = -1;
        for (int i = 0; i < hei; ++i)
        {
          for (int j = 0; j < wid; ++j)
          {
            if (*(int*)pReadSrc == cachedPixel)
            {
              *(int*)pWriteDst = cachedResult;
            }
            else
            {
              byte a = *(pReadSrc + 3);
              byte r2 = *(pReadSrc + 2);
              byte g2 = *(pReadSrc + 1);
              byte b2 = *(pReadSrc + 0);
              byte r, g, bl;
              AlterColor(r2, g2, b2, hue, sat, out r, out g, out bl);
              *(pWriteDst + 3) = a;
              *(pWriteDst + 2) = r;
              *(pWriteDst + 1) = g;
              *(pWriteDst + 0) = bl;
              cachedPixel = *(int*)pReadSrc;
              cachedResult = *(int*)pWriteDst;
            }
            pReadSrc += pixln;
            pWriteDst += pixln;
          }
          pReadSrc += skipSrc;
          pWriteDst += skipDst;
        }
      }
      finally
      {
        src.UnlockBits(srcData);
        b.UnlockBits(dstData);
      }
      return b;
    }

    //Performs the alteration of an image
    internal Image AlterImage(Image img)
    {
      if (img == null)
        return null;
      // Only Bitmap is handled because the pixel walk needs LockBits; any other Image subclass,
      // such as a Metafile, raises ArgumentException, and a null image passes through as null.
      if (img is Bitmap)
        return AlterBitmapPixels((Bitmap)img);
      else
        throw new ArgumentException("Unsupported Image type.");
    }
    //Performs the alteration of an image with specified parameters
    internal Image AlterImage(Image img, double hue, double sat)
    {
      if (img == null)
        return null;
      if (img is Bitmap)
        return AlterBitmapPixels((Bitmap)img, hue, sat);
      else
        throw new ArgumentException("Unsupported Image type.");
    }

    //Performs the alteration of a BrushDescriptor
    internal BrushDescriptor AlterBrush(BrushDescriptor bd)
    {
      // Solid and gradient descriptors are rebuilt as new objects with recolored colors, and a
      // gradient keeps its Mode; any other descriptor type throws.
      if (bd is SolidBrushDescriptor)
        return new SolidBrushDescriptor(
            AlterColor(((SolidBrushDescriptor)bd).Color));
      else if (bd is GradientBrushDescriptor)
      {
        GradientBrushDescriptor gbd = (GradientBrushDescriptor)bd;
        return new GradientBrushDescriptor(
            AlterColor(gbd.First), AlterColor(gbd.Second), gbd.Mode);
      }
      else
        throw new ArgumentException("Unsupported BrushDescriptor type.");
    }
    //Performs the alteration of a BrushDescriptor with specified parameters
    internal BrushDescriptor AlterBrush(BrushDescriptor bd, double hue, double sat)
    {
      if (bd is SolidBrushDescriptor)
        return new SolidBrushDescriptor(
            AlterColor(((SolidBrushDescriptor)bd).Color, hue, sat));
      else if (bd is GradientBrushDescriptor)
      {
        GradientBrushDescriptor gbd = (GradientBrushDescriptor)bd;
        return new GradientBrushDescriptor(
            AlterColor(gbd.First, hue, sat), AlterColor(gbd.Second, hue, sat),
            gbd.Mode);
      }
      else
        throw new ArgumentException("Unsupported BrushDescriptor type.");
    }

    //Performs the alteration of a Frame
    internal Frame AlterFrame(Frame frm)
    {
      // An ImageFrame is recolored in place: each of the 3x3 entries in m_images is replaced by
      // its recolored copy, and the same frame object is returned. The other frame kinds are
      // rebuilt as new objects.
      if (frm is ImageFrame)
      {
        ImageFrame imgFrm = (ImageFrame)frm;
        for (int i = 0; i < 3; i++)
          for (int j = 0; j < 3; j++)
            imgFrm.m_images[i, j] =
                AlterImage(imgFrm.m_images[i, j]);
        return imgFrm;
      }
      else if (frm is TabButtonHighlightFrame)
        return new TabButtonHighlightFrame(
            AlterBrush(((TabButtonHighlightFrame)frm).Brush));
      else if (frm is LineFrame)
        return new LineFrame(
            AlterColor(((LineFrame)frm).Color));
      else
        throw new ArgumentException("Unsupported Frame type.");
    }
    //Performs the alteration of a Frame with specified parameters
    internal Frame AlterFrame(Frame frm, double hue, double sat)
    {
      if (frm is ImageFrame)
      {
        ImageFrame imgFrm = (ImageFrame)frm;
        for (int i = 0; i < 3; i++)
          for (int j = 0; j < 3; j++)
            imgFrm.m_images[i, j] =
                AlterImage(imgFrm.m_images[i, j], hue, sat);
        return imgFrm;
      }
      else if (frm is TabButtonHighlightFrame)
        return new TabButtonHighlightFrame(
            AlterBrush(((TabButtonHighlightFrame)frm).Brush, hue, sat));
      else if (frm is LineFrame)
        return new LineFrame(
            AlterColor(((LineFrame)frm).Color, hue, sat));
      else
        throw new ArgumentException("Unsupported Frame type.");
    }

    //Performs the alteration of a StateDependentFill
    internal StateDependentFill AlterStateDependentFill(StateDependentFill f)
    {
      // A fresh fill receives one altered entry for each state listed in f.States, so the returned
      // object is separate from the skin's fill.
      StateDependentFill f2 = new StateDependentFill();
      foreach (ControlState cs in f.States)
        f2.AddState(cs, AlterObject(f[cs]));
      return f2;
    }
    //Performs the alteration of a StateDependentFill with specified parameters
    internal StateDependentFill AlterStateDependentFill(StateDependentFill f, double hue, double sat)
    {
      StateDependentFill f2 = new StateDependentFill();
      foreach (ControlState cs in f.States)
        f2.AddState(cs, AlterObject(f[cs], hue, sat));
      return f2;
    }

    //Performs the alteration of a fill object
    //Supports Image, BrushDescriptor, Color, Frame and Arrays of these
    internal object AlterObject(object ao)
    {
      // Dispatches on the runtime type and recurses into containers: a TiledImage keeps its tiling
      // style, a FillModifier is cloned around its altered inner fill, and nested arrays are
      // handled by the recursion. Null values stay null; an unsupported type raises
      // ArgumentException.
      if (ao == null)
        return null;
      else if (ao is Image)
        return AlterImage((Image)ao);
      else if (ao is BrushDescriptor)
        return AlterBrush((BrushDescriptor)ao);
      else if (ao is Color)
        return AlterColor((Color)ao);
      else if (ao is Frame)
        return AlterFrame((Frame)ao);
      else if (ao is TiledImage)
        return new TiledImage(AlterImage(((TiledImage)ao).Image),
            ((TiledImage)ao).TilingStyle);
      else if (ao is FillModifier)
      {
        FillModifier fmod = (FillModifier)ao;
        return fmod.CloneWithAnotherFill(AlterObject(fmod.Fill));
      }
      else if (ao is Array)
      {
        // Array.Clone copies only the array itself, so writing altered elements into the clone
        // leaves the skin's array untouched.
        Array clone = (Array)((Array)ao).Clone();
        for (int i = 0; i < clone.Length; i++)
          clone.SetValue(AlterObject(clone.GetValue(i)), i);
        return clone;
      }
      else
        throw new ArgumentException(
            "Given fill object is not of supported type.");
    }
    //Performs the alteration of a fill object with specified parameters
    internal object AlterObject(object ao, double hue, double sat)
    {
      if (ao == null)
        return null;
      else if (ao is Image)
        return AlterImage((Image)ao, hue, sat);
      else if (ao is BrushDescriptor)
        return AlterBrush((BrushDescriptor)ao, hue, sat);
      else if (ao is Color)
        return AlterColor((Color)ao, hue, sat);
      else if (ao is Frame)
        return AlterFrame((Frame)ao, hue, sat);
      else if (ao is TiledImage)
        return new TiledImage(AlterImage(((TiledImage)ao).Image, hue, sat),
            ((TiledImage)ao).TilingStyle);
      else if (ao is FillModifier)
      {
        FillModifier fmod = (FillModifier)ao;
        return fmod.CloneWithAnotherFill(AlterObject(fmod.Fill, hue, sat));
      }
      else if (ao is Array)
      {
        Array clone = (Array)((Array)ao).Clone();
        for (int i = 0; i < clone.Length; i++)
          clone.SetValue(AlterObject(clone.GetValue(i), hue, sat), i);
        return clone;
      }
      else
        throw new ArgumentException(
            "Given fill object is not of supported type.");
    }
    #endregion

    #region Visual Change
    //Reacts to visual change. Invalidates cache, fires out events
    private readonly Hashtable m_cache;
    /// <summary>
    /// Holds disabled-look results apart from m_cache, so one target can have both looks cached at
    /// once; both tables hold keys of the several target types side by side.
    /// </summary>
    private readonly Hashtable m_cacheDisabled;
    /// <summary>
    /// Clears both caches before raising the events, so handlers that fetch resources during
    /// VisualChange get values built from the new settings; VisualChangeFinished is raised only
    /// after every VisualChange handler has returned.
    /// </summary>
    public void OnVisualChange()
    {
      m_cache.Clear();
      m_cacheDisabled.Clear();
      if (VisualChange != null)
        VisualChange();
      if (VisualChangeFinished != null)
        VisualChangeFinished();
    }
    #endregion

    #region Various fillers and properties

    /// <summary>
    /// Created on first access and reused afterwards.
    /// </summary>
    public static VisualManager Instance
    {
      get
      {
        if (s_instance == null)
          s_instance = new VisualManager();
        return s_instance;
      }
    }
    /// <summary>Specifies ribbon fonts</summary>
    private Font m_font;
    public Font Font
    {
      get
      {
        return m_font;
      }
      set
      {
        // Raises the change even when the same font is assigned again, which also discards every
        // cached resource.
        m_font = value;
        this.OnVisualChange();
      }
    }
    private Font m_ScreenTipFont;
    public Font ScreenTipFont
    {
      get
      {
        return this.m_ScreenTipFont;
      }
      set
      {
        this.m_ScreenTipFont = value;
        this.OnVisualChange();
      }
    }
    //time of visual transition in milliseconds
    public int TransitionTime { get; set; }
    //amount of hue shifting
    private double m_hueShift;
    public double HueShift
    {
      get { return m_hueShift; }
      set
      {
        // Assigning the current value returns early, so no cache rebuild and no event happen.
        if (m_hueShift == value)
          return;
        m_hueShift = value;
        OnVisualChange();
      }
    }
    //multiplier for saturation
    private double m_saturation;
    public double Saturation
    {
      get { return m_saturation; }
      set
      {
        // A factor of 0 gives the grayscale look used for disabled resources, and 1 leaves
        // saturation as the skin defines it.
        if (m_saturation == value)
          return;
        m_saturation = value;
        OnVisualChange();
      }
    }
    //current Skin object
    private RibbonSkin m_skin;
    public RibbonSkin Skin
    {
      get { return m_skin; }
      set
      {
        // Compared by reference, so a different skin object counts as a change even if it holds
        // the same values.
        if ((object)m_skin == (object)value)
          return;
        m_skin = value;
        OnVisualChange();
      }
    }

    //Other filling properties to retrieve frequently used settings

    public Color ForeColor
    {
      get
      {
        // Goes through the cached GetColor, so repeated reads cost one table lookup until the next
        // visual change.
        return GetColor(ColorTarget.ForeColor);
      }
    }
    public Color ControlForeColor
    {
      get
      {
        return GetColor(ColorTarget.ControlForeColor);
      }
    }
    public Color BorderColor
    {
      get
      {
        return GetColor(ColorTarget.FormFrame);
      }
    }
    #endregion

    #region Various Events
    /// <summary>
    /// Raised without arguments from OnVisualChange, after both caches have been cleared.
    /// </summary>
    public event SimpleDelegate VisualChange;
    public event SimpleDelegate VisualChangeFinished;
    #endregion
  }
}
