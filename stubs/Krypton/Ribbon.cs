// Stand-in for Krypton's ribbon (ComponentFactory.Krypton.Ribbon): a control with a top bar (the app button's
// menu and the quick access buttons) over a TabControl with one tab per ribbon tab; each tab's groups show as
// a ToolStrip of clickable items (group caption, then its buttons, check boxes, radio buttons, labels, galleries).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using ComponentFactory.Krypton.Toolkit;

namespace ComponentFactory.Krypton.Ribbon
{
    public enum GroupButtonType { Push, Check, DropDown, Split }

    /// <summary>A collection that tells the ribbon to lay itself out again when it changes.</summary>
    public class RibbonCollection<T> : Collection<T>
    {
        readonly Action changed;
        internal RibbonCollection(Action changed) { this.changed = changed; }
        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); changed(); }
        protected override void ClearItems() { base.ClearItems(); changed(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); changed(); }
    }

    public class RibbonStrings
    {
        public string RecentDocuments { get; set; } = "Recent Documents";
    }

    public class KryptonRibbonRecentDoc : Component
    {
        public string Text { get; set; } = "";
        public string ExtraText { get; set; } = "";
        public Image Image { get; set; }
        public object Tag { get; set; }
        public event EventHandler Click;
        public void PerformClick() { if (Click != null) Click(this, EventArgs.Empty); }
    }

    /// <summary>An app menu entry button.</summary>
    public class ButtonSpecAppMenu : ButtonSpecAny { }

    /// <summary>The app button: its menu holds the menu items, the recent documents and the app menu buttons.</summary>
    public class RibbonAppButton
    {
        readonly ToolStripDropDownButton view;
        readonly RibbonStrings strings;
        internal RibbonAppButton(ToolStripDropDownButton view, RibbonStrings strings)
        {
            this.view = view; this.strings = strings;
            AppButtonMenuItems = new KryptonContextMenuCollection();
            AppButtonRecentDocs = new RibbonCollection<KryptonRibbonRecentDoc>(() => { });
            AppButtonSpecs = new RibbonCollection<ButtonSpecAppMenu>(() => { });
            view.DropDownOpening += (s, e) => Fill();
            view.DropDown.Items.Add(new ToolStripSeparator());
        }
        public Image AppButtonImage { get { return view.Image; } set { view.Image = value; } }
        public Image AppButtonToolTipImage { get; set; }
        public string AppButtonToolTipBody { get { return view.ToolTipText; } set { view.ToolTipText = value; } }
        public KryptonContextMenuCollection AppButtonMenuItems { get; private set; }
        public RibbonCollection<KryptonRibbonRecentDoc> AppButtonRecentDocs { get; private set; }
        public RibbonCollection<ButtonSpecAppMenu> AppButtonSpecs { get; private set; }
        public void PerformNeedPaint(bool needLayout) { view.Invalidate(); }
        void Fill()
        {
            var items = view.DropDown.Items;
            items.Clear();
            items.AddRange(AppButtonMenuItems.Build().ToArray());
            if (AppButtonRecentDocs.Count > 0)
            {
                var heading = new ToolStripLabel(strings.RecentDocuments);
                heading.Font = new Font(heading.Font, FontStyle.Bold);
                if (items.Count > 0) items.Add(new ToolStripSeparator());
                items.Add(heading);
                foreach (var d in AppButtonRecentDocs.ToList())
                {
                    var doc = d;
                    items.Add(new ToolStripMenuItem(KryptonContextMenuItemBase.Join(doc.Text, doc.ExtraText), doc.Image, (s, e) => doc.PerformClick()));
                }
            }
            if (items.Count > 0 && AppButtonSpecs.Any(b => b.Visible)) items.Add(new ToolStripSeparator());
            foreach (var b in AppButtonSpecs.Where(b => b.Visible).ToList())
            {
                var spec = b;
                items.Add(new ToolStripMenuItem(spec.Text, spec.Image, (s, e) => spec.PerformClick()) { Enabled = spec.Enabled != ButtonEnabled.False });
            }
            if (items.Count == 0) items.Add(new ToolStripSeparator());
        }
    }

    public class KryptonRibbon : Control, ISupportInitialize
    {
        readonly ToolStrip top = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        readonly ToolStripDropDownButton appButton = new ToolStripDropDownButton("File");
        bool minimized, pending, shown, switched;
        public KryptonRibbon()
        {
            // Minimized, a click on a tab shows that tab's groups until a command runs, the tab is clicked
            // again or the focus leaves the tabs.
            tabs.Selected += (s, e) => switched = true;
            tabs.MouseUp += (s, e) => { if (minimized && e.Button == MouseButtons.Left) { shown = switched || !shown; FitHeight(); } switched = false; };
            tabs.Leave += (s, e) => Fold();
            Dock = DockStyle.Top;
            RibbonStrings = new RibbonStrings();
            RibbonTabs = new RibbonCollection<KryptonRibbonTab>(Changed);
            QATButtons = new RibbonCollection<Component>(Changed);
            appButton.DropDownOpening += (s, e) => { if (AppButtonMenuOpening != null) AppButtonMenuOpening(this, new CancelEventArgs()); };
            RibbonAppButton = new RibbonAppButton(appButton, RibbonStrings);
            top.Items.Add(appButton);
            Controls.Add(tabs); Controls.Add(top);
            Height = 120;
        }
        public RibbonCollection<KryptonRibbonTab> RibbonTabs { get; private set; }
        public RibbonCollection<Component> QATButtons { get; private set; }
        public RibbonAppButton RibbonAppButton { get; private set; }
        public RibbonStrings RibbonStrings { get; private set; }
        public PaletteMode PaletteMode { get; set; }

        public KryptonRibbonTab SelectedTab
        {
            get { return RibbonTabs.FirstOrDefault(t => t.Page == tabs.SelectedTab); }
            set { if (value != null && tabs.TabPages.Contains(value.Page)) tabs.SelectedTab = value.Page; }
        }
        /// <summary>Minimized, only the tab headers show.</summary>
        public bool MinimizedMode { get { return minimized; } set { minimized = value; shown = false; FitHeight(); if (MinimizedModeChanged != null) MinimizedModeChanged(this, EventArgs.Empty); } }
        public event EventHandler MinimizedModeChanged;
        /// <summary>Raised as the app button's menu opens, before its items are listed.</summary>
        public event CancelEventHandler AppButtonMenuOpening;

        /// <summary>Lays the ribbon out again once the current changes are done.</summary>
        internal void Changed()
        {
            if (pending) return;
            pending = true;
            if (IsHandleCreated) BeginInvoke((Action)Rebuild); else Rebuild();
        }
        void Rebuild()
        {
            pending = false;
            while (top.Items.Count > 1) top.Items.RemoveAt(1);
            foreach (var q in QATButtons.OfType<KryptonRibbonQATButton>()) { q.Ribbon = this; top.Items.Add(q.View); }
            var shown = RibbonTabs.Where(t => t.Visible).ToList();
            foreach (var p in tabs.TabPages.Cast<TabPage>().Where(p => !shown.Any(t => t.Page == p)).ToList()) tabs.TabPages.Remove(p);
            for (int i = 0; i < shown.Count; i++)
            {
                var t = shown[i];
                t.Ribbon = this;
                if (tabs.TabPages.IndexOf(t.Page) != i) { tabs.TabPages.Remove(t.Page); tabs.TabPages.Insert(i, t.Page); }
                t.Page.Text = t.Text;
                t.Fill();
            }
            FitHeight();
        }
        void FitHeight()
        {
            int strip = tabs.TabPages.Cast<TabPage>().Select(p => p.Controls[0].PreferredSize.Height).DefaultIfEmpty(0).Max();
            int chrome = tabs.IsHandleCreated && tabs.TabCount > 0 ? tabs.Height - tabs.DisplayRectangle.Height : 28;
            Height = top.PreferredSize.Height + chrome + (minimized && !shown ? 0 : strip);
        }
        void Fold() { if (!shown) return; shown = false; FitHeight(); }
        /// <summary>A command of a tab shown from the minimized ribbon folds it again (a drop-down once its menu closes).</summary>
        internal void ItemClicked(ToolStripItem item)
        {
            var d = item as ToolStripDropDownItem;
            if (d == null) { Fold(); return; }
            EventHandler closed = null;
            closed = (s, e) => { d.DropDownClosed -= closed; Fold(); };
            d.DropDownClosed += closed;
        }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Rebuild(); }
        public void BeginInit() { }
        public void EndInit() { Changed(); }
    }

    public class KryptonRibbonTab : Component
    {
        internal readonly TabPage Page = new TabPage();
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, ImageScalingSize = new Size(32, 32) };
        internal KryptonRibbon Ribbon;
        string text = "Tab";
        bool visible = true;
        public KryptonRibbonTab()
        {
            Groups = new RibbonCollection<KryptonRibbonGroup>(Changed); Page.Controls.Add(strip);
            strip.ItemClicked += (s, e) => { if (Ribbon != null) Ribbon.ItemClicked(e.ClickedItem); };
        }
        public RibbonCollection<KryptonRibbonGroup> Groups { get; private set; }
        public string Text { get { return text; } set { text = value; Page.Text = value; } }
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        internal void Changed() { if (Ribbon != null) Ribbon.Changed(); }
        /// <summary>Each shown group: its caption, its shown items, then a separator.</summary>
        internal void Fill()
        {
            strip.Items.Clear();
            foreach (var g in Groups.Where(g => g.Visible))
            {
                g.Tab = this;
                strip.Items.Add(g.Caption);
                foreach (var c in g.Items.Where(c => c.Visible)) { c.Tab = this; strip.Items.AddRange(c.Views().ToArray()); }
                strip.Items.Add(new ToolStripSeparator());
            }
        }
    }

    public class KryptonRibbonGroup : Component
    {
        internal readonly ToolStripLabel Caption = new ToolStripLabel { TextImageRelation = TextImageRelation.ImageAboveText };
        internal KryptonRibbonTab Tab;
        string line1 = "Group", line2 = "";
        bool visible = true;
        public KryptonRibbonGroup() { Items = new RibbonCollection<KryptonRibbonGroupContainer>(Changed); Caption.Font = new Font(Caption.Font, FontStyle.Bold); Caption.Text = line1; }
        public RibbonCollection<KryptonRibbonGroupContainer> Items { get; private set; }
        public string TextLine1 { get { return line1; } set { line1 = value ?? ""; Caption.Text = (line1 + " " + line2).Trim(); } }
        public string TextLine2 { get { return line2; } set { line2 = value ?? ""; Caption.Text = (line1 + " " + line2).Trim(); } }
        public Image Image { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        public bool AllowCollapsed { get; set; }
        void Changed() { if (Tab != null) Tab.Changed(); }
    }

    /// <summary>Any element of a group; shown as the ToolStrip items Views() gives.</summary>
    public abstract class KryptonRibbonGroupItem : Component
    {
        internal KryptonRibbonTab Tab;
        internal KryptonRibbonGroupContainer Container;
        bool visible = true;
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        public object Tag { get; set; }
        internal virtual void Changed() { if (Tab != null) Tab.Changed(); }
        internal abstract IEnumerable<ToolStripItem> Views();
    }

    public abstract class KryptonRibbonGroupContainer : KryptonRibbonGroupItem
    {
        protected KryptonRibbonGroupContainer() { Items = new RibbonCollection<KryptonRibbonGroupItem>(Changed); }
        public RibbonCollection<KryptonRibbonGroupItem> Items { get; private set; }
        internal override IEnumerable<ToolStripItem> Views()
        {
            foreach (var i in Items.Where(i => i.Visible))
            {
                i.Tab = Tab; i.Container = this;
                foreach (var v in i.Views()) yield return v;
            }
        }
    }

    public class KryptonRibbonGroupTriple : KryptonRibbonGroupContainer { }
    public class KryptonRibbonGroupLines : KryptonRibbonGroupContainer { }

    public class KryptonRibbonGroupSeparator : KryptonRibbonGroupContainer
    {
        internal override IEnumerable<ToolStripItem> Views() { yield return new ToolStripSeparator(); }
    }

    /// <summary>Text, images, tool tip and enabled state shared by the clickable ribbon items, kept in step with the shown item.</summary>
    public abstract class RibbonCommand : KryptonRibbonGroupItem
    {
        ToolStripItem view;
        string line1 = "", line2 = "", tipTitle = "", tipBody = "";
        Image small, large;
        bool enabled = true, check;
        internal ToolStripItem View { get { if (view == null) { view = Create(); Sync(); } return view; } }
        internal void Recreate() { view = null; Changed(); }
        internal virtual ToolStripItem Create() { var b = new ToolStripButton(); b.Click += (s, e) => PerformClick(); return b; }
        internal void Sync()
        {
            if (view == null) return;
            view.Text = (line1 + " " + line2).Trim();
            view.Image = large ?? small;
            view.TextImageRelation = large != null ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText;
            view.ImageScaling = large != null || this is KryptonRibbonQATButton ? ToolStripItemImageScaling.SizeToFit : ToolStripItemImageScaling.None;
            view.Enabled = enabled;
            view.ToolTipText = tipBody.Length == 0 ? tipTitle : tipTitle.Length == 0 ? tipBody : tipTitle + Environment.NewLine + tipBody;
            var b = view as ToolStripButton;
            if (b != null) b.Checked = check;
        }
        internal override IEnumerable<ToolStripItem> Views() { yield return View; }
        protected string Line1 { get { return line1; } set { line1 = value ?? ""; Sync(); } }
        protected string Line2 { get { return line2; } set { line2 = value ?? ""; Sync(); } }
        protected Image Small { get { return small; } set { small = value; Sync(); Changed(); } }
        protected Image Large { get { return large; } set { large = value; Sync(); Changed(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Sync(); } }
        public string ToolTipTitle { get { return tipTitle; } set { tipTitle = value ?? ""; Sync(); } }
        public string ToolTipBody { get { return tipBody; } set { tipBody = value ?? ""; Sync(); } }
        public Image ToolTipImage { get; set; }
        internal bool IsChecked
        {
            get { return check; }
            set { if (check == value) return; check = value; Sync(); if (CheckedChanged != null) CheckedChanged(this, EventArgs.Empty); }
        }
        public event EventHandler CheckedChanged;
        public event EventHandler Click;
        /// <summary>What a click does before Click is raised (toggle, check, open the menu).</summary>
        protected virtual void OnClicking() { }
        public void PerformClick()
        {
            if (!enabled) return;
            OnClicking();
            if (Click != null) Click(this, EventArgs.Empty);
        }
    }

    public class KryptonRibbonGroupButton : RibbonCommand
    {
        GroupButtonType type;
        public string TextLine1 { get { return Line1; } set { Line1 = value; } }
        public string TextLine2 { get { return Line2; } set { Line2 = value; } }
        public Image ImageSmall { get { return Small; } set { Small = value; } }
        public Image ImageLarge { get { return Large; } set { Large = value; } }
        public bool Checked { get { return IsChecked; } set { IsChecked = value; } }
        public GroupButtonType ButtonType { get { return type; } set { if (type != value) { type = value; Recreate(); } } }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        public event EventHandler DropDown;
        protected override void OnClicking() { if (type == GroupButtonType.Check) Checked = !Checked; }
        /// <summary>Drop-down and split buttons open the button's menu, built from its items when it opens.</summary>
        internal override ToolStripItem Create()
        {
            if (type != GroupButtonType.DropDown && type != GroupButtonType.Split) return base.Create();
            ToolStripDropDownItem d = type == GroupButtonType.Split ? new ToolStripSplitButton() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            var split = d as ToolStripSplitButton;
            if (split != null) split.ButtonClick += (s, e) => PerformClick();
            d.DropDown.Items.Add(new ToolStripSeparator());
            d.DropDownOpening += (s, e) =>
            {
                if (DropDown != null) DropDown(this, EventArgs.Empty);
                if (KryptonContextMenu != null) KryptonContextMenu.Open(this, d.DropDown);
            };
            return d;
        }
    }

    public class KryptonRibbonGroupCheckBox : RibbonCommand
    {
        public string TextLine1 { get { return Line1; } set { Line1 = value; } }
        public string TextLine2 { get { return Line2; } set { Line2 = value; } }
        public bool Checked { get { return IsChecked; } set { IsChecked = value; } }
        protected override void OnClicking() { Checked = !Checked; }
    }

    public class KryptonRibbonGroupRadioButton : RibbonCommand
    {
        public string TextLine1 { get { return Line1; } set { Line1 = value; } }
        public string TextLine2 { get { return Line2; } set { Line2 = value; } }
        public bool Checked { get { return IsChecked; } set { IsChecked = value; } }
        /// <summary>Checks this one and unchecks the other radio buttons of its container.</summary>
        protected override void OnClicking()
        {
            if (Container != null) foreach (var r in Container.Items.OfType<KryptonRibbonGroupRadioButton>()) if (r != this) r.Checked = false;
            Checked = true;
        }
    }

    public class KryptonRibbonGroupLabel : RibbonCommand
    {
        public string TextLine1 { get { return Line1; } set { Line1 = value; } }
        public string TextLine2 { get { return Line2; } set { Line2 = value; } }
        public Image ImageSmall { get { return Small; } set { Small = value; } }
        public Image ImageLarge { get { return Large; } set { Large = value; } }
        internal override ToolStripItem Create() { return new ToolStripLabel(); }
    }

    public class KryptonRibbonQATButton : RibbonCommand
    {
        internal KryptonRibbon Ribbon;
        public string Text { get { return Line1; } set { Line1 = value; } }
        public Image Image { get { return Small; } set { Small = value; } }
        public bool Checked { get { return IsChecked; } set { IsChecked = value; } }
        internal override void Changed() { if (Ribbon != null) Ribbon.Changed(); }
        internal override ToolStripItem Create() { var b = (ToolStripButton)base.Create(); b.DisplayStyle = ToolStripItemDisplayStyle.Image; return b; }
    }

    /// <summary>Hosts any control in the group.</summary>
    public class KryptonRibbonGroupCustomControl : KryptonRibbonGroupItem
    {
        ToolStripControlHost host;
        Control control;
        bool enabled = true;
        public Control CustomControl { get { return control; } set { control = value; host = null; Enabled = enabled; Changed(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; if (control != null) control.Enabled = value; } }
        internal override IEnumerable<ToolStripItem> Views()
        {
            if (control == null) yield break;
            yield return host ?? (host = new ToolStripControlHost(control));
        }
    }

    public class KryptonGalleryRange : Component
    {
        public string Heading { get; set; } = "";
        public int ImageIndexStart { get; set; }
        public int ImageIndexEnd { get; set; }
    }

    /// <summary>A gallery: its drop-down lists the images of ImageList under the range headings; a pick sets SelectedIndex.</summary>
    public class KryptonRibbonGroupGallery : RibbonCommand
    {
        int selected = -1;
        public KryptonRibbonGroupGallery() { DropButtonRanges = new RibbonCollection<KryptonGalleryRange>(() => { }); }
        public string TextLine1 { get { return Line1; } set { Line1 = value; } }
        public string TextLine2 { get { return Line2; } set { Line2 = value; } }
        public Image ImageSmall { get { return Small; } set { Small = value; } }
        public Image ImageLarge { get { return Large; } set { Large = value; } }
        public ImageList ImageList { get; set; }
        public RibbonCollection<KryptonGalleryRange> DropButtonRanges { get; private set; }
        public event EventHandler SelectedIndexChanged;
        public int SelectedIndex
        {
            get { return selected; }
            set { if (selected == value) return; selected = value; if (SelectedIndexChanged != null) SelectedIndexChanged(this, EventArgs.Empty); }
        }
        internal override ToolStripItem Create()
        {
            var d = new ToolStripDropDownButton();
            d.DropDown.Items.Add(new ToolStripSeparator());
            d.DropDownOpening += (s, e) =>
            {
                d.DropDown.Items.Clear();
                int count = ImageList == null ? 0 : ImageList.Images.Count;
                var ranges = DropButtonRanges.Count > 0 ? DropButtonRanges.ToList() : new List<KryptonGalleryRange> { new KryptonGalleryRange { ImageIndexEnd = count - 1 } };
                foreach (var r in ranges)
                {
                    if (r.Heading.Length > 0) d.DropDown.Items.Add(new ToolStripLabel(r.Heading) { Font = new Font(d.Font, FontStyle.Bold) });
                    for (int i = Math.Max(0, r.ImageIndexStart); i <= Math.Min(count - 1, r.ImageIndexEnd); i++)
                    {
                        int index = i;
                        string key = ImageList.Images.Keys.Count > i ? ImageList.Images.Keys[i] : "";
                        d.DropDown.Items.Add(new ToolStripMenuItem(string.IsNullOrEmpty(key) ? (r.Heading + " " + (i - r.ImageIndexStart + 1)).Trim() : key,
                            ImageList.Images[i], (o, a) => { SelectedIndex = index; PerformClick(); }) { Checked = i == selected });
                    }
                }
                if (d.DropDown.Items.Count == 0) d.DropDown.Items.Add(new ToolStripSeparator());
            };
            return d;
        }
    }
}
