/*
 * Supplies skin-derived images, colours, frames and fills, all recoloured by one global hue shift
 * and one saturation factor. Each Get method asks the current Skin for the raw value, passes it to
 * the matching Alter method, and caches the result by target. Alter methods convert every colour
 * or pixel to HSL, shift the hue, scale the saturation and convert back. The Disabled getters use
 * hue 0 and saturation 0 to make gray versions and keep them in a second cache. Setting HueShift,
 * Saturation, Skin or the fonts runs OnVisualChange, which clears the main cache and notifies
 * registered handlers.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Security;
using SolroRa.EntrySet.Lists;

namespace SolroRa.EntrySet.Common
{
    [SecuritySafeCritical]
    internal class VisualManager
    {
        private static VisualManager s_instance;
        /// <summary>
        /// One table holds altered values for every target kind, keyed by the target passed in.
        /// OnVisualChange clears it, so every value is recomputed with the current skin, hue and
        /// saturation.
        /// </summary>
        private readonly Hashtable m_cache;
        /// <summary>
        /// Disabled values always use hue 0 and saturation 0, so they depend only on the skin. For
        /// that reason this table is cleared only by the Skin setter, not on hue or saturation
        /// changes.
        /// </summary>
        private readonly Hashtable m_cacheDisabled;
        private readonly List<WeakBoundSimpleDelegate> m_VisualChangeFinishedHandlers;
        /// <summary>
        /// During OnVisualChange, every handler in this list runs before any handler in the
        /// finished list.
        /// </summary>
        private readonly List<WeakBoundSimpleDelegate> m_VisualChangeHandlers;
        private Font m_ScreenTipFont;
        private Font m_font;
        private double m_hueShift;
        private double m_saturation;
        private NicePanelSkin m_skin;

        /// <summary>
        /// A hue shift of 0 and a saturation factor of 1 keep the hue and saturation as they are.
        /// Colours still go through the HSL round trip, and the cast back to byte truncates.
        /// </summary>
        private VisualManager()
        {
            m_cache = new Hashtable();
            m_cacheDisabled = new Hashtable();
            m_skin = new BlueNicePanelSkin();
            m_hueShift = 0;
            m_saturation = 1;
            TransitionTime = 200;
            m_font = new Font(FontFamily.GenericSansSerif, 8.25f);
            m_ScreenTipFont = new Font(FontFamily.GenericSansSerif, 8.25f);
            m_VisualChangeHandlers = new List<WeakBoundSimpleDelegate>();
            m_VisualChangeFinishedHandlers = new List<WeakBoundSimpleDelegate>();
        }

        #region public

        public static VisualManager Instance
        {
            get
            {
                if (s_instance == null)
                {
                    s_instance = new VisualManager();
                }
                return s_instance;
            }
        }

        /// <summary>
        /// A cache hit returns the stored instance, so all callers share one bitmap. On a miss,
        /// AlterImage makes a new bitmap from the skin's image, and a null skin image is cached as
        /// null.
        /// </summary>
        public Image GetImage(ImageTarget target)
        {
            if (m_cache.ContainsKey(target))
            {
                return (Image) m_cache[target];
            }
            Image i = Skin.GetImage(target);
            i = AlterImage(i);
            m_cache[target] = i;
            return i;
        }

        /// <summary>
        /// Saturation 0 turns every pixel into a gray of its own lightness, while alpha is kept, so
        /// the disabled image keeps its shape.
        /// </summary>
        public Image GetImageDisabled(ImageTarget target)
        {
            if (m_cacheDisabled.ContainsKey(target))
            {
                return (Image) m_cacheDisabled[target];
            }
            Image i = Skin.GetImage(target);
            i = AlterImage(i, 0, 0);
            m_cacheDisabled[target] = i;
            return i;
        }

        /// <summary>
        /// Colours are boxed into the same table as images and frames, so the cast relies on each
        /// key only ever being stored by its own getter.
        /// </summary>
        public Color GetColor(ColorTarget target)
        {
            if (m_cache.ContainsKey(target))
            {
                return (Color) m_cache[target];
            }
            Color c = Skin.GetColor(target);
            c = AlterColor(c);
            m_cache[target] = c;
            return c;
        }

        public Color GetColorDisabled(ColorTarget target)
        {
            if (m_cacheDisabled.ContainsKey(target))
            {
                return (Color) m_cacheDisabled[target];
            }
            Color c = Skin.GetColor(target);
            c = AlterColor(c, 0, 0);
            m_cacheDisabled[target] = c;
            return c;
        }

        public Frame GetFrame(FrameTarget target)
        {
            if (m_cache.ContainsKey(target))
            {
                return (Frame) m_cache[target];
            }
            Frame f = Skin.GetFrame(target);
            f = AlterFrame(f);
            m_cache[target] = f;
            return f;
        }

        public Frame GetFrameDisabled(FrameTarget target)
        {
            if (m_cacheDisabled.ContainsKey(target))
            {
                return (Frame) m_cacheDisabled[target];
            }
            Frame f = Skin.GetFrame(target);
            f = AlterFrame(f, 0, 0);
            m_cacheDisabled[target] = f;
            return f;
        }

        public StateDependentFill GetStateDependentFill(StateDependentFillTarget target)
        {
            if (m_cache.ContainsKey(target))
            {
                return (StateDependentFill) m_cache[target];
            }
            StateDependentFill f = Skin.GetStateDependentFill(target);
            f = AlterStateDependentFill(f);
            m_cache[target] = f;
            return f;
        }

        public StateDependentFill GetStateDependentFillDisabled(StateDependentFillTarget target)
        {
            if (m_cacheDisabled.ContainsKey(target))
            {
                return (StateDependentFill) m_cacheDisabled[target];
            }
            StateDependentFill f = Skin.GetStateDependentFill(target);
            f = AlterStateDependentFill(f, 0, 0);
            m_cacheDisabled[target] = f;
            return f;
        }

        public object GetFill(FillTarget target)
        {
            if (m_cache.ContainsKey(target))
            {
                return m_cache[target];
            }
            object f = Skin.GetFill(target);
            f = AlterObject(f);
            m_cache[target] = f;
            return f;
        }

        /// <summary>
        /// Uses the given skin, hue and saturation instead of the current ones. It neither reads
        /// nor writes either cache, so every call builds a fresh result.
        /// </summary>
        internal object GetFill(FillTarget target, NicePanelSkin skin, double hue, double saturation)
        {
            object f = skin.GetFill(target);
            f = AlterObject(f, hue, saturation);
            return f;
        }

        public object GetFillDisabled(FillTarget target)
        {
            if (m_cacheDisabled.ContainsKey(target))
            {
                return m_cacheDisabled[target];
            }
            object f = Skin.GetFill(target);
            f = AlterObject(f, 0, 0);
            m_cacheDisabled[target] = f;
            return f;
        }

        /// <summary>
        /// Duplicate registrations are not checked, so a delegate added twice is invoked twice per
        /// change.
        /// </summary>
        public void RegisterVisualChangeHandler(SimpleDelegate d)
        {
            m_VisualChangeHandlers.Add(new WeakBoundSimpleDelegate(d));
        }

        /// <summary>
        /// Removes every entry equal to d, so duplicates all go in one call. It also drops any
        /// entry whose IsAlive is false. After a removal, i-- keeps the index on the element that
        /// moved into the freed slot.
        /// </summary>
        public void UnregisterVisualChangeHandler(SimpleDelegate d)
        {
            try
            {
                for (int i = 0; i < m_VisualChangeHandlers.Count; i++)
                {
                    WeakBoundSimpleDelegate wbd = m_VisualChangeHandlers[i];
                    if (!wbd.IsAlive || wbd.EqualsToDelegate(d))
                    {
                        m_VisualChangeHandlers.RemoveAt(i);
                        i--;
                    }
                }
            }
            catch (InvalidOperationException)
            {
                // do our best
            }
        }

        public void RegisterVisualChangeFinishedHandler(SimpleDelegate d)
        {
            m_VisualChangeFinishedHandlers.Add(new WeakBoundSimpleDelegate(d));
        }

        public void UnregisterVisualChangeFinishedHandler(SimpleDelegate d)
        {
            try
            {
                for (int i = 0; i < m_VisualChangeFinishedHandlers.Count; i++)
                {
                    WeakBoundSimpleDelegate wbd = m_VisualChangeFinishedHandlers[i];
                    if (!wbd.IsAlive || wbd.EqualsToDelegate(d))
                    {
                        m_VisualChangeFinishedHandlers.RemoveAt(i);
                        i--;
                    }
                }
            }
            catch (InvalidOperationException)
            {
                // do our best
            }
        }

        #endregion

        #region private

        /// <summary>
        /// Inputs are scaled to 0..1 before going to HSL. Hues at or below 0.2 keep their hue but
        /// are still scaled in saturation. Example: h 0.6 with shift 0.5 gives 1.1, which wraps to
        /// 0.1. A saturation factor of 0 gives a gray. Converting back truncates, so 0.999 × 255 =
        /// 254.745 becomes 254.
        /// </summary>
        private void AlterColor(byte ir, byte ig, byte ib, out byte or, out byte og, out byte ob)
        {
            double h, s, l;
            DrawUtils.RGB2HSL(ir/255.0, ig/255.0, ib/255.0, out h, out s, out l);
            if (h > 0.2 && h < 1.0) // don't shift red, it becomes bad-looking
            {
                h += m_hueShift;
                if (h > 1.0)
                {
                    h -= 1;
                }
            }
            s *= m_saturation;
            double tr, tg, tb;
            DrawUtils.HSL2RGB(h, s, l, out tr, out tg, out tb);
            or = (byte) (tr*255);
            og = (byte) (tg*255);
            ob = (byte) (tb*255);
        }

        /// <summary>
        /// Same steps as the private overload, but it takes hue and saturation from the arguments
        /// instead of m_hueShift and m_saturation.
        /// </summary>
        public void AlterColor(byte ir, byte ig, byte ib, double hue, double sat, out byte or, out byte og, out byte ob)
        {
            double h, s, l;
            DrawUtils.RGB2HSL(ir/255.0, ig/255.0, ib/255.0, out h, out s, out l);
            if (h > 0.2 && h < 1.0) // don't shift red, it becomes bad-looking
            {
                h += hue;
                if (h > 1.0)
                {
                    h -= 1;
                }
            }
            s *= sat;
            double tr, tg, tb;
            DrawUtils.HSL2RGB(h, s, l, out tr, out tg, out tb);
            or = (byte) (tr*255);
            og = (byte) (tg*255);
            ob = (byte) (tb*255);
        }

        /// <summary>
        /// Alpha is copied unchanged; only red, green and blue are recoloured.
        /// </summary>
        private Color AlterColor(Color c)
        {
            byte red, green, blue;
            AlterColor(c.R, c.G, c.B, out red, out green, out blue);
            return Color.FromArgb(c.A, red, green, blue);
        }

        public Color AlterColor(Color c, double hue, double sat)
        {
            byte red, green, blue;
            AlterColor(c.R, c.G, c.B, hue, sat, out red, out green, out blue);
            return Color.FromArgb(c.A, red, green, blue);
        }

        /// <summary>
        /// Both bitmaps are locked as 32bppArgb, so each pixel is four bytes in memory, stored
        /// blue, green, red, alpha. The loop walks the rows and skips stride padding. The result is
        /// a new bitmap, and src is only read.
        /// </summary>
        private unsafe Bitmap AlterBitmapPixels(Bitmap src)
        {
            Bitmap alteredBmp = new Bitmap(src.Width, src.Height);
            BitmapData srcBD = src.LockBits(new Rectangle(new Point(0, 0), src.Size),
                                               ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
            BitmapData dstBD = alteredBmp.LockBits(new Rectangle(new Point(0, 0), alteredBmp.Size),
                                                      ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb);
            try
            {
                const int PixelWidth = 4;
                int w = srcBD.Width;
                int h = srcBD.Height;
                byte* srcp = (byte*) srcBD.Scan0.ToPointer();
                // Padding bytes at the end of each row, which are skipped after a row is done; the
                // value is zero when rows have no padding.
                int srcOffset = srcBD.Stride - srcBD.Width*PixelWidth;
                byte* dstp = (byte*) dstBD.Scan0.ToPointer();
                int dstOffset = srcBD.Stride - srcBD.Width*PixelWidth;
                byte* sp = srcp;
                byte* dp = dstp;
                // These hold the last source pixel and its result as a whole int. A run of
                // identical pixels is converted once and then copied; for example, a row of 50
                // equal pixels needs one HSL conversion and 49 copies.
                int lsv = -1, ldv = -1;
                for (int i = 0; i < h; i++)
                {
                    for (int j = 0; j < w; j++)
                    {
                        if (*(int*) sp == lsv)
                        {
                            *(int*) dp = ldv;
                        }
                        else
                        {
                            // a = 3, r = 2, g = 1, b = 0
                            byte alpha = *(sp + 3);
                            byte red = *(sp + 2);
                            byte green = *(sp + 1);
                            byte blue = *(sp);
                            byte or, og, ob;
                            AlterColor(red, green, blue, out or, out og, out ob);
                            *(dp + 3) = alpha;
                            *(dp + 2) = or;
                            *(dp + 1) = og;
                            *dp = ob;
                            // The memo is updated only after a real conversion, so it always pairs
                            // a source value with the result computed for it.
                            lsv = *(int*) sp;
                            ldv = *(int*) dp;
                        }
                        sp += PixelWidth;
                        dp += PixelWidth;
                    }
                    sp += srcOffset;
                    dp += dstOffset;
                }
            }
            finally
            {
                // Unlocking in finally releases both bitmaps even if a conversion throws partway
                // through.
                src.UnlockBits(srcBD);
                alteredBmp.UnlockBits(dstBD);
            }
            return alteredBmp;
        }

        /// <summary>
        /// Same walk as the private overload, but any exception, including a failed LockBits,
        /// returns null instead of propagating.
        /// </summary>
        public unsafe Bitmap AlterBitmapPixels(Bitmap src, double hue, double sat)
        {
            Bitmap alteredBmp;
            try
            {
                alteredBmp = new Bitmap(src.Width, src.Height);
                BitmapData srcBD = src.LockBits(new Rectangle(new Point(0, 0), src.Size),
                                                   ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
                BitmapData dstBD = alteredBmp.LockBits(new Rectangle(new Point(0, 0), alteredBmp.Size),
                                                          ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb);
                try
                {
                    const int PixelWidth = 4;
                    int w = srcBD.Width;
                    int h = srcBD.Height;
                    byte* srcp = (byte*) srcBD.Scan0.ToPointer();
                    int srcOffset = srcBD.Stride - srcBD.Width*PixelWidth;
                    byte* dstp = (byte*) dstBD.Scan0.ToPointer();
                    int dstOffset = srcBD.Stride - srcBD.Width*PixelWidth;
                    byte* sp = srcp;
                    byte* dp = dstp;
                    int lsv = -1, ldv = -1;
                    for (int i = 0; i < h; i++)
                    {
                        for (int j = 0; j < w; j++)
                        {
                            if (*(int*) sp == lsv)
                            {
                                *(int*) dp = ldv;
                            }
                            else
                            {
                                // a = 3, r = 2, g = 1, b = 0
                                byte alpha = *(sp + 3);
                                byte red = *(sp + 2);
                                byte green = *(sp + 1);
                                byte blue = *(sp);
                                byte or, og, ob;
                                AlterColor(red, green, blue, hue, sat, out or, out og, out ob);
                                *(dp + 3) = alpha;
                                *(dp + 2) = or;
                                *(dp + 1) = og;
                                *dp = ob;
                                lsv = *(int*) sp;
                                ldv = *(int*) dp;
                            }
                            sp += PixelWidth;
                            dp += PixelWidth;
                        }
                        sp += srcOffset;
                        dp += dstOffset;
                    }
                }
                finally
                {
                    src.UnlockBits(srcBD);
                    alteredBmp.UnlockBits(dstBD);
                }
            }
            catch
            {
                return null;
            }
            return alteredBmp;
        }

        /// <summary>
        /// Only Bitmap is supported; null passes through as null, and any other Image type throws
        /// ArgumentException.
        /// </summary>
        private Image AlterImage(Image img)
        {
            if (img == null)
            {
                return null;
            }
            if (img is Bitmap)
            {
                return AlterBitmapPixels((Bitmap) img);
            }
            throw new ArgumentException("Unsupported Image type.");
        }

        public Image AlterImage(Image img, double hue, double sat)
        {
            if (img == null)
            {
                return null;
            }
            if (img is Bitmap)
            {
                return AlterBitmapPixels((Bitmap) img, hue, sat);
            }
            throw new ArgumentException("Unsupported Image type.");
        }

        /// <summary>
        /// Always returns a new descriptor. The colour array is cloned before being changed, so the
        /// skin's descriptor keeps its colours. Positions and Mode are passed on as they are.
        /// </summary>
        private BrushDescriptor AlterBrush(BrushDescriptor bd)
        {
            if (bd is SolidBrushDescriptor)
            {
                return new SolidBrushDescriptor(AlterColor(((SolidBrushDescriptor) bd).Color));
            }
            if (bd is GradientBrushDescriptor)
            {
                GradientBrushDescriptor d = (GradientBrushDescriptor) bd;
                return new GradientBrushDescriptor(AlterColor(d.First), AlterColor(d.Second), d.Mode);
            }
            if (bd is MulticolorGradientBrushDescriptor)
            {
                MulticolorGradientBrushDescriptor d = (MulticolorGradientBrushDescriptor) bd;
                Color[] cs = (Color[]) d.Colors.Clone();
                for (int i = 0; i < cs.Length; i++)
                {
                    cs[i] = AlterColor(cs[i]);
                }
                return new MulticolorGradientBrushDescriptor(cs, d.Positions, d.Mode);
            }
            throw new ArgumentException("Unsupported BrushDescriptor type.");
        }

        /// <summary>
        /// Accepts solid, two-colour and multicolour gradient descriptors; any other descriptor
        /// throws ArgumentException.
        /// </summary>
        public BrushDescriptor AlterBrush(BrushDescriptor bd, double hue, double sat)
        {
            if (bd is SolidBrushDescriptor)
            {
                return new SolidBrushDescriptor(AlterColor(((SolidBrushDescriptor) bd).Color, hue, sat));
            }
            if (bd is GradientBrushDescriptor)
            {
                GradientBrushDescriptor d = (GradientBrushDescriptor) bd;
                return new GradientBrushDescriptor(AlterColor(d.First, hue, sat), AlterColor(d.Second, hue, sat),
                                                      d.Mode);
            }
            if (bd is MulticolorGradientBrushDescriptor)
            {
                MulticolorGradientBrushDescriptor d = (MulticolorGradientBrushDescriptor) bd;
                Color[] cs = (Color[]) d.Colors.Clone();
                for (int i = 0; i < cs.Length; i++)
                {
                    cs[i] = AlterColor(cs[i], hue, sat);
                }
                return new MulticolorGradientBrushDescriptor(cs, d.Positions, d.Mode);
            }
            throw new ArgumentException("Unsupported BrushDescriptor type.");
        }

        /// <summary>
        /// IAlterable is tested first, so a frame that implements it uses its own Alter even if it
        /// is also an ImageFrame or LineFrame. An ImageFrame has the nine cells of its 3×3 image
        /// grid replaced in place and is returned as the same object; null cells stay null.
        /// </summary>
        private Frame AlterFrame(Frame frm)
        {
            if (frm is IAlterable)
            {
                return (Frame) ((IAlterable) frm).Alter(AlterColor);
            }
            if (frm is ImageFrame)
            {
                ImageFrame imf = (ImageFrame) frm;
                for (int i = 0; i < 3; i++)
                {
                    for (int j = 0; j < 3; j++)
                    {
                        imf.m_images[i, j] = AlterImage(imf.m_images[i, j]);
                    }
                }
                return imf;
            }
            if (frm is LineFrame)
            {
                return new LineFrame(AlterColor(((LineFrame) frm).Color), ((LineFrame) frm).Parts);
            }
            throw new ArgumentException("Unsupported Frame type.");
        }

        /// <summary>
        /// Same dispatch as the private overload, with a lambda that captures hue and sat for
        /// IAlterable frames.
        /// </summary>
        public Frame AlterFrame(Frame frm, double hue, double sat)
        {
            if (frm is IAlterable)
            {
                return (Frame) ((IAlterable) frm).Alter(c => AlterColor(c, hue, sat));
            }
            if (frm is ImageFrame)
            {
                ImageFrame imf = (ImageFrame) frm;
                for (int i = 0; i < 3; i++)
                {
                    for (int j = 0; j < 3; j++)
                    {
                        imf.m_images[i, j] = AlterImage(imf.m_images[i, j], hue, sat);
                    }
                }
                return imf;
            }
            if (frm is LineFrame)
            {
                return new LineFrame(AlterColor(((LineFrame) frm).Color, hue, sat));
            }
            throw new ArgumentException("Unsupported Frame type.");
        }

        /// <summary>
        /// Builds a new StateDependentFill holding the same states, each with its fill passed
        /// through AlterObject; the source fill is not changed.
        /// </summary>
        private StateDependentFill AlterStateDependentFill(StateDependentFill f)
        {
            StateDependentFill n = new StateDependentFill();
            foreach (ControlState s in f.States)
            {
                n.AddState(s, AlterObject(f[s]));
            }
            return n;
        }

        public StateDependentFill AlterStateDependentFill(StateDependentFill f, double hue, double sat)
        {
            StateDependentFill n = new StateDependentFill();
            foreach (ControlState s in f.States)
            {
                n.AddState(s, AlterObject(f[s], hue, sat));
            }
            return n;
        }

        /// <summary>
        /// The type checks run in order and the first match wins, so IAlterable comes before the
        /// concrete types. Arrays are cloned and each element is altered recursively, which handles
        /// nested arrays and null elements. An unsupported object, including one inside an array,
        /// throws ArgumentException.
        /// </summary>
        private object AlterObject(object ao)
        {
            if (ao == null)
            {
                return null;
            }
            if (ao is IAlterable)
            {
                return ((IAlterable) ao).Alter(AlterColor);
            }
            if (ao is Image)
            {
                return AlterImage((Image) ao);
            }
            if (ao is BrushDescriptor)
            {
                return AlterBrush((BrushDescriptor) ao);
            }
            if (ao is Color)
            {
                return AlterColor((Color) ao);
            }
            if (ao is Frame)
            {
                return AlterFrame((Frame) ao);
            }
            if (ao is TiledImage)
            {
                TiledImage ti = (TiledImage) ao;
                return new TiledImage(AlterImage(ti.Image), ti.TilingStyle, ti.Padding);
            }
            if (ao is FillModifier)
            {
                // Only the wrapped fill is recoloured; CloneWithAnotherFill puts it back into a
                // copy of the modifier.
                FillModifier fm = (FillModifier) ao;
                return fm.CloneWithAnotherFill(AlterObject(fm.Fill));
            }
            if (ao is Array)
            {
                Array a = (Array) ((Array) ao).Clone();
                for (int i = 0; i < a.Length; i++)
                {
                    a.SetValue(AlterObject(a.GetValue(i)), i);
                }
                return a;
            }
            throw new ArgumentException("Given fill object is not of supported type.");
        }

        public object AlterObject(object ao, double hue, double sat)
        {
            if (ao == null)
            {
                return null;
            }
            if (ao is IAlterable)
            {
                return ((IAlterable) ao).Alter(c => AlterColor(c, hue, sat));
            }
            if (ao is Image)
            {
                return AlterImage((Image) ao, hue, sat);
            }
            if (ao is BrushDescriptor)
            {
                return AlterBrush((BrushDescriptor) ao, hue, sat);
            }
            if (ao is Color)
            {
                return AlterColor((Color) ao, hue, sat);
            }
            if (ao is Frame)
            {
                return AlterFrame((Frame) ao, hue, sat);
            }
            if (ao is TiledImage)
            {
                return new TiledImage(AlterImage(((TiledImage) ao).Image, hue, sat), ((TiledImage) ao).TilingStyle);
            }
            if (ao is FillModifier)
            {
                FillModifier fm = (FillModifier) ao;
                return fm.CloneWithAnotherFill(AlterObject(fm.Fill, hue, sat));
            }
            if (ao is Array)
            {
                Array a = (Array) ((Array) ao).Clone();
                for (int i = 0; i < a.Length; i++)
                {
                    a.SetValue(AlterObject(a.GetValue(i), hue, sat), i);
                }
                return a;
            }
            throw new ArgumentException("Given fill object is not of supported type.");
        }

        /// <summary>
        /// Clears only the main cache. It then runs every change handler, followed by every
        /// finished handler, so finished handlers see the state after all change handlers have
        /// reacted. Entries whose IsAlive is false are removed during both passes.
        /// </summary>
        protected void OnVisualChange()
        {
            m_cache.Clear();
            for (int i = 0; i < m_VisualChangeHandlers.Count; i++)
            {
                WeakBoundSimpleDelegate wbd = m_VisualChangeHandlers[i];
                if (!wbd.IsAlive)
                {
                    m_VisualChangeHandlers.RemoveAt(i);
                    i--;
                }
                else
                {
                    wbd.Invoke();
                }
            }
            for (int i = 0; i < m_VisualChangeFinishedHandlers.Count; i++)
            {
                WeakBoundSimpleDelegate wbd = m_VisualChangeFinishedHandlers[i];
                if (!wbd.IsAlive)
                {
                    m_VisualChangeFinishedHandlers.RemoveAt(i);
                    i--;
                }
                else
                {
                    wbd.Invoke();
                }
            }
        }

        /// <summary>
        /// Lets callers trigger the same cache clearing and notifications without changing any
        /// property.
        /// </summary>
        public void InvokeVisualChange()
        {
            OnVisualChange();
        }

        #endregion

        #region properties

        public Font Font
        {
            get { return m_font; }
            // There is no equality check, so assigning the same font still clears the cache and
            // notifies every handler.
            set
            {
                m_font = value;
                OnVisualChange();
            }
        }

        public Font ScreenTipFont
        {
            get { return m_ScreenTipFont; }
            set
            {
                m_ScreenTipFont = value;
                OnVisualChange();
            }
        }

        /// <summary>
        /// Changing this value does not notify handlers or clear either cache.
        /// </summary>
        public int TransitionTime { get; set; }

        public double HueShift
        {
            get { return m_hueShift; }
            set
            {
                // An equal value returns early, which keeps the cached results and skips the
                // notifications.
                if (m_hueShift == value)
                {
                    return;
                }
                m_hueShift = value;
                OnVisualChange();
            }
        }

        public double Saturation
        {
            get { return m_saturation; }
            set
            {
                if (m_saturation == value)
                {
                    return;
                }
                m_saturation = value;
                OnVisualChange();
            }
        }

        public NicePanelSkin Skin
        {
            get { return m_skin; }
            set
            {
                if (m_skin == value)
                {
                    return;
                }
                m_skin = value;
                // The disabled cache is cleared too, because disabled values depend only on the
                // skin.
                m_cacheDisabled.Clear();
                OnVisualChange();
            }
        }

        /// <summary>
        /// Read through GetColor, so the value is cached and recoloured by the current hue shift
        /// and saturation.
        /// </summary>
        public Color ForeColor
        {
            get { return GetColor(ColorTarget.ForeColor); }
        }

        public Color BorderColor
        {
            get { return GetColor(ColorTarget.FormFrame); }
        }

        #endregion
    }
}
