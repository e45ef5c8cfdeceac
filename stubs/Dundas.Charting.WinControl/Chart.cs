// Stand-in for Dundas.Charting.WinControl (outside library, not available): Dundas' names over the
// System.Windows.Forms.DataVisualization chart, which does the drawing.
using System;
using System.Drawing;
using MSC = System.Windows.Forms.DataVisualization.Charting;

namespace Dundas.Charting.WinControl
{
    public enum BorderSkinStyle { None = 0, Emboss, Raised, Sunken, FrameThin1, FrameThin2, FrameThin3, FrameThin4, FrameThin5, FrameThin6, FrameTitle1, FrameTitle2, FrameTitle3, FrameTitle4, FrameTitle5, FrameTitle6, FrameTitle7, FrameTitle8 }
    public enum ChartColorPalette { None = 0, Bright, Grayscale, Excel, Light, Pastel, EarthTones, SemiTransparent, Berry, Chocolate, Fire, SeaGreen, BrightPastel, BrightPastel4 = BrightPastel }
    public enum ChartDashStyle { NotSet = 0, Dash, DashDot, DashDotDot, Dot, Solid }
    public enum ChartValueTypes { Auto = 0, Double, Single, Int32, Int64, UInt32, UInt64, String, DateTime, Date, Time, DateTimeOffset }
    public enum DateTimeIntervalType { Auto = 0, Number, Years, Months, Weeks, Days, Hours, Minutes, Seconds, Milliseconds, NotSet }
    public enum GradientType { None = 0, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter }
    public enum IntervalAutoMode { FixedCount = 0, VariableCount }
    public enum LightStyle { None = 0, Simplistic, Realistic }
    public enum LabelOutsidePlotAreaStyle { Yes = 0, No, Partial }

    static class Map
    {
        public static MSC.ChartDashStyle Dash(ChartDashStyle s) => (MSC.ChartDashStyle)(int)s;
        public static MSC.DateTimeIntervalType Interval(DateTimeIntervalType t) => t == DateTimeIntervalType.NotSet ? MSC.DateTimeIntervalType.NotSet : (MSC.DateTimeIntervalType)(int)t;
        public static MSC.GradientStyle Gradient(GradientType g) => (MSC.GradientStyle)(int)g;
    }

    public class Chart : MSC.Chart
    {
        public Chart() { Series = new SeriesCollection(base.Series); BorderSkin = new BorderSkin(base.BorderSkin); }
        public new SeriesCollection Series { get; }
        public new BorderSkin BorderSkin { get; }
        public ChartUI UI { get; } = new ChartUI();
        public new ChartColorPalette Palette { get => (ChartColorPalette)(int)base.Palette; set => base.Palette = (MSC.ChartColorPalette)(int)value; }
        public Color BackGradientEndColor { get => BackSecondaryColor; set => BackSecondaryColor = value; }
        public GradientType BackGradientType { get => (GradientType)(int)BackGradientStyle; set => BackGradientStyle = Map.Gradient(value); }
        public ChartDashStyle BorderLineStyle { get => (ChartDashStyle)(int)BorderlineDashStyle; set => BorderlineDashStyle = Map.Dash(value); }
    }

    public class ChartUI { public Toolbar Toolbar { get; } = new Toolbar(); }
    public class Toolbar
    {
        public bool Enabled { get; set; }
        public Color BorderColor { get; set; }
        public BorderSkin BorderSkin { get; } = new BorderSkin(new MSC.BorderSkin());
    }

    public class BorderSkin
    {
        private readonly MSC.BorderSkin _b;
        internal BorderSkin(MSC.BorderSkin b) { _b = b; }
        public BorderSkinStyle SkinStyle { get => (BorderSkinStyle)(int)_b.SkinStyle; set => _b.SkinStyle = (MSC.BorderSkinStyle)(int)value; }
        public Color PageColor { get => _b.PageColor; set => _b.PageColor = value; }
        public Color FrameBackColor { get => _b.BackColor; set => _b.BackColor = value; }
        public Color FrameBackGradientEndColor { get => _b.BackSecondaryColor; set => _b.BackSecondaryColor = value; }
    }

    public class SeriesCollection
    {
        private readonly MSC.SeriesCollection _c;
        internal SeriesCollection(MSC.SeriesCollection c) { _c = c; }
        public int Count => _c.Count;
        public Series this[int index] => (Series)_c[index];
        public Series this[string name] => (Series)_c[name];
        public void Add(Series s) => _c.Add(s);
        public Series Add(string name) { var s = new Series { Name = name }; _c.Add(s); return s; }
        public void Clear() => _c.Clear();
    }

    public class Series : MSC.Series
    {
        /// <summary>The chart type by name, as Dundas wrote it ("Pie", "Line", "Gantt").</summary>
        public new string ChartType
        {
            get => base.ChartType.ToString();
            set => base.ChartType = string.Equals(value, "Gantt", StringComparison.OrdinalIgnoreCase) ? MSC.SeriesChartType.RangeBar : (MSC.SeriesChartType)Enum.Parse(typeof(MSC.SeriesChartType), value, true);
        }
        public bool ShowLabelAsValue { get => IsValueShownAsLabel; set => IsValueShownAsLabel = value; }
        public string CustomAttributes { get => CustomProperties; set => CustomProperties = value ?? ""; }
        public SmartLabels SmartLabels => new SmartLabels(SmartLabelStyle);
        public new ChartValueTypes YValueType { get => (ChartValueTypes)(int)base.YValueType; set => base.YValueType = (MSC.ChartValueType)(int)value; }
    }
    public class SmartLabels
    {
        private readonly MSC.SmartLabelStyle _s;
        internal SmartLabels(MSC.SmartLabelStyle s) { _s = s; }
        public bool Enabled { get => _s.Enabled; set => _s.Enabled = value; }
        public LabelOutsidePlotAreaStyle AllowOutsidePlotArea { get => (LabelOutsidePlotAreaStyle)(int)_s.AllowOutsidePlotArea; set => _s.AllowOutsidePlotArea = (MSC.LabelOutsidePlotAreaStyle)(int)value; }
    }

    public class ChartArea : MSC.ChartArea
    {
        public ChartArea()
        {
            Area3DStyle = new Area3DStyle(base.Area3DStyle);
            AxisX = new Axis(base.AxisX); AxisY = new Axis(base.AxisY); AxisX2 = new Axis(base.AxisX2); AxisY2 = new Axis(base.AxisY2);
        }
        public new Area3DStyle Area3DStyle { get; }
        public new Axis AxisX { get; }
        public new Axis AxisY { get; }
        public new Axis AxisX2 { get; }
        public new Axis AxisY2 { get; }
        public new ChartDashStyle BorderStyle { get => (ChartDashStyle)(int)BorderDashStyle; set => BorderDashStyle = Map.Dash(value); }
    }
    public class Area3DStyle
    {
        private readonly MSC.ChartArea3DStyle _s;
        internal Area3DStyle(MSC.ChartArea3DStyle s) { _s = s; }
        public bool Enable3D { get => _s.Enable3D; set => _s.Enable3D = value; }
        public LightStyle Light { get => (LightStyle)(int)_s.LightStyle; set => _s.LightStyle = (MSC.LightStyle)(int)value; }
        public bool RightAngleAxes { get => _s.IsRightAngleAxes; set => _s.IsRightAngleAxes = value; }
        public int WallWidth { get => _s.WallWidth; set => _s.WallWidth = value; }
        public int XAngle { get => _s.Inclination; set => _s.Inclination = Math.Max(-90, Math.Min(90, value)); }
        public int YAngle { get => _s.Rotation; set => _s.Rotation = Math.Max(-180, Math.Min(180, value)); }
    }
    public class Axis
    {
        private readonly MSC.Axis _a;
        internal Axis(MSC.Axis a) { _a = a; MajorGrid = new Grid(a.MajorGrid); MinorGrid = new Grid(a.MinorGrid); MajorTickMark = new TickMark(a.MajorTickMark); MinorTickMark = new TickMark(a.MinorTickMark); LabelStyle = new LabelStyle(a.LabelStyle); }
        public Grid MajorGrid { get; }
        public Grid MinorGrid { get; }
        public TickMark MajorTickMark { get; }
        public TickMark MinorTickMark { get; }
        public LabelStyle LabelStyle { get; }
        public Color LineColor { get => _a.LineColor; set => _a.LineColor = value; }
        public double Interval { get => _a.Interval; set => _a.Interval = value; }
        public IntervalAutoMode IntervalAutoMode { get => (IntervalAutoMode)(int)_a.IntervalAutoMode; set => _a.IntervalAutoMode = (MSC.IntervalAutoMode)(int)value; }
        public bool LabelsAutoFit { get => _a.IsLabelAutoFit; set => _a.IsLabelAutoFit = value; }
        public bool StartFromZero { get => _a.IsStartedFromZero; set => _a.IsStartedFromZero = value; }
        public bool Interlaced { get => _a.IsInterlaced; set => _a.IsInterlaced = value; }
    }
    public class Grid
    {
        private readonly MSC.Grid _g;
        internal Grid(MSC.Grid g) { _g = g; }
        public bool Enabled { get => _g.Enabled; set => _g.Enabled = value; }
        public bool Disabled { get => !_g.Enabled; set => _g.Enabled = !value; }
        public Color LineColor { get => _g.LineColor; set => _g.LineColor = value; }
        public ChartDashStyle LineStyle { get => (ChartDashStyle)(int)_g.LineDashStyle; set => _g.LineDashStyle = Map.Dash(value); }
        public double Interval { get => _g.Interval; set => _g.Interval = value; }
        public double IntervalOffset { get => _g.IntervalOffset; set => _g.IntervalOffset = value; }
        public DateTimeIntervalType IntervalType { get; set; }
        public DateTimeIntervalType IntervalOffsetType { get; set; }
    }
    public class TickMark
    {
        private readonly MSC.TickMark _t;
        internal TickMark(MSC.TickMark t) { _t = t; }
        public bool Enabled { get => _t.Enabled; set => _t.Enabled = value; }
        public bool Disabled { get => !_t.Enabled; set => _t.Enabled = !value; }
        public Color LineColor { get => _t.LineColor; set => _t.LineColor = value; }
        public double Interval { get => _t.Interval; set => _t.Interval = value; }
        public double IntervalOffset { get => _t.IntervalOffset; set => _t.IntervalOffset = value; }
        public DateTimeIntervalType IntervalType { get; set; }
        public DateTimeIntervalType IntervalOffsetType { get; set; }
    }
    public class LabelStyle
    {
        private readonly MSC.LabelStyle _l;
        internal LabelStyle(MSC.LabelStyle l) { _l = l; }
        public string Format { get => _l.Format; set => _l.Format = value; }
        public Font Font { get => _l.Font; set => _l.Font = value; }
        public double Interval { get => _l.Interval; set => _l.Interval = value; }
        public double IntervalOffset { get => _l.IntervalOffset; set => _l.IntervalOffset = value; }
        public DateTimeIntervalType IntervalType { get => (DateTimeIntervalType)(int)_l.IntervalType; set => _l.IntervalType = Map.Interval(value); }
        public DateTimeIntervalType IntervalOffsetType { get => (DateTimeIntervalType)(int)_l.IntervalOffsetType; set => _l.IntervalOffsetType = Map.Interval(value); }
    }

    public class Legend : MSC.Legend { public bool AutoFitText { get => IsTextAutoFit; set => IsTextAutoFit = value; } }
    public class Title : MSC.Title { }
}
