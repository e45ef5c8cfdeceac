// Stand-in for Dundas.Charting.WinControl (outside library, not available). A chart keeps its series,
// their points, areas, legends and titles, and draws the first area's series plainly: pie series as a
// pie, every other type as bars (Gantt/range series as bars from the first to the second Y value).
// (System.Windows.Forms.DataVisualization is not used: under Mono it is an unimplemented skeleton.)
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;

namespace Dundas.Charting.WinControl
{
    public enum BorderSkinStyle { None = 0, Emboss, Raised, Sunken, FrameThin1, FrameThin2, FrameThin3, FrameThin4, FrameThin5, FrameThin6, FrameTitle1, FrameTitle2, FrameTitle3, FrameTitle4, FrameTitle5, FrameTitle6, FrameTitle7, FrameTitle8 }
    public enum ChartColorPalette { None = 0, Dundas, Pastel, EarthTones, SemiTransparent, Light, Excel, Berry, Chocolate, Fire, SeaGreen, BrightPastel, BrightPastel4 }
    public enum ChartDashStyle { NotSet = 0, Dash, DashDot, DashDotDot, Dot, Solid }
    public enum ChartValueTypes { Auto = 0, Double, Single, Int32, Int64, UInt32, UInt64, String, DateTime, Date, Time }
    public enum DateTimeIntervalType { Auto = 0, Number, Years, Months, Weeks, Days, Hours, Minutes, Seconds, Milliseconds, NotSet }
    public enum GradientType { None = 0, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter }
    public enum IntervalAutoMode { FixedCount = 0, VariableCount }
    public enum LightStyle { None = 0, Simplistic, Realistic }
    public enum LabelOutsidePlotAreaStyle { Yes = 0, No, Partial }

    public class NamedList<T> : List<T> where T : class
    {
        private readonly Func<T, string> _name;
        internal NamedList(Func<T, string> name) { _name = name; }
        public T this[string name] => Find(x => string.Equals(_name(x), name, StringComparison.OrdinalIgnoreCase));
    }

    public class BorderSkin
    {
        public BorderSkinStyle SkinStyle { get; set; }
        public Color PageColor { get; set; }
        public Color FrameBackColor { get; set; }
        public Color FrameBackGradientEndColor { get; set; }
    }
    public class Toolbar { public bool Enabled { get; set; } public Color BorderColor { get; set; } public BorderSkin BorderSkin { get; } = new BorderSkin(); }
    public class ChartUI { public Toolbar Toolbar { get; } = new Toolbar(); }

    public class DataPoint
    {
        public DataPoint(object x, double[] y) { XValue = x; YValues = y; }
        public object XValue { get; }
        public double[] YValues { get; }
        public string AxisLabel => Convert.ToString(XValue);
    }

    public class DataPointCollection : List<DataPoint>
    {
        private static double Num(object v) => v is DateTime d ? d.ToOADate() : v == null || v == DBNull.Value ? 0 : Convert.ToDouble(v);
        public DataPoint AddXY(object xValue, params object[] yValues)
        {
            var p = new DataPoint(xValue, yValues.Select(Num).ToArray()); Add(p); return p;
        }
        /// <summary>Replaces the points: the i-th X value with the i-th value of each Y list.</summary>
        public void DataBindXY(IEnumerable xValues, params IEnumerable[] yValues)
        {
            Clear();
            var xs = xValues.Cast<object>().ToList();
            var ys = yValues.Select(y => y.Cast<object>().ToList()).ToList();
            for (int i = 0; i < xs.Count; i++) AddXY(xs[i], ys.Select(y => i < y.Count ? y[i] : null).ToArray());
        }
    }

    public class SmartLabels { public bool Enabled { get; set; } public LabelOutsidePlotAreaStyle AllowOutsidePlotArea { get; set; } }

    public class Series
    {
        public string Name { get; set; } = "";
        /// <summary>The chart type by name, as Dundas wrote it ("Pie", "Line", "Gantt", "Column").</summary>
        public string ChartType { get; set; } = "Column";
        public bool ShowLabelAsValue { get; set; }
        public string CustomAttributes { get; set; } = "";
        public int ShadowOffset { get; set; }
        public Color BorderColor { get; set; }
        public Color Color { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public string LabelFormat { get; set; } = "";
        public int YValuesPerPoint { get; set; } = 1;
        public ChartValueTypes YValueType { get; set; }
        public string ChartArea { get; set; } = "";
        public SmartLabels SmartLabels { get; } = new SmartLabels();
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class Area3DStyle
    {
        public bool Enable3D { get; set; }
        public LightStyle Light { get; set; }
        public bool RightAngleAxes { get; set; } = true;
        public int WallWidth { get; set; }
        public int XAngle { get; set; } = 30;
        public int YAngle { get; set; } = 30;
    }
    public class Grid
    {
        public bool Enabled { get; set; } = true;
        public bool Disabled { get => !Enabled; set => Enabled = !value; }
        public Color LineColor { get; set; } = Color.Black;
        public ChartDashStyle LineStyle { get; set; } = ChartDashStyle.Solid;
        public double Interval { get; set; }
        public double IntervalOffset { get; set; }
        public DateTimeIntervalType IntervalType { get; set; }
        public DateTimeIntervalType IntervalOffsetType { get; set; }
    }
    public class TickMark : Grid { }
    public class LabelStyle
    {
        public string Format { get; set; } = "";
        public Font Font { get; set; }
        public double Interval { get; set; }
        public double IntervalOffset { get; set; }
        public DateTimeIntervalType IntervalType { get; set; }
        public DateTimeIntervalType IntervalOffsetType { get; set; }
    }
    public class Axis
    {
        public Grid MajorGrid { get; } = new Grid();
        public Grid MinorGrid { get; } = new Grid { Enabled = false };
        public TickMark MajorTickMark { get; } = new TickMark();
        public TickMark MinorTickMark { get; } = new TickMark { Enabled = false };
        public LabelStyle LabelStyle { get; } = new LabelStyle();
        public Color LineColor { get; set; } = Color.Black;
        public double Interval { get; set; }
        public IntervalAutoMode IntervalAutoMode { get; set; }
        public bool LabelsAutoFit { get; set; } = true;
        public bool StartFromZero { get; set; } = true;
        public bool Interlaced { get; set; }
    }
    public class ChartArea
    {
        public string Name { get; set; } = "";
        public Color BackColor { get; set; } = Color.Empty;
        public Color BorderColor { get; set; } = Color.Black;
        public ChartDashStyle BorderStyle { get; set; }
        public int ShadowOffset { get; set; }
        public Area3DStyle Area3DStyle { get; } = new Area3DStyle();
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
        public Axis AxisX2 { get; } = new Axis();
        public Axis AxisY2 { get; } = new Axis();
    }
    public class Legend
    {
        public string Name { get; set; } = "";
        public bool AutoFitText { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public Color BackColor { get; set; } = Color.Empty;
        public Color BorderColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public int ShadowOffset { get; set; }
    }
    public class Title { public string Name { get; set; } = ""; public string Text { get; set; } = ""; }

    public class Chart : Control, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        private static readonly Color[] Colors = { Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod, Color.CadetBlue, Color.Peru };
        public Chart() { DoubleBuffered = true; }
        public NamedList<Series> Series { get; } = new NamedList<Series>(s => s.Name);
        public NamedList<ChartArea> ChartAreas { get; } = new NamedList<ChartArea>(a => a.Name);
        public NamedList<Legend> Legends { get; } = new NamedList<Legend>(l => l.Name);
        public NamedList<Title> Titles { get; } = new NamedList<Title>(t => t.Name);
        public BorderSkin BorderSkin { get; } = new BorderSkin();
        public ChartUI UI { get; } = new ChartUI();
        public ChartColorPalette Palette { get; set; }
        public Color BackGradientEndColor { get; set; }
        public GradientType BackGradientType { get; set; }
        public Color BorderLineColor { get; set; }
        public ChartDashStyle BorderLineStyle { get; set; }

        /// <summary>
        /// Drawing ignores most stored settings in this stub: palette, series colors, border skin,
        /// gradients, areas, axes, grids, legends, labels and 3D style are never read, and colors
        /// come from the fixed Colors list. Dundas draws all of these.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics; var r = ClientRectangle; r.Inflate(-8, -8);
            // Only the first title is drawn, whereas Dundas draws every title in Titles.
            if (Titles.Count > 0) { g.DrawString(Titles[0].Text, Font, Brushes.Black, r.Left, r.Top); r.Y += Font.Height + 4; r.Height -= Font.Height + 4; }
            // Only the first pie or doughnut series is drawn, and a doughnut is filled as a full
            // pie with no hole; every other series is then skipped.
            var pie = Series.FirstOrDefault(s => string.Equals(s.ChartType, "Pie", StringComparison.OrdinalIgnoreCase) || string.Equals(s.ChartType, "Doughnut", StringComparison.OrdinalIgnoreCase));
            if (pie != null)
            {
                double total = pie.Points.Sum(p => Math.Abs(p.YValues.FirstOrDefault()));
                float start = 0; int d = Math.Min(r.Width, r.Height);
                for (int i = 0; i < pie.Points.Count && total > 0; i++)
                {
                    float sweep = (float)(360 * Math.Abs(pie.Points[i].YValues.FirstOrDefault()) / total);
                    using (var b = new SolidBrush(Colors[i % Colors.Length])) g.FillPie(b, r.Left, r.Top, d, d, start, sweep);
                    start += sweep;
                }
                return;
            }
            // Each series is drawn whatever its ChartArea, and the points of all series are laid
            // in one row, series after series, rather than grouped by X value as Dundas places
            // columns. Line and other series types also come out as bars.
            var points = Series.SelectMany((s, si) => s.Points.Select(p => (si, p))).ToList();
            if (points.Count == 0) return;
            double lo = Math.Min(0, points.Min(t => t.p.YValues.DefaultIfEmpty(0).Min())), hi = Math.Max(0, points.Max(t => t.p.YValues.DefaultIfEmpty(0).Max()));
            if (hi <= lo) hi = lo + 1;
            float w = (float)r.Width / points.Count;
            for (int i = 0; i < points.Count; i++)
            {
                var y = points[i].p.YValues; double a = y.Length > 1 ? y[0] : 0, b = y.Length > 1 ? y[1] : y.FirstOrDefault();
                float top = r.Bottom - (float)((Math.Max(a, b) - lo) / (hi - lo) * r.Height), bottom = r.Bottom - (float)((Math.Min(a, b) - lo) / (hi - lo) * r.Height);
                using (var br = new SolidBrush(Colors[points[i].si % Colors.Length])) g.FillRectangle(br, r.Left + i * w + 1, top, Math.Max(1, w - 2), Math.Max(1, bottom - top));
            }
        }
    }
}
