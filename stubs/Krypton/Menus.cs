// Stand-in for Krypton's ButtonSpecs and KryptonContextMenu (ComponentFactory.Krypton.Toolkit): a ButtonSpec is a
// ToolStripButton on its owner; a KryptonContextMenu builds a real ContextMenuStrip from its items when shown.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    /// <summary>A button on a header, text box or the app menu; shown as a ToolStripButton and raising Click.</summary>
    public abstract class ButtonSpec : Component
    {
        internal readonly ToolStripButton View = new ToolStripButton { Alignment = ToolStripItemAlignment.Right };
        string text = "", toolTipTitle = "", toolTipBody = "";
        Image image;
        ButtonCheckState check = ButtonCheckState.NotCheckButton;
        ButtonEnabled enabled = ButtonEnabled.Container;
        PaletteButtonSpecStyle type = PaletteButtonSpecStyle.Generic;
        protected ButtonSpec() { View.Click += (s, e) => PerformClick(); Sync(); }
        public event EventHandler Click;
        public string Text { get { return text; } set { text = value ?? ""; Sync(); } }
        public Image Image { get { return image; } set { image = value; Sync(); } }
        public Color ImageTransparentColor { get; set; }
        public PaletteButtonSpecStyle Type { get { return type; } set { type = value; Sync(); } }
        public string UniqueName { get; set; }
        public string ToolTipTitle { get { return toolTipTitle; } set { toolTipTitle = value ?? ""; Sync(); } }
        public string ToolTipBody { get { return toolTipBody; } set { toolTipBody = value ?? ""; Sync(); } }
        public Image ToolTipImage { get; set; }
        public ButtonCheckState Checked { get { return check; } set { check = value; Sync(); } }
        public ButtonEnabled Enabled { get { return enabled; } set { enabled = value; Sync(); } }
        public bool Visible { get { return View.Available; } set { View.Available = value; } }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        /// <summary>A check button flips between Checked and Unchecked, then Click is raised.</summary>
        public void PerformClick()
        {
            if (enabled == ButtonEnabled.False) return;
            if (check != ButtonCheckState.NotCheckButton) Checked = check == ButtonCheckState.Checked ? ButtonCheckState.Unchecked : ButtonCheckState.Checked;
            if (Click != null) Click(this, EventArgs.Empty);
            if (KryptonContextMenu != null && View.Owner != null)
                KryptonContextMenu.Show(this, View.Owner.PointToScreen(new Point(View.Bounds.Left, View.Bounds.Bottom)));
        }
        static string Glyph(PaletteButtonSpecStyle t)
        {
            switch (t)
            {
                case PaletteButtonSpecStyle.Close: case PaletteButtonSpecStyle.FormClose: case PaletteButtonSpecStyle.PendantClose: return "\u2715";
                case PaletteButtonSpecStyle.DropDown: case PaletteButtonSpecStyle.Context: case PaletteButtonSpecStyle.ArrowDown: return "\u25BC";
                case PaletteButtonSpecStyle.ArrowUp: return "\u25B2";
                case PaletteButtonSpecStyle.Next: case PaletteButtonSpecStyle.ArrowRight: return "\u25B6";
                case PaletteButtonSpecStyle.Previous: case PaletteButtonSpecStyle.ArrowLeft: return "\u25C0";
                default: return "";
            }
        }
        void Sync()
        {
            View.Text = text.Length == 0 && image == null ? Glyph(type) : text;
            View.Image = image;
            View.Checked = check == ButtonCheckState.Checked;
            View.Enabled = enabled != ButtonEnabled.False;
            View.ToolTipText = toolTipBody.Length == 0 ? toolTipTitle : toolTipTitle.Length == 0 ? toolTipBody : toolTipTitle + Environment.NewLine + toolTipBody;
        }
    }

    public class ButtonSpecAny : ButtonSpec { }

    public class ButtonSpecHeaderGroup : ButtonSpecAny { }

    /// <summary>The ButtonSpecs of a control: each shows on the owner's bar (a ToolStrip docked on the owner when it has none).</summary>
    public class ButtonSpecCollection<T> : Collection<T> where T : ButtonSpec
    {
        readonly Control owner;
        internal ButtonSpecCollection(Control owner) { this.owner = owner; }
        public void AddRange(T[] specs) { foreach (var s in specs) Add(s); }
        ToolStrip Strip()
        {
            var strip = owner as ToolStrip ?? owner.Controls.OfType<ToolStrip>().FirstOrDefault();
            if (strip == null)
            {
                // Laid out across: docked right, a strip would stack its buttons downwards and drop those below the box's height.
                strip = new ToolStrip { Dock = DockStyle.Right, GripStyle = ToolStripGripStyle.Hidden, AutoSize = true, CanOverflow = false, LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow };
                owner.Controls.Add(strip);
            }
            return strip;
        }
        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); Strip().Items.Add(item.View); }
        protected override void RemoveItem(int index) { var v = this[index].View; if (v.Owner != null) v.Owner.Items.Remove(v); base.RemoveItem(index); }
        protected override void ClearItems() { while (Count > 0) RemoveItem(0); }
    }

    // ---- KryptonContextMenu ----

    public abstract class KryptonContextMenuItemBase : Component
    {
        bool visible = true;
        public bool Visible { get { return visible; } set { visible = value; } }
        public object Tag { get; set; }
        internal KryptonContextMenuCollection Parent;
        /// <summary>The ToolStrip items that show this element when its menu opens.</summary>
        internal abstract IEnumerable<ToolStripItem> Build();
        internal static string Join(string text, string extra) { return string.IsNullOrEmpty(extra) ? text : text + "  " + extra.Replace(Environment.NewLine, " "); }
    }

    public class KryptonContextMenuCollection : Collection<KryptonContextMenuItemBase>
    {
        public void AddRange(KryptonContextMenuItemBase[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, KryptonContextMenuItemBase item) { base.InsertItem(index, item); item.Parent = this; }
        internal IEnumerable<ToolStripItem> Build() { return this.Where(i => i.Visible).SelectMany(i => i.Build()).ToList(); }
    }

    public class KryptonContextMenu : Component
    {
        ContextMenuStrip strip;
        public KryptonContextMenu() { Items = new KryptonContextMenuCollection(); }
        public KryptonContextMenu(IContainer container) : this() { container.Add(this); }
        public KryptonContextMenuCollection Items { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public object Tag { get; set; }
        public event CancelEventHandler Opening;
        /// <summary>Raises Opening and, unless cancelled, fills the drop-down with the shown items.</summary>
        internal bool Open(object caller, ToolStripDropDown d)
        {
            var e = new CancelEventArgs();
            if (Opening != null) Opening(this, e);
            if (e.Cancel) return false;
            d.Items.Clear();
            d.Items.AddRange(Items.Build().ToArray());
            KeepOpen(d);
            return true;
        }
        /// <summary>Builds a ContextMenuStrip from the items and opens it at the point (screen coordinates).</summary>
        public bool Show(object caller, Point screenPt)
        {
            if (strip != null) strip.Dispose();
            strip = new ContextMenuStrip();
            if (!Open(caller, strip)) return false;
            strip.Show(screenPt);
            return true;
        }
        static void KeepOpen(ToolStripDropDown d)
        {
            KryptonContextMenuEntry.LastClicked = null;
            d.ItemClicked += (s, e) => KryptonContextMenuEntry.LastClicked = e.ClickedItem.Tag as KryptonContextMenuEntry;
            d.Closing += (s, e) => { var c = KryptonContextMenuEntry.LastClicked; if (e.CloseReason == ToolStripDropDownCloseReason.ItemClicked && c != null && !c.AutoClose) e.Cancel = true; };
            foreach (var i in d.Items.OfType<ToolStripMenuItem>()) if (i.HasDropDownItems) KeepOpen(i.DropDown);
        }
        public void Close() { if (strip != null) strip.Close(); }
        public bool Show(object caller) { return Show(caller, Control.MousePosition); }
        public bool Show(object caller, Rectangle screenRect) { return Show(caller, new Point(screenRect.Left, screenRect.Bottom)); }
    }

    /// <summary>Common text, image and check state of the clickable menu entries.</summary>
    public abstract class KryptonContextMenuEntry : KryptonContextMenuItemBase
    {
        CheckState state;
        public string Text { get; set; } = "";
        public string ExtraText { get; set; } = "";
        public Image Image { get; set; }
        public Color ImageTransparentColor { get; set; }
        public bool Enabled { get; set; } = true;
        /// <summary>False keeps the menu open after this entry is clicked.</summary>
        public bool AutoClose { get; set; } = true;
        internal static KryptonContextMenuEntry LastClicked;
        public event EventHandler Click;
        public event EventHandler CheckedChanged;
        public bool Checked { get { return state != CheckState.Unchecked; } set { CheckState = value ? CheckState.Checked : CheckState.Unchecked; } }
        public CheckState CheckState
        {
            get { return state; }
            set
            {
                if (state == value) return;
                bool was = Checked; state = value;
                if (was != Checked && CheckedChanged != null) CheckedChanged(this, EventArgs.Empty);
            }
        }
        protected virtual void Toggle() { }
        public void PerformClick() { if (!Enabled) return; Toggle(); if (Click != null) Click(this, EventArgs.Empty); }
        protected ToolStripMenuItem MakeItem()
        {
            var m = new ToolStripMenuItem(Join(Text, ExtraText), Image) { Enabled = Enabled, CheckState = state, Tag = this };
            m.Click += (s, e) => PerformClick();
            return m;
        }
    }

    public class KryptonContextMenuItem : KryptonContextMenuEntry
    {
        public KryptonContextMenuItem() { Items = new KryptonContextMenuCollection(); }
        public KryptonContextMenuItem(string text) : this() { Text = text; }
        public KryptonContextMenuItem(string text, EventHandler clickHandler) : this(text) { Click += clickHandler; }
        public KryptonContextMenuCollection Items { get; private set; }
        public PaletteStateValues StateNormal { get; } = new PaletteStateValues();
        public bool CheckOnClick { get; set; }
        public Keys ShortcutKeys { get; set; }
        protected override void Toggle() { if (CheckOnClick) Checked = !Checked; }
        internal override IEnumerable<ToolStripItem> Build()
        {
            var m = MakeItem();
            m.ShortcutKeys = ShortcutKeys;
            m.DropDownItems.AddRange(Items.Build().ToArray());
            yield return m;
        }
    }

    /// <summary>A block of items in a menu (shown inline).</summary>
    public class KryptonContextMenuItems : KryptonContextMenuItemBase
    {
        public KryptonContextMenuItems() { Items = new KryptonContextMenuCollection(); }
        public KryptonContextMenuItems(KryptonContextMenuItemBase[] children) : this() { Items.AddRange(children); }
        public KryptonContextMenuCollection Items { get; private set; }
        internal override IEnumerable<ToolStripItem> Build() { return Items.Build(); }
    }

    public class KryptonContextMenuHeading : KryptonContextMenuItemBase
    {
        public KryptonContextMenuHeading() { }
        public KryptonContextMenuHeading(string text) { Text = text; }
        public string Text { get; set; } = "";
        public string ExtraText { get; set; } = "";
        public Image Image { get; set; }
        public Color ImageTransparentColor { get; set; }
        internal override IEnumerable<ToolStripItem> Build()
        {
            var l = new ToolStripLabel(Join(Text, ExtraText), Image);
            l.Font = new Font(l.Font, FontStyle.Bold);
            yield return l;
        }
    }

    public class KryptonContextMenuSeparator : KryptonContextMenuItemBase
    {
        internal override IEnumerable<ToolStripItem> Build() { yield return new ToolStripSeparator(); }
    }

    /// <summary>A radio entry: clicking checks it and unchecks the other radio entries of its block.</summary>
    public class KryptonContextMenuRadioButton : KryptonContextMenuEntry
    {
        public KryptonContextMenuRadioButton() { }
        public KryptonContextMenuRadioButton(string text) { Text = text; }
        protected override void Toggle()
        {
            if (Parent != null) foreach (var r in Parent.OfType<KryptonContextMenuRadioButton>()) if (r != this) r.Checked = false;
            Checked = true;
        }
        internal override IEnumerable<ToolStripItem> Build() { yield return MakeItem(); }
    }

    public class KryptonContextMenuCheckBox : KryptonContextMenuEntry
    {
        public KryptonContextMenuCheckBox() { }
        public KryptonContextMenuCheckBox(string text) { Text = text; }
        protected override void Toggle() { Checked = !Checked; }
        internal override IEnumerable<ToolStripItem> Build() { yield return MakeItem(); }
    }
}
