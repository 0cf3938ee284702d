// Stand-in for Krypton's navigator, workspace and docking (ComponentFactory.Krypton.Navigator, .Workspace, .Docking):
// KryptonNavigator is a TabControl of KryptonPages; the docking manager lays pages out plainly (the workspace
// cell fills, each dockspace is a cell on its edge with a splitter) and saves / loads that layout as XML.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using ComponentFactory.Krypton.Toolkit;
using ComponentFactory.Krypton.Workspace;

namespace ComponentFactory.Krypton.Navigator
{
    public enum NavigatorMode { BarTabGroup, BarTabOnly, BarRibbonTabGroup, BarRibbonTabOnly, BarCheckButtonGroupOutside, BarCheckButtonGroupInside, BarCheckButtonGroupOnly, BarCheckButtonOnly, HeaderBarCheckButtonGroup, HeaderBarCheckButtonHeaderGroup, HeaderBarCheckButtonOnly, OutlookFull, OutlookMini, StackCheckButtonGroup, StackCheckButtonHeaderGroup, HeaderGroup, HeaderGroupTab, Group, Panel }
    public enum ButtonDisplay { Hide, ShowDisabled, ShowEnabled, Logic }
    public enum ButtonDisplayLogic { None, Context, NextPrevious, ContextNextPrevious }
    public enum ContextButtonAction { None, SelectPage }
    [Flags]
    public enum KryptonPageFlags
    {
        AllowPageDrag = 0x1, AllowPageReorder = 0x2, PageInOverflowBarForOutlookMode = 0x4, DockingAllowAutoHidden = 0x8,
        DockingAllowDocked = 0x10, DockingAllowFloating = 0x20, DockingAllowWorkspace = 0x40, DockingAllowNavigator = 0x80,
        DockingAllowClose = 0x100, DockingAllowDropDown = 0x200, AllowConfigSave = 0x400, All = 0xFFFF
    }

    public class NavigatorBar
    {
        readonly TabControl owner;
        VisualOrientation orientation;
        internal NavigatorBar(TabControl owner) { this.owner = owner; }
        public VisualOrientation BarOrientation
        {
            get { return orientation; }
            set { orientation = value; owner.Alignment = (TabAlignment)(int)value; }
        }
        public ButtonOrientation ItemOrientation { get; set; }
        public TabBorderStyle TabBorderStyle { get; set; }
        public TabStyle TabStyle { get; set; }
    }

    public class NavigatorButton
    {
        public ButtonDisplayLogic ButtonDisplayLogic { get; set; }
        public ButtonDisplay CloseButtonDisplay { get; set; }
        public ContextButtonAction ContextButtonAction { get; set; }
    }

    /// <summary>Pages of a navigator; a page that is not Visible keeps its place here but has no tab.</summary>
    public class KryptonPageCollection : Collection<KryptonPage>
    {
        readonly KryptonNavigator owner;
        internal KryptonPageCollection(KryptonNavigator owner) { this.owner = owner; }
        public void AddRange(KryptonPage[] pages) { foreach (var p in pages) Add(p); }
        protected override void InsertItem(int index, KryptonPage item) { base.InsertItem(index, item); item.Navigator = owner; owner.ShowTab(item); }
        /// <summary>The container's active control (which Mono goes by, focused or not) leaves the page for the navigator first: Mono would move it into the emptied navigator, whose stale selected index throws.</summary>
        protected override void RemoveItem(int index) { var p = this[index]; if (p.Contains(owner.GetContainerControl()?.ActiveControl)) owner.Focus(); owner.TabPages.Remove(p); p.Navigator = null; base.RemoveItem(index); }
        protected override void ClearItems() { while (Count > 0) RemoveItem(Count - 1); }
    }

    public class KryptonNavigator : TabControl, ISupportInitialize
    {
        NavigatorMode mode = NavigatorMode.BarTabGroup;
        public KryptonNavigator()
        {
            Pages = new KryptonPageCollection(this);
            Bar = new NavigatorBar(this); Button = new NavigatorButton();
            StateCommon = new PaletteStateValues();
            ShowToolTips = true;
        }
        public KryptonPageCollection Pages { get; private set; }
        public NavigatorBar Bar { get; private set; }
        public NavigatorButton Button { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public bool AllowPageReorder { get; set; }
        public event EventHandler SelectedPageChanged;
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); if (SelectedPageChanged != null) SelectedPageChanged(this, e); }
        /// <summary>Panel mode shows only the selected page, without tabs; other modes show tabs (Mono draws none once ItemSize is set empty).</summary>
        public NavigatorMode NavigatorMode
        {
            get { return mode; }
            set
            {
                mode = value;
                bool tabs = value != NavigatorMode.Panel && value != NavigatorMode.Group;
                if (tabs == (SizeMode != TabSizeMode.Fixed)) return;
                SizeMode = tabs ? TabSizeMode.Normal : TabSizeMode.Fixed;
                ItemSize = tabs ? new Size(0, Font.Height + 6) : new Size(0, 1);
                Appearance = tabs ? TabAppearance.Normal : TabAppearance.FlatButtons;
            }
        }
        public KryptonPage SelectedPage { get { return SelectedTab as KryptonPage; } set { if (value != null && TabPages.Contains(value)) SelectedTab = value; } }
        /// <summary>Index of the selected page in Pages.</summary>
        public new int SelectedIndex
        {
            get { return Pages.IndexOf(SelectedPage); }
            set { if (value >= 0 && value < Pages.Count) SelectedPage = Pages[value]; }
        }
        internal void ShowTab(KryptonPage page)
        {
            if (TabPages.Contains(page) || !page.PageVisible) return;
            int at = Pages.Take(Pages.IndexOf(page)).Count(p => TabPages.Contains(p));
            TabPages.Insert(at, page);
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class KryptonPage : TabPage, ISupportInitialize
    {
        bool visible = true;
        string uniqueName = Guid.NewGuid().ToString("N");
        public KryptonPage() { Flags = (int)KryptonPageFlags.All; }
        public KryptonPage(string text) : this() { Text = text; TextTitle = text; }
        internal KryptonNavigator Navigator;
        public string TextTitle { get; set; }
        public string UniqueName { get { return uniqueName; } set { uniqueName = value; } }
        public int Flags { get; set; }
        public Size AutoHiddenSlideSize { get; set; }
        public bool LastVisibleSet { get; set; }
        string tipTitle = "", tipBody = "";
        public string ToolTipTitle { get { return tipTitle; } set { tipTitle = value ?? ""; ToolTipText = (tipTitle + Environment.NewLine + tipBody).Trim(); } }
        public string ToolTipBody { get { return tipBody; } set { tipBody = value ?? ""; ToolTipText = (tipTitle + Environment.NewLine + tipBody).Trim(); } }
        public Image ImageSmall { get; set; }
        public KryptonPagePalette PagePalette { get { return palette ?? (palette = new KryptonPagePalette(this)); } }
        KryptonPagePalette palette;
        public void ClearFlags(KryptonPageFlags flags) { Flags &= ~(int)flags; }
        internal bool AreFlagsSet(KryptonPageFlags flags) { return (Flags & (int)flags) == (int)flags; }
        internal bool PageVisible { get { return visible; } }
        /// <summary>A hidden page loses its tab and keeps its place among the navigator's pages.</summary>
        public new bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (Navigator == null) return;
                if (value) Navigator.ShowTab(this); else Navigator.TabPages.Remove(this);
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
    /// <summary>The page's background style, painted from the global palette.</summary>
    public class KryptonPagePalette
    {
        readonly Control page;
        PaletteBackStyle style = PaletteBackStyle.PanelClient;
        internal KryptonPagePalette(Control page) { this.page = page; }
        public PaletteBackStyle PanelBackStyle { get { return style; } set { style = value; page.BackColor = KryptonManager.CurrentGlobalPalette.GetBackColor1(value, PaletteState.Normal); } }
    }
}

namespace ComponentFactory.Krypton.Workspace
{
    /// <summary>A cell of pages; StarSize "n" (no star) fixes its docked size to n pixels.</summary>
    public class KryptonWorkspaceCell : Navigator.KryptonNavigator
    {
        string starSize = "50*,50*";
        public string StarSize
        {
            get { return starSize; }
            set
            {
                starSize = value;
                int px;
                if (int.TryParse(value.Split(',')[0], out px))
                    if (Dock == DockStyle.Top || Dock == DockStyle.Bottom) Height = px; else if (Dock != DockStyle.Fill) Width = px;
            }
        }
    }
}

namespace ComponentFactory.Krypton.Docking
{
    using ComponentFactory.Krypton.Navigator;

    public enum DockingEdge { Top, Bottom, Left, Right }

    /// <summary>Names the page a docking request is about; setting Cancel refuses the request.</summary>
    public class CancelUniqueNameEventArgs : CancelEventArgs
    {
        public CancelUniqueNameEventArgs(string uniqueName, bool cancel) : base(cancel) { UniqueName = uniqueName; }
        public string UniqueName { get; private set; }
    }

    public class KryptonDockableWorkspace : Panel, ISupportInitialize
    {
        public PaletteMode PaletteMode { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class KryptonDockingWorkspace
    {
        internal KryptonDockingWorkspace(KryptonDockableWorkspace w) { Workspace = w; }
        internal readonly KryptonDockableWorkspace Workspace;
    }

    /// <summary>Places pages in a plain layout and keeps it in a config file.</summary>
    public class KryptonDockingManager : Component
    {
        KryptonDockingWorkspace workspace;
        Control container;
        readonly List<KryptonWorkspaceCell> cells = new List<KryptonWorkspaceCell>();
        readonly Dictionary<KryptonWorkspaceCell, DockingEdge> edges = new Dictionary<KryptonWorkspaceCell, DockingEdge>();
        readonly Dictionary<DockingEdge, ToolStrip> hiddenStrips = new Dictionary<DockingEdge, ToolStrip>();

        /// <summary>The cells in the order they were made (the workspace cell, then each dockspace).</summary>
        public IList<KryptonWorkspaceCell> Cells { get { return cells.AsReadOnly(); } }
        public IEnumerable<KryptonWorkspaceCell> CellsDocked { get { return cells.Where(c => edges.ContainsKey(c)).ToList(); } }

        public KryptonDockingWorkspace ManageWorkspace(KryptonDockableWorkspace w) { return workspace = new KryptonDockingWorkspace(w); }
        public void ManageControl(Control c, KryptonDockingWorkspace ws) { container = c; if (ws.Workspace.Parent != c) c.Controls.Add(ws.Workspace); ws.Workspace.BringToFront(); }
        public void ManageFloating(Form owner) { }

        KryptonWorkspaceCell NewCell(Control parent, DockStyle dock)
        {
            var cell = new KryptonWorkspaceCell { Dock = dock };
            if (dock != DockStyle.Fill)
            {
                cell.Size = new Size(250, 150);
                parent.Controls.Add(new Splitter { Dock = dock, Tag = cell });
            }
            parent.Controls.Add(cell);
            if (workspace != null && workspace.Workspace.Parent == parent) workspace.Workspace.BringToFront();
            cells.Add(cell);
            return cell;
        }

        /// <summary>Adds the pages to the workspace cell (made on first use).</summary>
        public void AddToWorkspace(string path, KryptonPage[] pages)
        {
            var cell = cells.FirstOrDefault(c => !edges.ContainsKey(c)) ?? NewCell(workspace.Workspace, DockStyle.Fill);
            cell.Pages.AddRange(pages);
        }

        /// <summary>Adds a new cell holding the pages on the given edge of the managed control.</summary>
        public void AddDockspace(string path, DockingEdge edge, KryptonPage[] pages)
        {
            var cell = NewCell(container, (DockStyle)Enum.Parse(typeof(DockStyle), edge.ToString()));
            edges[cell] = edge;
            cell.Pages.AddRange(pages);
        }

        /// <summary>Raised before a page's cell is docked again or auto-hidden; Cancel refuses it.</summary>
        public event EventHandler<CancelUniqueNameEventArgs> PageDockedRequest, PageAutoHiddenRequest;
        bool Refused(EventHandler<CancelUniqueNameEventArgs> request, string uniqueName) { var e = new CancelUniqueNameEventArgs(uniqueName, false); if (request != null) request(this, e); return e.Cancel; }

        KryptonPage Find(string uniqueName) { return cells.SelectMany(c => c.Pages).FirstOrDefault(p => p.UniqueName == uniqueName); }
        KryptonWorkspaceCell CellOf(KryptonPage page) { return cells.FirstOrDefault(c => c.Pages.Contains(page)); }

        /// <summary>Takes the pages out of their cells; a cell left empty goes too.</summary>
        public void RemovePages(KryptonPage[] pages, bool disposePage)
        {
            foreach (var p in pages)
            {
                var cell = CellOf(p);
                if (cell == null) continue;
                cell.Pages.Remove(p);
                if (disposePage) p.Dispose();
                if (cell.Pages.Count > 0) continue;
                foreach (var s in cell.Parent.Controls.OfType<Splitter>().Where(s => s.Tag == cell).ToList()) s.Dispose();
                cell.Parent.Controls.Remove(cell);
                cells.Remove(cell); edges.Remove(cell);
                DropHiddenButtons(cell);
            }
        }

        /// <summary>Takes the cell's buttons off the auto-hidden edges.</summary>
        void DropHiddenButtons(KryptonWorkspaceCell cell)
        {
            foreach (var strip in hiddenStrips.Values)
            {
                foreach (var b in strip.Items.Cast<ToolStripItem>().Where(b => b.Tag == cell).ToList()) strip.Items.Remove(b);
                strip.Visible = strip.Items.Count > 0;
            }
        }

        static void ShowCell(KryptonWorkspaceCell cell, bool show)
        {
            cell.Visible = show;
            foreach (var s in cell.Parent.Controls.OfType<Splitter>().Where(s => s.Tag == cell)) s.Visible = show;
        }

        /// <summary>Shows the page, and its cell if that was hidden.</summary>
        public void ShowPage(string uniqueName)
        {
            var page = Find(uniqueName);
            if (page == null) return;
            page.Visible = true;
            ShowCell(CellOf(page), true);
        }

        /// <summary>Hides the page; a cell left without a shown page is hidden too.</summary>
        public void HidePage(string uniqueName)
        {
            var page = Find(uniqueName);
            if (page == null) return;
            page.Visible = false;
            var cell = CellOf(page);
            if (!cell.Pages.Any(p => p.Visible)) ShowCell(cell, false);
        }

        /// <summary>Shows the page's cell again on its edge.</summary>
        public void MakeDockedRequest(string uniqueName)
        {
            if (Refused(PageDockedRequest, uniqueName)) return;
            var cell = CellOf(Find(uniqueName));
            if (cell == null) return;
            ShowCell(cell, true);
            DropHiddenButtons(cell);
        }

        /// <summary>Hides the page's cell, leaving a button on its edge that brings it back.</summary>
        public void MakeAutoHiddenRequest(string uniqueName)
        {
            if (Refused(PageAutoHiddenRequest, uniqueName)) return;
            var page = Find(uniqueName);
            var cell = CellOf(page);
            DockingEdge edge;
            // A cell is auto-hidden already when an edge holds its button (its Visible reads false while the form is hidden).
            if (cell == null || !edges.TryGetValue(cell, out edge) || hiddenStrips.Values.Any(s => s.Items.Cast<ToolStripItem>().Any(b => b.Tag == cell))) return;
            ShowCell(cell, false);
            ToolStrip strip;
            if (!hiddenStrips.TryGetValue(edge, out strip))
            {
                strip = new ToolStrip { Dock = cell.Dock, GripStyle = ToolStripGripStyle.Hidden };
                if (edge == DockingEdge.Left || edge == DockingEdge.Right) strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
                container.Controls.Add(strip);
                hiddenStrips[edge] = strip;
            }
            strip.Items.Add(new ToolStripButton(page.Text, null, (s, e) => MakeDockedRequest(uniqueName)) { Tag = cell });
            strip.Visible = true;
        }

        /// <summary>Writes each cell (edge, size, shown or hidden) with the pages whose AllowConfigSave flag is set.</summary>
        public void SaveConfigToFile(string filename)
        {
            new XElement("KryptonDocking", cells.Select(c => new XElement("Cell",
                new XAttribute("Edge", edges.ContainsKey(c) ? edges[c].ToString() : "Workspace"),
                new XAttribute("Size", c.Dock == DockStyle.Top || c.Dock == DockStyle.Bottom ? c.Height : c.Width),
                new XAttribute("Visible", c.Visible),
                c.Pages.Where(p => p.AreFlagsSet(KryptonPageFlags.AllowConfigSave)).Select(p => new XElement("Page", new XAttribute("UniqueName", p.UniqueName), new XAttribute("Visible", p.Visible))))))
                .Save(filename);
        }

        /// <summary>Puts each saved page back on its saved edge, with the cell's saved size and state.</summary>
        public void LoadConfigFromFile(string filename)
        {
            foreach (var ce in XElement.Load(filename).Elements("Cell"))
            {
                string edgeName = (string)ce.Attribute("Edge");
                foreach (var pe in ce.Elements("Page"))
                {
                    var page = Find((string)pe.Attribute("UniqueName"));
                    if (page == null) continue;
                    var from = CellOf(page);
                    KryptonWorkspaceCell to;
                    if (edgeName == "Workspace") to = cells.FirstOrDefault(c => !edges.ContainsKey(c));
                    else
                    {
                        var edge = (DockingEdge)Enum.Parse(typeof(DockingEdge), edgeName);
                        to = cells.FirstOrDefault(c => edges.ContainsKey(c) && edges[c] == edge);
                    }
                    if (to != from)
                    {
                        RemovePages(new[] { page }, false);
                        if (to == null && edgeName == "Workspace") AddToWorkspace(edgeName, new[] { page });
                        else if (to == null) AddDockspace("Control", (DockingEdge)Enum.Parse(typeof(DockingEdge), edgeName), new[] { page });
                        else to.Pages.Add(page);
                    }
                    page.Visible = (bool)pe.Attribute("Visible");
                    var cell = CellOf(page);
                    if (cell.Dock == DockStyle.Top || cell.Dock == DockStyle.Bottom) cell.Height = (int)ce.Attribute("Size");
                    else if (cell.Dock != DockStyle.Fill) cell.Width = (int)ce.Attribute("Size");
                    if ((bool)ce.Attribute("Visible")) MakeDockedRequest(page.UniqueName); else MakeAutoHiddenRequest(page.UniqueName);
                }
            }
        }
    }
}
