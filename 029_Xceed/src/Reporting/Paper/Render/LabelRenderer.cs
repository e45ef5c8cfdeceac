/*
 * Measures, draws and exports a text label. EvaluateExpressions stores expression results as
 * per-renderer overrides in PropertyTable. Every property getter returns the override when one is
 * present and the Label element's value otherwise. GetMinMax measures the text on the
 * environment's measurement graphics. Render draws the text with DrawString using the same wrap
 * setting. Export copies the same properties to the exporter and then asks it to write the text.
 * Font size and style overrides are applied by building new Font objects, so the element's font is
 * left unchanged.
 */
using System;
using System.Drawing;

namespace Xceed.Reporting.Paper.Render
{
  internal class LabelRenderer : ElementRenderer
  {
    /// <summary>
    /// These objects are used only for their identity, as PropertyTable keys. Each one marks a
    /// label property that an expression has overridden for this renderer.
    /// </summary>
    private static readonly object TextPropertyKey                  = new object();
    private static readonly object HorizontalAlignmentPropertyKey   = new object();
    private static readonly object VerticalAlignmentPropertyKey     = new object();
    private static readonly object TrimmingPropertyKey              = new object();
    private static readonly object ClipPartialLinePropertyKey       = new object();
    private static readonly object WordWrapPropertyKey              = new object();
    private static readonly object ColorPropertyKey                 = new object();
    private static readonly object BrushPropertyKey                 = new object();
    private static readonly object FontPropertyKey                  = new object();

    public LabelRenderer(Label label)
      : base(label)
    {
    }

    public override void GetMinMax(
      MinMax      minmax,
      MinMax      constraints,
      LayoutableCollection    parentList,
      object      context
      )
    {
      // The context passed in must be an Environment, because the direct cast fails for any other
      // type.
      string        text          = this.Text;
      Font          font          = this.Font;
      Environment   environment   = (Environment) context;
      Graphics      graphics      = environment.MeasurementGraphics;

      base.GetMinMax(minmax, constraints, parentList, context);

      SizeD textSize;

      // Measuring uses no trimming so the whole text is measured, and it turns wrapping off when
      // WordWrap is off.
      using(StringFormat format = new StringFormat())
      {
        format.Trimming = StringTrimming.None;
        if(!this.WordWrap)
          format.FormatFlags |= StringFormatFlags.NoWrap;

        // The measuring area has unbounded width and a height of one line, rounded up. For
        // example, a font whose line height is 13.2 units on the measurement graphics gives 14.
        SizeD area     = new SizeD(double.PositiveInfinity, Math.Ceiling((double) font.GetHeight(graphics)));
        textSize       = Engine.MeasureString(text, font, area, format, graphics);
      }

      // The minimum and default width are both the measured width, and the label can widen without
      // limit.
      minmax.MinSize.Width += textSize.Width;
      minmax.DefaultSize.Width += textSize.Width;
      minmax.MaxSize.Width += double.PositiveInfinity;

      minmax.MinSize.Height += textSize.Height;
      minmax.DefaultSize.Height += textSize.Height;
      // A positive measured height caps the maximum height at that height, so the label does not
      // grow taller than its text. A zero height leaves the maximum unbounded.
      if(textSize.Height > 0)
        minmax.MaxSize.Height += textSize.Height;
      else
        minmax.MaxSize.Height += double.PositiveInfinity;
    }

    public override bool Render(Environment environment)
    {
      base.Render(environment);

      bool            result   = false;
      RectangleF      bounds   = (RectangleF) this.ResultsInternal.Bounds;
      StringFormatFlags options = 0;

      // NoWrap keeps the text on one line when WordWrap is off. LineLimit, set from
      // ClipPartialLine, makes GDI+ lay out only whole lines that fit within the bounds.
      if(!this.WordWrap)
        options |= StringFormatFlags.NoWrap;
      if(this.ClipPartialLine)
        options |= StringFormatFlags.LineLimit;

      using(StringFormat format = new StringFormat(options))
      {
        // Alignment and trimming are read through the override-aware properties, so expression
        // results take effect when the text is drawn.
        format.Alignment     = this.HorizontalAlignment;
        format.LineAlignment = this.VerticalAlignment;
        format.Trimming      = this.Trimming;

        // Draws into the bounds arranged for this renderer, using the current brush and font,
        // which may be overrides.
        environment.Graphics.DrawString(this.Text, this.Font, this.Brush, bounds, format);
      }

      return result;
    }

    public override bool Export(Exporter exporter, Environment environment)
    {
      base.Export(exporter, environment);
      exporter.Brush                  = this.Brush;
      exporter.Font                   = this.Font;
      exporter.HorizontalAlignment    = this.HorizontalAlignment;
      exporter.VerticalAlignment      = this.VerticalAlignment;
      exporter.Trimming               = this.Trimming;
      exporter.WordWrap               = this.WordWrap;
      exporter.ClipPartialLine        = this.ClipPartialLine;
      exporter.Text                   = this.Text;
      // The exporter receives the same brush, font, alignment, trimming and wrap settings that
      // Render uses. It also gets the area's FavorPhysicalHeight flag, which is passed to
      // ExportText.
      bool  favorPhysicalHeight   = this.AreaInternal.FavorPhysicalHeight;
      exporter.ExportText(favorPhysicalHeight);
      return false;
    }

    /// <summary>
    /// When overriden in a derived class, this method is called to allow a corresponding renderer
    /// to evaluate any expressions and optionally to mutate its state prior to
    /// GetMinMax, Arrange, or Render.
    /// </summary>
    public override void EvaluateExpressions(
      ExpressionSchedule  currentTime,
      Environment         environment
      )
    {
      // Every bound expression follows the same pattern. An Inherit schedule falls back to the
      // label's stored schedule, and the result is stored only when the schedule matches
      // currentTime.
      ExpressionSchedule  evaluationSchedule;

      Label label = this.Label;
      // The base expressions are evaluated before the label's own expressions.
      base.EvaluateExpressions(currentTime, environment);

      StringExpression stringExpression = label.TextExpression;
      if(stringExpression != null)
      {
        evaluationSchedule = stringExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.TextExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          string v = stringExpression.EvaluateString(this, environment);
          this.Text = v;
        }
      }

      StringAlignmentExpression stringAlignmentExpression = label.HorizontalAlignmentExpression;
      if(stringAlignmentExpression != null)
      {
        evaluationSchedule = stringAlignmentExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.HorizontalAlignmentExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          StringAlignment v = stringAlignmentExpression.EvaluateStringAlignment(this, environment);
          this.HorizontalAlignment = v;
        }
      }

      stringAlignmentExpression = label.VerticalAlignmentExpression;
      if(stringAlignmentExpression != null)
      {
        evaluationSchedule = stringAlignmentExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.VerticalAlignmentExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          StringAlignment v = stringAlignmentExpression.EvaluateStringAlignment(this, environment);
          this.VerticalAlignment = v;
        }
      }

      StringTrimmingExpression stringTrimmingExpression = label.TrimmingExpression;
      if(stringTrimmingExpression != null)
      {
        evaluationSchedule = stringTrimmingExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.TrimmingExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          StringTrimming v = stringTrimmingExpression.EvaluateStringTrimming(this, environment);
          this.Trimming = v;
        }
      }

      BooleanExpression booleanExpression = label.ClipPartialLineExpression;
      if(booleanExpression != null)
      {
        evaluationSchedule = booleanExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.ClipPartialLineExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          bool v = booleanExpression.EvaluateBoolean(this, environment);
          this.ClipPartialLine = v;
        }
      }

      booleanExpression = label.WordWrapExpression;
      if(booleanExpression != null)
      {
        evaluationSchedule = booleanExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.WordWrapExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          bool v = booleanExpression.EvaluateBoolean(this, environment);
          this.WordWrap = v;
        }
      }

      // Color and Brush are separate overrides; Render and Export read only Brush.
      ColorExpression colorExpression = label.ColorExpression;
      if(colorExpression != null)
      {
        evaluationSchedule = colorExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.ColorExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.Color v = colorExpression.EvaluateColor(this, environment);
          this.Color = v;
        }
      }

      BrushExpression brushExpression = label.BrushExpression;
      if(brushExpression != null)
      {
        evaluationSchedule = brushExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.BrushExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.Brush v = brushExpression.EvaluateBrush(this, environment);
          this.Brush = v;
        }
      }

      // FontSize and FontStyle each rebuild the current font. Because style comes after size, a
      // style change keeps a size set just before it. A Font expression evaluated in the same pass
      // comes last and replaces the result of both.
      SingleExpression singleExpression = label.FontSizeExpression;
      if(singleExpression != null)
      {
        evaluationSchedule = singleExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.FontSizeExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          float v = singleExpression.EvaluateSingle(this, environment);
          this.FontSize = v;
        }
      }

      FontStyleExpression fontStyleExpression = label.FontStyleExpression;
      if(fontStyleExpression != null)
      {
        evaluationSchedule = fontStyleExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.FontStyleExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.FontStyle v = fontStyleExpression.EvaluateFontStyle(this, environment);
          this.FontStyle = v;
        }
      }

      FontExpression fontExpression = label.FontExpression;
      if(fontExpression != null)
      {
        evaluationSchedule = fontExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = label.FontExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.Font v = fontExpression.EvaluateFont(this, environment);
          this.Font = v;
        }
      }
    }

    /// <summary>
    /// Returns the text an expression stored, if there is one, and otherwise the label's own text.
    /// The setter affects only this renderer.
    /// </summary>
    [BindToElementExpression("TextExpression", "TextExpressionSchedule")]
    public string Text
    {
      get
      {
        if(this.PropertyTable.Contains(TextPropertyKey))
          return (string) this.PropertyTable[TextPropertyKey];

        return this.Label.Text;
      }
      set
      {
        this.PropertyTable[TextPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for horizontal alignment.
    /// </summary>
    [BindToElementExpression("HorizontalAlignmentExpression", "HorizontalAlignmentExpressionSchedule")]
    public StringAlignment HorizontalAlignment
    {
      get
      {
        if(this.PropertyTable.Contains(HorizontalAlignmentPropertyKey))
          return (StringAlignment) this.PropertyTable[HorizontalAlignmentPropertyKey];

        return this.Label.HorizontalAlignment;
      }
      set
      {
        this.PropertyTable[HorizontalAlignmentPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for vertical alignment.
    /// </summary>
    [BindToElementExpression("VerticalAlignmentExpression", "VerticalAlignmentExpressionSchedule")]
    public StringAlignment VerticalAlignment
    {
      get
      {
        if(this.PropertyTable.Contains(VerticalAlignmentPropertyKey))
          return (StringAlignment) this.PropertyTable[VerticalAlignmentPropertyKey];

        return this.Label.VerticalAlignment;
      }
      set
      {
        this.PropertyTable[VerticalAlignmentPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for trimming.
    /// </summary>
    [BindToElementExpression("TrimmingExpression", "TrimmingExpressionSchedule")]
    public StringTrimming Trimming
    {
      get
      {
        if(this.PropertyTable.Contains(TrimmingPropertyKey))
          return (StringTrimming) this.PropertyTable[TrimmingPropertyKey];

        return this.Label.Trimming;
      }
      set
      {
        this.PropertyTable[TrimmingPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for the partial-line clipping flag.
    /// </summary>
    [BindToElementExpression("ClipPartialLineExpression", "ClipPartialLineExpressionSchedule")]
    public bool ClipPartialLine
    {
      get
      {
        if(this.PropertyTable.Contains(ClipPartialLinePropertyKey))
          return (bool) this.PropertyTable[ClipPartialLinePropertyKey];

        return this.Label.ClipPartialLine;
      }
      set
      {
        this.PropertyTable[ClipPartialLinePropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for word wrapping.
    /// </summary>
    [BindToElementExpression("WordWrapExpression", "WordWrapExpressionSchedule")]
    public bool WordWrap
    {
      get
      {
        if(this.PropertyTable.Contains(WordWrapPropertyKey))
          return (bool) this.PropertyTable[WordWrapPropertyKey];

        return this.Label.WordWrap;
      }
      set
      {
        this.PropertyTable[WordWrapPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for the color.
    /// </summary>
    [BindToElementExpression("ColorExpression", "ColorExpressionSchedule")]
    public Color Color
    {
      get
      {
        if(this.PropertyTable.Contains(ColorPropertyKey))
          return (Color) this.PropertyTable[ColorPropertyKey];

        return this.Label.Color;
      }
      set
      {
        this.PropertyTable[ColorPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for the brush.
    /// </summary>
    [BindToElementExpression("BrushExpression", "BrushExpressionSchedule")]
    public System.Drawing.Brush Brush
    {
      get
      {
        if(this.PropertyTable.Contains(BrushPropertyKey))
          return (System.Drawing.Brush) this.PropertyTable[BrushPropertyKey];

        return this.Label.Brush;
      }
      set
      {
        this.PropertyTable[BrushPropertyKey] = value;
      }
    }

    /// <summary>
    /// This property is write-only. It builds a new Font from the current family and style at the
    /// given size in points and stores it as the Font override. The element's font is left as it
    /// is.
    /// </summary>
    [BindToElementExpression("FontSizeExpression", "FontSizeExpressionSchedule")]
    public float FontSize
    {
      set
      {
        Font font = this.Font;
        font = new Font(font.FontFamily, value, font.Style);

        this.Font = font;
      }
    }

    /// <summary>
    /// This property is write-only. It copies the current font with the new style, keeping its
    /// family and size, and stores the copy as the Font override.
    /// </summary>
    [BindToElementExpression("FontStyleExpression", "FontStyleExpressionSchedule")]
    public FontStyle FontStyle
    {
      set
      {
        Font font = this.Font;
        font = new Font(font, value);

        this.Font = font;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as Text, for the font. FontSize and FontStyle
    /// read it and write it back.
    /// </summary>
    [BindToElementExpression("FontExpression", "FontExpressionSchedule")]
    public Font Font
    {
      get
      {
        if(this.PropertyTable.Contains(FontPropertyKey))
          return (Font) this.PropertyTable[FontPropertyKey];

        return this.Label.Font;
      }
      set
      {
        this.PropertyTable[FontPropertyKey] = value;
      }
    }

    /// <summary>
    /// The element this renderer was built for, cast to Label.
    /// </summary>
    public Label Label
    {
      get
      {
        return (Label) this.ElementInternal;
      }
    }
  }
}
