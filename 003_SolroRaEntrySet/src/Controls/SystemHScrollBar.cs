/*
 * A horizontal scrollbar control that tells its SystemScrollBar base it is horizontal and exposes
 * its own members through the IScrollbar interface. Each explicit IScrollbar member forwards to
 * the inherited member of the same name, so reading or writing through the interface acts on the
 * control itself. The constructor passes the runtime type and the instance to RuntimeEngine.Run.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Reflection;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Controls
{
  [ToolboxItem(true), Serializable()]

  [DefaultMember("")]
  [DefaultProperty("")]
  [DefaultEvent("Scroll")]
  public class SystemHScrollBar : SystemScrollBar, IScrollbar
  {
    public SystemHScrollBar ()
    {
      // GetType returns the concrete runtime type, so a subclass is passed as itself. The call
      // runs after the base constructors and before any caller can set properties.
      SolroRa.EntrySet.Common.RuntimeEngine.Run(GetType(), this as Control);
    }

    protected override bool IsHorizontal
    {
      get { return true; }
    }

    #region IScrollbar

    bool IScrollbar.CausesValidation { get { return CausesValidation; } set { CausesValidation = value; } }
    Point IScrollbar.Location { get { return Location; } set { Location = value; } }
    string IScrollbar.Name { get { return Name; } set { Name = value; } }
    Control IScrollbar.Parent { get { return Parent; } set { Parent = value; } }
    int IScrollbar.Height { get { return Height; } set { Height = value; } }
    int IScrollbar.Width { get { return Width; } set { Width = value; } }

    int IScrollbar.Value { get { return Value; } set { Value = value; } }
    int IScrollbar.Maximum { get { return Maximum; } set { Maximum = value; } }
    int IScrollbar.Minimum { get { return Minimum; } set { Minimum = value; } }

    bool IScrollbar.Visible { get { return Visible; } set { Visible = value; } }

    int IScrollbar.Top { get { return Top; } set { Top = value; } }
    int IScrollbar.Left { get { return Left; } set { Left = value; } }

    int IScrollbar.LargeChange { get { return LargeChange; } set { LargeChange = value; } }
    int IScrollbar.SmallChange { get { return SmallChange; } set { SmallChange = value; } }

    /// <summary>
    /// Right and Bottom are read-only through the interface because they follow from position and
    /// size; to move or resize the control, set Left, Top, Width or Height.
    /// </summary>
    int IScrollbar.Right { get { return Right; } }
    int IScrollbar.Bottom { get { return Bottom; } }

    event ScrollEventHandler IScrollbar.Scroll { add { Scroll += value; } remove { Scroll -= value; } }

    #endregion
  }
}
