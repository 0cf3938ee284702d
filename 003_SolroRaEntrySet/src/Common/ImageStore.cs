/*
 * Loads images by name from two embedded resource sets of this assembly, a normal set and a
 * black-icon set, and keeps every lookup in a separate Hashtable per set. GetImage reads prefixes
 * at the start of the name to pick a gray recolor, the black set or the normal set.
 * GetImageByState builds candidate names from a pattern plus control-state strings and tries each
 * one through GetImage.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Resources;
using System.Security;

namespace SolroRa.EntrySet.Common
{
    [SecuritySafeCritical]
    internal class ImageStore
    {
        private static ImageStore s_instance;
        private readonly Hashtable m_blackImageCache;
        private readonly ResourceManager m_blackMgr;
        private readonly Hashtable m_imageCache;
        private readonly ResourceManager m_mgr;

        private ImageStore()
        {
            m_imageCache = new Hashtable();
            m_blackImageCache = new Hashtable();
            m_mgr = new ResourceManager("SolroRa.EntrySet.images", GetType().Assembly);
            m_blackMgr = new ResourceManager("SolroRa.EntrySet.blackImages", GetType().Assembly);
        }

        /// <summary>
        /// The single instance is created the first time this property is read and reused
        /// afterwards.
        /// </summary>
        public static ImageStore Instance
        {
            get
            {
                if (s_instance == null)
                {
                    s_instance = new ImageStore();
                }
                return s_instance;
            }
        }

        public Image GetBlackImage(string name)
        {
            // ResourceManager.GetObject returns null for a missing name, and that null is stored
            // as well, so ContainsKey stays true and the same name is not looked up again.
            if (!m_blackImageCache.ContainsKey(name))
            {
                m_blackImageCache[name] = m_blackMgr.GetObject(name);
            }
            return (Image) m_blackImageCache[name];
        }

        public Image GetImage(string name)
        {
            // The strict length check requires some name after the prefix. Prefixes can be
            // combined, so "#Blue2Gray##B#x" grays the black image x. The gray result itself is
            // not stored in either cache.
            if (name.Length > 11 && name.Substring(0, 11).Equals("#Blue2Gray#"))
            {
                return DrawUtils.BlueToGray(GetImage(name.Substring(11)));
            }
            if (name.Length > 3 && name.Substring(0, 3).Equals("#B#"))
                // this is a special icon which color is pure black (RGB=000000)
            {
                return GetBlackImage(name.Substring(3));
            }
            if (!m_imageCache.ContainsKey(name))
            {
                m_imageCache[name] = m_mgr.GetObject(name);
            }
            return (Image) m_imageCache[name];
        }

        public Image GetImageByState(string source, ControlState cs)
        {
            // A pattern without a placeholder gets one added, so "arrow" becomes "arrow{0}" and
            // each state string acts as a suffix. The first image that is not null wins, in the
            // order of the state strings, and null is returned if none exist.
            if (source.IndexOf("{0}") == -1)
            {
                source += "{0}";
            }
            string[] names = CommonProcs.GetControlStateStrings(cs);
            foreach (string t in names)
            {
                Image i = GetImage(string.Format(source, t));
                if (i != null)
                {
                    return i;
                }
            }
            return null;
        }
    }
}
