// Stand-in for Krypton's palettes (ComponentFactory.Krypton.Toolkit): the enums the parts use, keeping
// Krypton's numbering (PaletteModeManager is stored as a number in settings), KryptonManager and
// KryptonPalette answering colours and fonts from the system colours, and the StateXxx style values
// that the designers set, applied to the owning control where Windows Forms has the matching property.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public enum PaletteMode { Global, ProfessionalSystem, ProfessionalOffice2003, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black, SparkleBlue, SparkleOrange, SparklePurple, Custom }
    public enum PaletteModeManager { ProfessionalSystem, ProfessionalOffice2003, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black, SparkleBlue, SparkleOrange, SparklePurple, Custom }
    public enum PaletteState { Disabled = 0x1000, Normal = 0x2000, Tracking = 0x4000, Pressed = 0x8000, CheckedNormal = 0x12000, CheckedTracking = 0x14000, CheckedPressed = 0x18000, ContextNormal = 0x102000, ContextTracking = 0x104000, ContextPressed = 0x108000 }
    [Flags] public enum PaletteDrawBorders { None = 0, Top = 1, Bottom = 2, TopBottom = 3, Left = 4, TopLeft = 5, BottomLeft = 6, TopBottomLeft = 7, Right = 8, TopRight = 9, BottomRight = 10, TopBottomRight = 11, LeftRight = 12, TopLeftRight = 13, BottomLeftRight = 14, All = 15, Inherit = 16 }
    public enum PaletteBackStyle
    {
        GridHeaderColumnList, GridHeaderColumnSheet, GridHeaderColumnCustom1, GridHeaderRowList, GridHeaderRowSheet, GridHeaderRowCustom1,
        GridDataCellList, GridDataCellSheet, GridDataCellCustom1, GridBackgroundList, GridBackgroundSheet, GridBackgroundCustom1,
        TabHighProfile, TabStandardProfile, TabLowProfile, TabOneNote, TabDock, TabDockAutoHidden, TabCustom1, TabCustom2, TabCustom3,
        ButtonStandalone, ButtonAlternate, ButtonLowProfile, ButtonBreadCrumb, ButtonListItem, ButtonCommand, ButtonButtonSpec, ButtonCluster,
        ButtonGallery, ButtonNavigatorStack, ButtonNavigatorOverflow, ButtonNavigatorMini, ButtonInputControl, ButtonCustom1, ButtonCustom2, ButtonCustom3,
        ButtonForm, ButtonFormClose, ContextMenuOuter, ContextMenuInner, ContextMenuHeading, ContextMenuSeparator, ContextMenuItemSplit,
        ContextMenuItemImageColumn, ContextMenuItemImage, ContextMenuItemHighlight, ControlClient, ControlAlternate, ControlGroupBox, ControlToolTip,
        ControlRibbon, ControlRibbonAppMenu, ControlCustom1, ControlCustom2, ControlCustom3, FormMain, FormCustom1, FormCustom2, FormCustom3,
        HeaderPrimary, HeaderSecondary, HeaderDockInactive, HeaderDockActive, HeaderCalendar, HeaderForm, HeaderCustom1, HeaderCustom2,
        InputControlStandalone, InputControlRibbon, InputControlCustom1, PanelClient, PanelAlternate, PanelRibbonInactive, PanelCustom1,
        PanelCustom2, PanelCustom3, SeparatorLowProfile, SeparatorHighProfile, SeparatorHighInternalProfile, SeparatorCustom1, SeparatorCustom2,
        GroupBackgroundDock
    }
    public enum PaletteBorderStyle
    {
        GridHeaderColumnList, GridHeaderColumnSheet, GridHeaderColumnCustom1, GridHeaderRowList, GridHeaderRowSheet, GridHeaderRowCustom1,
        GridDataCellList, GridDataCellSheet, GridDataCellCustom1, TabHighProfile, TabStandardProfile, TabLowProfile, TabOneNote, TabDock,
        TabDockAutoHidden, TabCustom1, TabCustom2, TabCustom3, ButtonStandalone, ButtonAlternate, ButtonLowProfile, ButtonBreadCrumb,
        ButtonListItem, ButtonCommand, ButtonButtonSpec, ButtonCluster, ButtonGallery, ButtonNavigatorStack, ButtonNavigatorOverflow,
        ButtonNavigatorMini, ButtonInputControl, ButtonCustom1, ButtonCustom2, ButtonCustom3, ButtonForm, ButtonFormClose, ContextMenuOuter,
        ContextMenuInner, ContextMenuHeading, ContextMenuSeparator, ContextMenuItemSplit, ContextMenuItemImage, ContextMenuItemImageColumn,
        ControlClient, ControlAlternate, ControlGroupBox, ControlToolTip, ControlRibbon, ControlRibbonAppMenu, ControlCustom1, ControlCustom2,
        ControlCustom3, FormMain, FormCustom1, FormCustom2, FormCustom3, HeaderPrimary, HeaderSecondary, HeaderDockInactive, HeaderDockActive,
        HeaderCalendar, HeaderForm, HeaderCustom1, HeaderCustom2, InputControlStandalone, InputControlRibbon, InputControlCustom1,
        SeparatorLowProfile, SeparatorHighProfile, SeparatorHighInternalProfile, SeparatorCustom1, SeparatorCustom2
    }
    public enum PaletteContentStyle
    {
        GridHeaderColumnList, GridHeaderColumnSheet, GridHeaderColumnCustom1, GridHeaderRowList, GridHeaderRowSheet, GridHeaderRowCustom1,
        GridDataCellList, GridDataCellSheet, GridDataCellCustom1, TabHighProfile, TabStandardProfile, TabLowProfile, TabOneNote, TabDock,
        TabDockAutoHidden, TabCustom1, TabCustom2, TabCustom3, ButtonStandalone, ButtonAlternate, ButtonLowProfile, ButtonBreadCrumb,
        ButtonListItem, ButtonCommand, ButtonButtonSpec, ButtonCluster, ButtonGallery, ButtonNavigatorStack, ButtonNavigatorOverflow,
        ButtonNavigatorMini, ButtonInputControl, ButtonCustom1, ButtonCustom2, ButtonCustom3, ButtonForm, ButtonFormClose,
        ContextMenuHeading, ContextMenuItemImage, ContextMenuItemTextStandard, ContextMenuItemTextAlternate, ContextMenuItemShortcutText,
        HeaderPrimary, HeaderSecondary, HeaderDockInactive, HeaderDockActive, HeaderCalendar, HeaderForm, HeaderCustom1, HeaderCustom2,
        LabelNormalControl, LabelBoldControl, LabelItalicControl, LabelTitleControl, LabelNormalPanel, LabelBoldPanel, LabelItalicPanel,
        LabelTitlePanel, LabelGroupBoxCaption, LabelToolTip, LabelSuperTip, LabelKeyTip, LabelCustom1, LabelCustom2, LabelCustom3,
        InputControlStandalone, InputControlRibbon, InputControlCustom1
    }
    public enum PaletteColorStyle { Inherit, Solid, Switch25, Switch33, Switch50, Switch90, Linear, LinearShadow, Sigma, HalfCut, QuarterPhase, OneNote, Rounded, GlassTrackingFull, GlassPressedFull, GlassCheckedFull, GlassCheckedTrackingFull, GlassNormalFull, GlassTrackingStump, GlassPressedStump, GlassCheckedStump, GlassCheckedTrackingStump, GlassThreeEdge, GlassNormalFive, GlassTrackingFive, GlassPressedFive, GlassCheckedFive, GlassCheckedTrackingFive, GlassSimpleFull, GlassCenter, GlassBottom, GlassFade, ExpertTracking, ExpertPressed, ExpertChecked, ExpertCheckedTracking, ExpertSquareHighlight, Ribbon, RibbonTabContextOffice2010, LinearWithSolidBorder }
    public enum PaletteImageStyle { Inherit, TopLeft, TopMiddle, TopRight, CenterLeft, CenterMiddle, CenterRight, BottomLeft, BottomMiddle, BottomRight, Stretch, Tile, TileFlipX, TileFlipY, TileFlipXY }
    public enum PaletteImageEffect { Inherit, Normal, Disabled, GrayScale, GrayScaleRed, GrayScaleGreen, GrayScaleBlue, Light, LightLight, Dark, DarkDark, Inverted }
    public enum PaletteRelativeAlign { Inherit = -1, Near = 0, Center = 1, Far = 2 }
    public enum PaletteRectangleAlign { Inherit, Local, Control, Form }
    public enum PaletteButtonSpecStyle { Generic, Close, Context, Next, Previous, ArrowLeft, ArrowRight, ArrowUp, ArrowDown, DropDown, PinVertical, PinHorizontal, FormClose, FormMin, FormMax, FormRestore, PendantClose, PendantMin, PendantRestore, WorkspaceMaximize, WorkspaceRestore, RibbonMinimize, RibbonExpand }
    public enum InheritBool { Inherit, True, False }
    public enum LabelStyle { NormalControl, BoldControl, ItalicControl, TitleControl, NormalPanel, BoldPanel, ItalicPanel, TitlePanel, GroupBoxCaption, ToolTip, SuperTip, KeyTip, Custom1, Custom2, Custom3 }
    public enum InputControlStyle { Standalone, Ribbon, Custom1 }
    public enum ButtonStyle { Standalone, Alternate, LowProfile, BreadCrumb, ListItem, ButtonSpec, Cluster, Gallery, NavigatorStack, NavigatorOverflow, NavigatorMini, InputControl, Command, Custom1, Custom2, Custom3, Form, FormClose }
    public enum ButtonCheckState { NotCheckButton, Unchecked, Checked }
    public enum ButtonEnabled { Container, True, False }
    public enum GridStyle { List, Sheet, Custom1 }
    public enum DataGridViewStyle { List, Sheet, Custom1, Mixed, ListOutlook }
    public enum VisualOrientation { Top, Bottom, Left, Right }
    public enum ButtonOrientation { Auto, FixedTop, FixedBottom, FixedLeft, FixedRight }
    public enum TabBorderStyle { SquareEqualSmall, SquareEqualMedium, SquareEqualLarge, SquareOutsizeSmall, SquareOutsizeMedium, SquareOutsizeLarge, RoundedEqualSmall, RoundedEqualMedium, RoundedEqualLarge, RoundedOutsizeSmall, RoundedOutsizeMedium, RoundedOutsizeLarge, SlantEqualNear, SlantEqualFar, SlantEqualBoth, SlantOutsizeNear, SlantOutsizeFar, SlantOutsizeBoth, OneNote, SmoothEqual, SmoothOutsize, DockEqual, DockOutsize }
    public enum TabStyle { HighProfile, StandardProfile, LowProfile, OneNote, Dock, DockAutoHidden, Custom1, Custom2, Custom3 }

    /// <summary>The palette questions the parts ask.</summary>
    public interface IPalette
    {
        Color GetBackColor1(PaletteBackStyle style, PaletteState state);
        Color GetBackColor2(PaletteBackStyle style, PaletteState state);
        Color GetBorderColor1(PaletteBorderStyle style, PaletteState state);
        Color GetContentShortTextColor1(PaletteContentStyle style, PaletteState state);
        Font GetContentShortTextFont(PaletteContentStyle style, PaletteState state);
        Font GetRibbonTextFont(PaletteState state);
        KryptonColorTable ColorTable { get; }
    }

    /// <summary>Colours of the professional renderer plus Krypton's extra entries.</summary>
    public class KryptonColorTable : ProfessionalColorTable
    {
        public virtual Color MenuItemText { get { return SystemColors.MenuText; } }
    }

    /// <summary>A palette answering from the system colours, darker or lighter by theme.</summary>
    public class KryptonPalette : Component, IPalette
    {
        readonly KryptonColorTable table = new KryptonColorTable();
        internal PaletteModeManager BaseMode;
        public KryptonColorTable ColorTable { get { return table; } }
        bool Dark { get { return BaseMode == PaletteModeManager.Office2007Black || BaseMode == PaletteModeManager.Office2010Black || BaseMode >= PaletteModeManager.SparkleBlue && BaseMode <= PaletteModeManager.SparklePurple; } }
        static bool Named(object style, params string[] parts)
        {
            string n = style.ToString();
            foreach (string p in parts) if (n.StartsWith(p)) return true;
            return false;
        }
        public Color GetBackColor1(PaletteBackStyle style, PaletteState state)
        {
            if (state == PaletteState.Pressed || state == PaletteState.Tracking) return SystemColors.Highlight;
            if (state == PaletteState.Disabled) return SystemColors.Control;
            if (Named(style, "Grid", "Input", "ContextMenuInner")) return SystemColors.Window;
            if (Named(style, "Header", "Tab")) return Dark ? SystemColors.ControlDarkDark : SystemColors.ControlLight;
            // Dark enough for the white text the dark themes give their trees and labels, light enough for black text.
            return Dark ? SystemColors.ControlDarkDark : SystemColors.Control;
        }
        public Color GetBackColor2(PaletteBackStyle style, PaletteState state)
        {
            Color c = GetBackColor1(style, state);
            return c == SystemColors.Highlight ? SystemColors.HotTrack : ControlPaint.Light(c);
        }
        public Color GetBorderColor1(PaletteBorderStyle style, PaletteState state)
        {
            return state == PaletteState.Pressed || state == PaletteState.Tracking ? SystemColors.HotTrack : SystemColors.ControlDark;
        }
        public Color GetContentShortTextColor1(PaletteContentStyle style, PaletteState state)
        {
            if (state == PaletteState.Disabled) return SystemColors.GrayText;
            if (state == PaletteState.Pressed || state == PaletteState.Tracking) return SystemColors.HighlightText;
            return Dark && Named(style, "Header", "Tab") ? SystemColors.ControlLightLight : SystemColors.ControlText;
        }
        public Font GetContentShortTextFont(PaletteContentStyle style, PaletteState state)
        {
            return Named(style, "LabelBold", "HeaderPrimary", "ContextMenuHeading") ? new Font(SystemFonts.MenuFont, FontStyle.Bold)
                : Named(style, "LabelTitle") ? new Font(SystemFonts.MenuFont.FontFamily, 12f, FontStyle.Bold) : SystemFonts.MenuFont;
        }
        public Font GetRibbonTextFont(PaletteState state) { return SystemFonts.MenuFont; }
    }

    /// <summary>Holds the global theme; every palette question goes to the current palette.</summary>
    public class KryptonManager : Component
    {
        static PaletteModeManager mode = PaletteModeManager.Office2007Blue;
        static KryptonPalette custom;
        static readonly KryptonPalette builtIn = new KryptonPalette();
        public static event EventHandler GlobalPaletteChanged;
        public KryptonManager() { }
        public KryptonManager(IContainer container) { container.Add(this); }
        public PaletteModeManager GlobalPaletteMode
        {
            get { return mode; }
            set { mode = value; builtIn.BaseMode = value; if (GlobalPaletteChanged != null) GlobalPaletteChanged(this, EventArgs.Empty); }
        }
        public KryptonPalette GlobalPalette
        {
            get { return mode == PaletteModeManager.Custom ? custom : null; }
            set { custom = value; if (value != null) GlobalPaletteMode = PaletteModeManager.Custom; }
        }
        public static IPalette CurrentGlobalPalette { get { return mode == PaletteModeManager.Custom && custom != null ? custom : builtIn; } }
    }

    // ---- the StateCommon / StateNormal / ... values the designers set ----

    public class PaletteBack
    {
        internal Action<PaletteBack> Apply;
        Color c1 = Color.Empty;
        public Color Color1 { get { return c1; } set { c1 = value; if (Apply != null) Apply(this); } }
        public Color Color2 { get; set; }
        public PaletteColorStyle ColorStyle { get; set; }
        public PaletteRectangleAlign ColorAlign { get; set; }
        public float ColorAngle { get; set; }
        public Image Image { get; set; }
        public PaletteImageStyle ImageStyle { get; set; }
        public InheritBool Draw { get; set; }
    }

    public class PaletteBorder
    {
        public Color Color1 { get; set; }
        public Color Color2 { get; set; }
        public PaletteColorStyle ColorStyle { get; set; }
        public PaletteDrawBorders DrawBorders { get; set; }
        public InheritBool Draw { get; set; }
        public int Rounding { get; set; }
        public int Width { get; set; }
    }

    public class PaletteContentText
    {
        internal Action<PaletteContentText> Apply;
        Font font; Color c1 = Color.Empty;
        public Font Font { get { return font; } set { font = value; if (Apply != null) Apply(this); } }
        public Color Color1 { get { return c1; } set { c1 = value; if (Apply != null) Apply(this); } }
        public Color Color2 { get; set; }
        public PaletteColorStyle ColorStyle { get; set; }
        public PaletteRectangleAlign ColorAlign { get; set; }
        public float ColorAngle { get; set; }
        public PaletteRelativeAlign TextH { get; set; } = PaletteRelativeAlign.Inherit;
        public InheritBool MultiLine { get; set; }
        public PaletteRelativeAlign MultiLineH { get; set; }
    }

    public class PaletteImage { public PaletteImageEffect Effect { get; set; } }

    public class PaletteContent
    {
        internal Action<Padding> ApplyPadding;
        Padding padding = new Padding(-1);
        public PaletteContentText ShortText { get; } = new PaletteContentText();
        public PaletteContentText LongText { get; } = new PaletteContentText();
        public PaletteImage Image { get; } = new PaletteImage();
        public Color Color1 { get { return ShortText.Color1; } set { ShortText.Color1 = value; } }
        public Padding Padding { get { return padding; } set { padding = value; if (ApplyPadding != null) ApplyPadding(value); } }
    }

    /// <summary>One state's values (Krypton's PaletteTripleRedirect and friends in one class).</summary>
    public class PaletteStateValues : PaletteContent
    {
        PaletteStateValues combo, item, alternate;
        public PaletteBack Back { get; } = new PaletteBack();
        public PaletteBack Background { get { return Back; } }
        public PaletteBack Panel { get { return Back; } }
        public PaletteBorder Border { get; } = new PaletteBorder();
        public PaletteContent Content { get { return this; } }
        public PaletteBackStyle BackStyle { get; set; }
        public PaletteStateValues ComboBox { get { return combo ?? (combo = new PaletteStateValues()); } }
        public PaletteStateValues Item { get { return item ?? (item = new PaletteStateValues()); } }
        public PaletteStateValues ItemTextAlternate { get { return alternate ?? (alternate = new PaletteStateValues()); } }

        /// <summary>Values that take effect on the control: font, colours and padding.</summary>
        internal static PaletteStateValues For(Control c, bool applies)
        {
            var v = new PaletteStateValues();
            if (!applies) return v;
            // An empty colour gives the text back its default colour, as Krypton's inherit does.
            bool colored = false;
            v.ShortText.Apply = t => { if (t.Font != null) c.Font = t.Font; if (!t.Color1.IsEmpty) { c.ForeColor = t.Color1; colored = true; } else if (colored) { c.ResetForeColor(); colored = false; } };
            v.Back.Apply = b => { if (!b.Color1.IsEmpty) c.BackColor = b.Color1; };
            v.ApplyPadding = p => { if (p.All != -1 || p.Left >= 0) c.Padding = p; };
            v.ComboBox.ShortText.Apply = v.ShortText.Apply;
            v.ComboBox.Back.Apply = v.Back.Apply;
            return v;
        }
    }

    /// <summary>The text, extra text and image a Krypton control shows (Values, ValuesPrimary, ...).</summary>
    public class KryptonContentValues
    {
        readonly Action changed;
        string text = "", extra = "";
        Image image;
        internal KryptonContentValues(Action changed) { this.changed = changed; }
        void Changed() { if (changed != null) changed(); }
        internal Func<string> GetText; internal Action<string> SetText;
        public string Text { get { return GetText != null ? GetText() : text; } set { if (SetText != null) SetText(value); else { text = value ?? ""; Changed(); } } }
        public string Heading { get { return Text; } set { Text = value; } }
        public string ExtraText { get { return extra; } set { extra = value ?? ""; Changed(); } }
        public Image Image { get { return image; } set { image = value; Changed(); } }
        public Color ImageTransparentColor { get; set; }
        public ImageStates ImageStates { get; } = new ImageStates();
    }

    public class ImageStates
    {
        public Image ImageCheckedNormal { get; set; }
        public Image ImageCheckedPressed { get; set; }
        public Image ImageCheckedTracking { get; set; }
    }
}
