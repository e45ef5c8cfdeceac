// Stand-in for Dundas.Gauges.WinControl (outside library, not available): a container of linear gauges
// that draws each gauge's first pointer as a filled bar over its first scale.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Dundas.Gauges.WinControl
{
    public enum BackFrameShape { Rectangular = 0, Circular, RoundedRectangular }
    public enum BackFrameStyle { None = 0, Simple, Edged }
    public enum GradientType { None = 0, LeftRight, TopBottom, Center }
    public enum GaugeOrientation { Auto = 0, Horizontal, Vertical }
    public enum LinearPointerType { Marker = 0, Bar, Thermometer }
    public enum Placement { Inside = 0, Cross, Outside }

    public class BackFrame
    {
        public Color BackColor { get; set; }
        public Color BackGradientEndColor { get; set; }
        public GradientType BackGradientType { get; set; }
        public Color FrameColor { get; set; }
        public Color FrameGradientEndColor { get; set; }
        public GradientType FrameGradientType { get; set; }
        public BackFrameShape Shape { get; set; }
        public BackFrameStyle Style { get; set; }
    }
    /// <summary>Position and size in percent of the container.</summary>
    public class GaugeLocation { public float X { get; set; } public float Y { get; set; } }
    public class GaugeSize { public float Width { get; set; } = 100; public float Height { get; set; } = 100; }

    public class NamedElement { public string Name { get; set; } = ""; }
    public class LinearScale : NamedElement { public double Minimum { get; set; } = 0; public double Maximum { get; set; } = 100; }
    public class LinearPointer : NamedElement
    {
        public double Value { get; set; }
        public Placement Placement { get; set; }
        public LinearPointerType Type { get; set; }
        public Color ThermometerBackColor { get; set; }
        public Color ThermometerBackGradientEndColor { get; set; }
        public Color FillColor { get; set; } = Color.OrangeRed;
    }
    public class InputValue : NamedElement { public double Value { get; set; } }

    public class NamedCollection<T> : List<T> where T : NamedElement
    {
        public T this[string name] => Find(e => string.Equals(e.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class LinearGauge : NamedElement
    {
        public BackFrame BackFrame { get; } = new BackFrame();
        public GaugeLocation Location { get; } = new GaugeLocation();
        public GaugeSize Size { get; } = new GaugeSize();
        public GaugeOrientation Orientation { get; set; }
        public NamedCollection<LinearPointer> Pointers { get; } = new NamedCollection<LinearPointer>();
        public NamedCollection<LinearScale> Scales { get; } = new NamedCollection<LinearScale>();
    }

    public class GaugeContainer : Control, ISupportInitialize
    {
        public GaugeContainer() { DoubleBuffered = true; }
        public BackFrame BackFrame { get; } = new BackFrame();
        public NamedCollection<LinearGauge> LinearGauges { get; } = new NamedCollection<LinearGauge>();
        public NamedCollection<InputValue> Values { get; } = new NamedCollection<InputValue>();
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        /// <summary>
        /// Every pointer is drawn as a plain bar against the gauge's first scale, whatever its Type
        /// or Placement, and neither BackFrame is painted. The Dundas control draws each pointer by
        /// its Type and paints the frames.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var g in LinearGauges)
            {
                var r = new RectangleF(Width * g.Location.X / 100f, Height * g.Location.Y / 100f, Width * g.Size.Width / 100f - 1, Height * g.Size.Height / 100f - 1);
                var scale = g.Scales.Count > 0 ? g.Scales[0] : new LinearScale();
                e.Graphics.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height);
                foreach (var p in g.Pointers)
                {
                    double span = scale.Maximum - scale.Minimum;
                    float part = span <= 0 ? 0 : (float)Math.Max(0, Math.Min(1, (p.Value - scale.Minimum) / span));
                    bool vertical = g.Orientation == GaugeOrientation.Vertical || (g.Orientation == GaugeOrientation.Auto && r.Height > r.Width);
                    var bar = vertical ? new RectangleF(r.X + 2, r.Bottom - r.Height * part, r.Width - 4, r.Height * part)
                                       : new RectangleF(r.X, r.Y + 2, r.Width * part, r.Height - 4);
                    using (var b = new SolidBrush(p.FillColor)) e.Graphics.FillRectangle(b, bar);
                }
            }
        }
    }
}
