// Stand-in for Krypton's toolkit controls (ComponentFactory.Krypton.Toolkit): each control is the Windows
// Forms control it behaves like, with the Values / State / palette members the parts set.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public class KryptonForm : Form
    {
        string text = "", textExtra = "";
        public PaletteMode PaletteMode { get; set; }
        public bool AllowButtonSpecToolTips { get; set; }
        /// <summary>The caption; the title bar shows it followed by TextExtra.</summary>
        public override string Text { get { return text; } set { text = value ?? ""; base.Text = Caption; } }
        public string TextExtra { get { return textExtra; } set { textExtra = value ?? ""; base.Text = Caption; } }
        string Caption { get { return textExtra.Length == 0 ? text : text + " - " + textExtra; } }
    }

    public class KryptonPanel : Panel, ISupportInitialize
    {
        PaletteBackStyle backStyle = PaletteBackStyle.PanelClient;
        public KryptonPanel()
        {
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true);
            // Painted from the global palette: a new theme gives the panel that theme's colour unless a state sets one.
            EventHandler changed = (s, e) => { if (StateCommon.Back.Color1.IsEmpty && StateNormal.Back.Color1.IsEmpty) PanelBackStyle = backStyle; };
            KryptonManager.GlobalPaletteChanged += changed;
            Disposed += (s, e) => KryptonManager.GlobalPaletteChanged -= changed;
        }
        public PaletteMode PaletteMode { get; set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteBackStyle PanelBackStyle
        {
            get { return backStyle; }
            set { backStyle = value; BackColor = KryptonManager.CurrentGlobalPalette.GetBackColor1(value, PaletteState.Normal); }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class KryptonGroupPanel : KryptonPanel { }

    /// <summary>A bordered group: the outer panel holds the inner .Panel where the child controls go.</summary>
    public class KryptonGroup : Panel, ISupportInitialize
    {
        PaletteBackStyle backStyle = PaletteBackStyle.ControlClient;
        public KryptonGroup()
        {
            Panel = new KryptonGroupPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
            Padding = new Padding(1);
            BackColor = SystemColors.ControlDark;
            GroupBackStyle = backStyle;
            StateCommon = PaletteStateValues.For(Panel, true); StateNormal = PaletteStateValues.For(Panel, true);
        }
        public KryptonGroupPanel Panel { get; private set; }
        // The panel takes the group's size at once, also while layout is suspended (as a designer's code builds the group),
        // so that its anchored children keep their places when its layout resumes.
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (Panel != null) Panel.Bounds = DisplayRectangle; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteBackStyle GroupBackStyle
        {
            get { return backStyle; }
            set { backStyle = value; Panel.BackColor = KryptonManager.CurrentGlobalPalette.GetBackColor1(value, PaletteState.Normal); }
        }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A header bar: image and heading on the left, description and its ButtonSpecs as buttons on the right.</summary>
    public class KryptonHeader : ToolStrip
    {
        readonly ToolStripLabel heading = new ToolStripLabel(), description = new ToolStripLabel();
        public KryptonHeader()
        {
            GripStyle = ToolStripGripStyle.Hidden;
            Values = new KryptonContentValues(Sync);
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this);
            heading.Font = new Font(Font, FontStyle.Bold);
            Items.Add(heading); Items.Add(description);
        }
        public KryptonContentValues Values { get; private set; }
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public bool AllowButtonSpecToolTips { get { return ShowItemToolTips; } set { ShowItemToolTips = value; } }
        internal void Sync()
        {
            heading.Text = Values.Text; heading.Image = Values.Image;
            description.Text = Values.ExtraText;
        }
    }

    /// <summary>A group with a primary header (heading, image, ButtonSpecs), a secondary header and the inner .Panel.</summary>
    public class KryptonHeaderGroup : KryptonGroup
    {
        readonly KryptonHeader primary = new KryptonHeader { Dock = DockStyle.Top };
        readonly KryptonHeader secondary = new KryptonHeader { Dock = DockStyle.Bottom, Visible = false };
        public KryptonHeaderGroup()
        {
            Controls.Add(primary); Controls.Add(secondary);
            primary.SendToBack(); secondary.SendToBack(); Panel.BringToFront();
            ValuesPrimary = primary.Values;
            ValuesSecondary = new KryptonContentValues(() => { secondary.Values.Text = ValuesSecondary.Text; secondary.Values.ExtraText = ValuesSecondary.ExtraText; secondary.Values.Image = ValuesSecondary.Image; SyncSecondary(); });
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecHeaderGroup>(primary);
        }
        public KryptonContentValues ValuesPrimary { get; private set; }
        public KryptonContentValues ValuesSecondary { get; private set; }
        public ButtonSpecCollection<ButtonSpecHeaderGroup> ButtonSpecs { get; private set; }
        public bool AllowButtonSpecToolTips { get { return primary.ShowItemToolTips; } set { primary.ShowItemToolTips = secondary.ShowItemToolTips = value; } }
        public bool HeaderVisiblePrimary { get { return primary.Visible; } set { primary.Visible = value; } }
        /// <summary>The secondary header shows once it has a heading.</summary>
        void SyncSecondary() { secondary.Visible = ValuesSecondary.Text.Length > 0; }
    }

    public class KryptonLabel : Label
    {
        LabelStyle labelStyle = LabelStyle.NormalPanel;
        public KryptonLabel()
        {
            Values = new KryptonContentValues(() => { AdjustSize(); Invalidate(); });
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true); StateDisabled = new PaletteStateValues();
            AutoSize = true;
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteStateValues StateDisabled { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public Control Target { get; set; }
        public LabelStyle LabelStyle
        {
            get { return labelStyle; }
            set
            {
                labelStyle = value;
                string s = value.ToString();
                var style = s.StartsWith("Bold") || s.StartsWith("Title") ? FontStyle.Bold : s.StartsWith("Italic") ? FontStyle.Italic : FontStyle.Regular;
                if (StateCommon.ShortText.Font == null && Font.Style != style) Font = new Font(Font, style);
            }
        }
        Font ExtraFont { get { return StateCommon.LongText.Font ?? StateNormal.LongText.Font ?? Font; } }
        void AdjustSize() { if (AutoSize) Size = GetPreferredSize(Size.Empty); }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); AdjustSize(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); AdjustSize(); }
        public override Size GetPreferredSize(Size proposedSize)
        {
            Size t = TextRenderer.MeasureText(Text, Font), x = Values.ExtraText.Length > 0 ? TextRenderer.MeasureText(Values.ExtraText, ExtraFont) : Size.Empty;
            int iw = Values.Image != null ? Values.Image.Width + 2 : 0, ih = Values.Image != null ? Values.Image.Height : 0;
            return new Size(iw + t.Width + x.Width + Padding.Horizontal + 2, Math.Max(ih, Math.Max(t.Height, x.Height)) + Padding.Vertical + 2);
        }
        /// <summary>Draws the image, the text and the extra text side by side, as Krypton's label does.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            var r = new Rectangle(Padding.Left + 1, Padding.Top + 1, Width - Padding.Horizontal - 2, Height - Padding.Vertical - 2);
            if (Values.Image != null)
            {
                e.Graphics.DrawImage(Values.Image, r.X, r.Y + (r.Height - Values.Image.Height) / 2, Values.Image.Width, Values.Image.Height);
                r.X += Values.Image.Width + 2; r.Width -= Values.Image.Width + 2;
            }
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix;
            Color fore = Enabled ? ForeColor : SystemColors.GrayText;
            int w = TextRenderer.MeasureText(Text, Font).Width, all = w + (Values.ExtraText.Length > 0 ? TextRenderer.MeasureText(Values.ExtraText, ExtraFont).Width : 0);
            // StateNormal's horizontal alignment wins over StateCommon's; Center and Far move the texts along.
            var h = StateNormal.ShortText.TextH != PaletteRelativeAlign.Inherit ? StateNormal.ShortText.TextH : StateCommon.ShortText.TextH;
            if (h == PaletteRelativeAlign.Center || h == PaletteRelativeAlign.Far) { int shift = Math.Max(0, r.Width - all) / (h == PaletteRelativeAlign.Center ? 2 : 1); r.X += shift; r.Width -= shift; }
            TextRenderer.DrawText(e.Graphics, Text, Font, r, fore, flags);
            if (Values.ExtraText.Length > 0)
            {
                r.X += w; r.Width -= w;
                TextRenderer.DrawText(e.Graphics, Values.ExtraText, ExtraFont, r, fore, flags);
            }
        }
    }

    public class KryptonLinkLabel : LinkLabel
    {
        public KryptonLinkLabel()
        {
            Values = new KryptonContentValues(() => Image = Values.Image);
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            AutoSize = true;
            StateCommon = PaletteStateValues.For(this, true);
            StateCommon.ShortText.Apply = t => { if (t.Font != null) Font = t.Font; if (!t.Color1.IsEmpty) LinkColor = t.Color1; };
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public LabelStyle LabelStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonButton : Button
    {
        public KryptonButton()
        {
            Values = new KryptonContentValues(() => { Image = Values.Image; TextImageRelation = TextImageRelation.ImageBeforeText; });
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true);
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public ButtonStyle ButtonStyle { get; set; }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (KryptonContextMenu != null) KryptonContextMenu.Show(this, PointToScreen(new Point(0, Height)));
        }
    }

    public class KryptonCheckButton : CheckBox
    {
        public KryptonCheckButton()
        {
            Appearance = Appearance.Button;
            Values = new KryptonContentValues(() => Image = Values.Image);
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true); StateTracking = new PaletteStateValues();
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteStateValues StateTracking { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public ButtonStyle ButtonStyle { get; set; }
    }

    /// <summary>Keeps one of its check buttons checked at a time.</summary>
    public class KryptonCheckSet : Component
    {
        KryptonCheckButton current;
        public KryptonCheckSet() { CheckButtons = new KryptonCheckButtonCollection(this); }
        public KryptonCheckSet(IContainer container) : this() { container.Add(this); }
        public KryptonCheckButtonCollection CheckButtons { get; private set; }
        public event EventHandler CheckedButtonChanged;
        public KryptonCheckButton CheckedButton
        {
            get { return current; }
            set
            {
                if (current == value) return;
                current = value;
                foreach (var b in CheckButtons) b.Checked = b == value;
                if (CheckedButtonChanged != null) CheckedButtonChanged(this, EventArgs.Empty);
            }
        }
        internal void Checked(object sender, EventArgs e) { var b = (KryptonCheckButton)sender; if (b.Checked) CheckedButton = b; else if (b == current) b.Checked = true; }
    }

    public class KryptonCheckButtonCollection : Collection<KryptonCheckButton>
    {
        readonly KryptonCheckSet set;
        internal KryptonCheckButtonCollection(KryptonCheckSet set) { this.set = set; }
        public void AddRange(KryptonCheckButton[] buttons) { foreach (var b in buttons) Add(b); }
        protected override void InsertItem(int index, KryptonCheckButton item) { base.InsertItem(index, item); item.CheckedChanged += set.Checked; }
        protected override void RemoveItem(int index) { this[index].CheckedChanged -= set.Checked; base.RemoveItem(index); }
    }

    public class KryptonCheckBox : CheckBox
    {
        public KryptonCheckBox()
        {
            Values = new KryptonContentValues(() => Image = Values.Image);
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true);
            AutoSize = true;
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public LabelStyle LabelStyle { get; set; }
    }

    public class KryptonRadioButton : RadioButton
    {
        public KryptonRadioButton()
        {
            Values = new KryptonContentValues(() => Image = Values.Image);
            Values.GetText = () => Text; Values.SetText = v => Text = v;
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true);
            AutoSize = true;
        }
        public KryptonContentValues Values { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public LabelStyle LabelStyle { get; set; }
    }

    public class KryptonTextBox : TextBox
    {
        public KryptonTextBox()
        {
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true); StateActive = new PaletteStateValues();
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this);
        }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteStateValues StateActive { get; private set; }
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public InputControlStyle InputControlStyle { get; set; }
        public bool AlwaysActive { get; set; }
    }

    public class KryptonRichTextBox : RichTextBox
    {
        /// <summary>Opens on a right click.</summary>
        public KryptonContextMenu KryptonContextMenu { get; set; }
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right && KryptonContextMenu != null) KryptonContextMenu.Show(this, PointToScreen(e.Location));
        }
        public KryptonRichTextBox()
        {
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true); StateActive = new PaletteStateValues();
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this);
        }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteStateValues StateActive { get; private set; }
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public InputControlStyle InputControlStyle { get; set; }
        public bool AlwaysActive { get; set; }
    }

    public class KryptonNumericUpDown : NumericUpDown
    {
        public KryptonNumericUpDown() { StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true); }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public InputControlStyle InputControlStyle { get; set; }
        public bool AlwaysActive { get; set; }
    }

    public class KryptonComboBox : ComboBox, ISupportInitialize
    {
        public KryptonComboBox()
        {
            StateCommon = PaletteStateValues.For(this, true); StateNormal = PaletteStateValues.For(this, true);
            StateActive = new PaletteStateValues(); StateTracking = new PaletteStateValues();
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this);
        }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteStateValues StateActive { get; private set; }
        public PaletteStateValues StateTracking { get; private set; }
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public InputControlStyle InputControlStyle { get; set; }
        public ButtonStyle ItemStyle { get; set; }
        public bool AlwaysActive { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A date picker whose value may be empty (ValueNullable Nothing or DBNull shows no check).</summary>
    public class KryptonDateTimePicker : DateTimePicker
    {
        public KryptonDateTimePicker() { StateCommon = PaletteStateValues.For(this, true); }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public InputControlStyle InputControlStyle { get; set; }
        public DateTime CalendarTodayDate { get; set; }
        public object ValueNullable
        {
            get { return ShowCheckBox && !Checked ? null : (object)Value; }
            set
            {
                if (value == null || value is DBNull) { ShowCheckBox = true; Checked = false; }
                else { Value = Convert.ToDateTime(value); if (ShowCheckBox) Checked = true; }
            }
        }
    }

    public class KryptonCheckedListBox : CheckedListBox
    {
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonSplitContainer : SplitContainer
    {
        public PaletteMode PaletteMode { get; set; }
    }

    /// <summary>A thin line drawn along the longer side of the control.</summary>
    public class KryptonBorderEdge : Control
    {
        public KryptonBorderEdge() { SetStyle(ControlStyles.Selectable, false); Size = new Size(50, 1); TabStop = false; }
        public PaletteBorderStyle BorderStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public override bool AutoSize { get; set; }
        protected override void OnPaint(PaintEventArgs e)
        {
            using (var p = new Pen(KryptonManager.CurrentGlobalPalette.GetBorderColor1(BorderStyle, PaletteState.Normal)))
                if (Width >= Height) e.Graphics.DrawLine(p, 0, Height / 2, Width, Height / 2);
                else e.Graphics.DrawLine(p, Width / 2, 0, Width / 2, Height);
        }
    }

    public class DataGridViewStyles
    {
        public DataGridViewStyle Style { get; set; }
        public PaletteBackStyle StyleBackground { get; set; }
        public GridStyle StyleColumn { get; set; }
        public GridStyle StyleRow { get; set; }
        public GridStyle StyleDataCells { get; set; }
    }

    public class KryptonDataGridView : DataGridView
    {
        public KryptonDataGridView()
        {
            GridStyles = new DataGridViewStyles();
            StateCommon = PaletteStateValues.For(this, false); StateNormal = PaletteStateValues.For(this, false);
            StateCommon.Back.Apply = StateNormal.Back.Apply = b => { if (!b.Color1.IsEmpty) BackgroundColor = b.Color1; };
        }
        public DataGridViewStyles GridStyles { get; private set; }
        public PaletteStateValues StateCommon { get; private set; }
        public PaletteStateValues StateNormal { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public bool HideOuterBorders { get { return BorderStyle == BorderStyle.None; } set { BorderStyle = value ? BorderStyle.None : BorderStyle.FixedSingle; } }
    }

    public class KryptonDataGridViewTextBoxColumn : DataGridViewTextBoxColumn { }
    public class KryptonDataGridViewCheckBoxColumn : DataGridViewCheckBoxColumn { }

    /// <summary>An item of a Krypton list: short and long text and an image.</summary>
    public class KryptonListItem : Component
    {
        public string ShortText { get; set; }
        public string LongText { get; set; }
        public Image Image { get; set; }
        public override string ToString() { return string.IsNullOrEmpty(LongText) ? ShortText : ShortText + " " + LongText; }
    }
}
