/*
 * Lays out, draws and exports one report image element. EvaluateExpressions can store per-renderer
 * overrides in PropertyTable for the picture, sizing, alignment, aspect flag and filename. The
 * property getters return such an override when one is present and fall back to the Image element
 * otherwise, so the element itself is never changed. PrepareRender decides whether aspect-ratio
 * sizing applies. GetMinMax then turns the picture's effective size into minimum, default and
 * maximum sizes and records any aspect-adjusted size. Render and Export map the picture onto the
 * final bounds through PrepareImageCoordinates.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;

namespace Xceed.Reporting.Paper.Render
{
  internal partial class ImageRenderer : ElementRenderer
  {
    /// <summary>
    /// These objects are used only for their identity, as PropertyTable keys. Each one marks a
    /// property that an expression has overridden for this renderer.
    /// </summary>
    private static readonly object ImageObjectPropertyKey     = new object();
    private static readonly object ImageSizingXPropertyKey    = new object();
    private static readonly object ImageSizingYPropertyKey    = new object();
    private static readonly object AlignmentPropertyKey       = new object();
    private static readonly object PreserveAspectRatioPropertyKey = new object();
    private static readonly object FilenamePropertyKey        = new object();

    /// <summary>
    /// Holds the size derived by the aspect branch of GetMinMax; the other branch resets it to
    /// Limits.InvalidSize. In the aspect branch only a dimension whose sizing is Flexible is
    /// assigned, so the other dimension keeps its earlier value.
    /// </summary>
    protected SizeD ImageSizeAfterAspectRatio;

    public ImageRenderer(Image image)
      : base(image)
    {
    }

    /// <summary>
    /// Runs the base preparation first and acts only when it succeeds. It then requests
    /// aspect-ratio layout on the horizontal axis if CanPreserveAspectRatio holds, and no aspect
    /// axis otherwise. GetMinMax reads this AspectAxis value.
    /// </summary>
    public override bool PrepareRender(Environment environment)
    {
      bool r = base.PrepareRender(environment);
      if(r)
      {
        AreaInternal.AspectAxis = ((this.CanPreserveAspectRatio()) ? Axis.Horizontal : Axis.None);
      }
      return r;
    }

    public override void GetMinMax(
      MinMax      minmax,
      MinMax      constraints,
      LayoutableCollection    parentList,
      object      context
      )
    {
      // The base puts its own amounts into minmax first, and every value below is added on top of
      // them with +=.
      base.GetMinMax(minmax, constraints, parentList, context);

      System.Drawing.Image systemImage = this.SystemImage;
      ImageSizing sizingX = this.SizingX;
      ImageSizing sizingY = this.SizingY;
      bool preserveAspectRatio = this.PreserveAspectRatio;

      // The effective size is in hundredths of an inch. For example, a 300-pixel-wide image at 150
      // dpi gives 300 * 100 / 150 = 200.
      SizeD systemImageSize = new SizeD(
        this.ComputeEffectiveImageWidth(systemImage),
        this.ComputeEffectiveImageHeight(systemImage)
      );

      // Aspect-ratio sizing applies only when PrepareRender requested it and the width constraint
      // is fixed. Otherwise each axis is sized independently from the picture's own size.
      if(this.AreaInternal.AspectAxis == Axis.Horizontal && constraints.IsWidthFixed())
      {
        // When only a maximum height is set, the width is derived from that height; otherwise the
        // height is derived from the constrained width. Example: a 200 by 100 image with a maximum
        // height of 50 gets a ratio of 2 and a width of 100.
        double imageAspectRatio;

        // fix width
        if(Limits.IsSizeValid(this.AreaInternal.SizeLimitOverrides.MaxSize.Height)
          && Limits.IsSizeInvalid(this.AreaInternal.SizeLimitOverrides.MaxSize.Width))
        {
          // MaxHeight goes first

          imageAspectRatio = systemImageSize.Width / systemImageSize.Height;

          // In this branch an axis contributes only when its sizing is Flexible; any other sizing
          // adds nothing for that axis.
          switch(sizingX)
          {
            case ImageSizing.Flexible:
            {
              // The width is the height limit times the width-to-height ratio, which keeps the
              // picture's proportions.
              double w = this.AreaInternal.SizeLimitOverrides.MaxSize.Height * imageAspectRatio;
              this.ImageSizeAfterAspectRatio.Width = w;

              minmax.MinSize.Width += w;
              minmax.DefaultSize.Width += w;
              minmax.MaxSize.Width += double.PositiveInfinity;
              break;
            }
          }

          switch(sizingY)
          {
            case ImageSizing.Flexible:
            {
              // The height is the maximum-height override itself.
              double h = this.AreaInternal.SizeLimitOverrides.MaxSize.Height;
              this.ImageSizeAfterAspectRatio.Height = h;

              minmax.MinSize.Height += h;
              minmax.DefaultSize.Height += h;
              minmax.MaxSize.Height += double.PositiveInfinity;
              break;
            }
          }
        }
        else
        {
          // MaxWidth goes first

          imageAspectRatio = systemImageSize.Height / systemImageSize.Width;

          // Here the ratio is height over width, and the width is the constraint's minimum width,
          // taken as the fixed width. Example: a 200 by 100 image with a constrained width of 300
          // gets a ratio of 0.5 and a height of 150.
          switch(sizingX)
          {
            case ImageSizing.Flexible:
            {
              double w = constraints.MinSize.Width;
              this.ImageSizeAfterAspectRatio.Width = w;

              minmax.MinSize.Width += w;
              minmax.DefaultSize.Width += w;
              minmax.MaxSize.Width += double.PositiveInfinity;
              break;
            }
          }

          switch(sizingY)
          {
            case ImageSizing.Flexible:
            {
              double h = constraints.MinSize.Width * imageAspectRatio;
              this.ImageSizeAfterAspectRatio.Height = h;

              // In this case the maximum height is pinned to the derived height, so the image
              // cannot grow taller than its proportions allow at this width.
              minmax.MinSize.Height += h;
              minmax.DefaultSize.Height += h;
              minmax.MaxSize.Height += h;
              break;
            }
          }
        }

        // Clears the Horizontal flag, so a later call takes the independent-axis branch unless
        // AspectAxis is set again, as PrepareRender does.
        this.AreaInternal.AspectAxis &= ~Axis.Horizontal;
      }
      else
      {
        // Fixed and Scaled need at least the picture's size, while Flexible and Default may shrink
        // to zero. All four prefer the picture's size and can grow without limit. A sizing value
        // outside these four adds nothing.
        switch(sizingX)
        {
          case ImageSizing.Fixed:
            minmax.MinSize.Width += systemImageSize.Width;
            minmax.DefaultSize.Width += systemImageSize.Width;
            minmax.MaxSize.Width += double.PositiveInfinity;
            break;
          case ImageSizing.Scaled:
            minmax.MinSize.Width += systemImageSize.Width;
            minmax.DefaultSize.Width += systemImageSize.Width;
            minmax.MaxSize.Width += double.PositiveInfinity;
            break;
          case ImageSizing.Flexible:
            minmax.MinSize.Width += 0;
            minmax.DefaultSize.Width += systemImageSize.Width;
            minmax.MaxSize.Width += double.PositiveInfinity;
            break;
          case ImageSizing.Default:
            minmax.MinSize.Width += 0;
            minmax.DefaultSize.Width += systemImageSize.Width;
            minmax.MaxSize.Width += double.PositiveInfinity;
            break;
        }
        switch(sizingY)
        {
          case ImageSizing.Fixed:
            minmax.MinSize.Height += systemImageSize.Height;
            minmax.DefaultSize.Height += systemImageSize.Height;
            minmax.MaxSize.Height += double.PositiveInfinity;
            break;
          case ImageSizing.Scaled:
            minmax.MinSize.Height += systemImageSize.Height;
            minmax.DefaultSize.Height += systemImageSize.Height;
            minmax.MaxSize.Height += double.PositiveInfinity;
            break;
          case ImageSizing.Flexible:
            minmax.MinSize.Height += 0;
            minmax.DefaultSize.Height += systemImageSize.Height;
            minmax.MaxSize.Height += double.PositiveInfinity;
            break;
          case ImageSizing.Default:
            minmax.MinSize.Height += 0;
            minmax.DefaultSize.Height += systemImageSize.Height;
            minmax.MaxSize.Height += double.PositiveInfinity;
            break;
        }

        // This branch derives no aspect-adjusted size, so the field is marked invalid.
        this.ImageSizeAfterAspectRatio = Limits.InvalidSize;
      }
    }

    public override bool Render(Environment environment)
    {
      base.Render(environment);
      Graphics              graphics    = environment.Graphics;
      System.Drawing.Image  systemImage = this.SystemImage;

      // Compute the area to be rendered
      RectangleF            destBounds  = (RectangleF) this.ResultsInternal.Bounds;

      // Get the image attributes
      ImageAttributes       attributes  = this.Attributes;

      // Get the image wrap mode and pass it to the image attributes so that it can handle tiling properly.
      WrapMode              wrapMode    = this.WrapMode;

      // Get the corners of the images in image coordinates
      // Coordinate 0 is upper left, 1 is upper right, and 2 lower left
      PointF[]              points      = new PointF[3];

      RectangleF            area;
      // Fills points with the destination corners and area with the source rectangle in pixels,
      // both computed for destBounds and the wrap mode.
      this.PrepareImageCoordinates(points, out area, destBounds, wrapMode, systemImage);
      attributes.SetWrapMode(wrapMode);

      // draw the image
      GraphicsState state = graphics.Save();
      // These quality settings last only between Save and Restore, so later drawing on the shared
      // Graphics keeps its own modes.
      graphics.InterpolationMode  = InterpolationMode.HighQualityBilinear;
      graphics.SmoothingMode      = SmoothingMode.None;
      // The three-point overload maps the source area onto the shape given by the upper-left,
      // upper-right and lower-left corners, with the area measured in pixels.
      graphics.DrawImage(systemImage, points, area, GraphicsUnit.Pixel, attributes);
      graphics.Restore(state);

      return false;
    }

    public override bool Export(Exporter exporter, Environment environment)
    {
      base.Export(exporter, environment);
      // The element's name is handed to the exporter as its text.
      exporter.Text = this.Image.Name;

      System.Drawing.Image  systemImage   = this.SystemImage;
      string                filename      = this.Filename;
      ImageAttributes       attributes    = this.Attributes;
      WrapMode              wrapMode      = this.WrapMode;

      // Get the corners of the images in image coordinates
      // Coordinate 0 is upper left, 1 is upper right, and 2 lower left
      PointF[]              points        = new PointF[3];

      RectangleF            imageArea;
      // Uses the same coordinate preparation as Render, but against the exporter's bounds instead
      // of the arranged bounds.
      this.PrepareImageCoordinates(points, out imageArea, (RectangleF) exporter.Bounds, wrapMode, systemImage);
      attributes.SetWrapMode(wrapMode);

      // The destination is the rectangle spanned by the upper-left corner and the point made from
      // the upper-right corner's x and the lower-left corner's y.
      RectangleD destBounds = new RectangleD(
        points[0], new PointF(points[1].X, points[2].Y));
      RectangleD srcBounds  = new RectangleD(imageArea);
      exporter.ExportImage(filename, systemImage, attributes, wrapMode, destBounds, srcBounds);

      return false;
    }

    /// <summary>
    /// Divides the pixel width by the horizontal dots per inch and multiplies by 100, giving
    /// hundredths of an inch. For example, 400 pixels at 96 dpi gives about 416.7.
    /// </summary>
    protected float ComputeEffectiveImageWidth(System.Drawing.Image systemImage)
    {
      float w = systemImage.Size.Width * 100f / systemImage.HorizontalResolution;
      return w;
    }

    /// <summary>
    /// Does the same conversion for the height, using the vertical resolution, which can differ
    /// from the horizontal one.
    /// </summary>
    protected float ComputeEffectiveImageHeight(System.Drawing.Image systemImage)
    {
      float h = systemImage.Size.Height * 100f / systemImage.VerticalResolution;
      return h;
    }

    /// <summary>
    /// True when PreserveAspectRatio is on and both SizingX and SizingY are at or above Scaled in
    /// the ImageSizing ordering. PrepareRender uses this to choose the AspectAxis.
    /// </summary>
    public bool CanPreserveAspectRatio()
    {
      bool canDoIt = this.PreserveAspectRatio
        && (this.SizingX >= ImageSizing.Scaled && !(this.SizingY < ImageSizing.Scaled));

      return canDoIt;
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
      // schedule stored on the element, and the expression runs only when that schedule equals
      // currentTime, storing its result as a renderer override.
      ExpressionSchedule  evaluationSchedule;

      Image image = this.Image;
      // The base expressions are evaluated before this element's own expressions.
      base.EvaluateExpressions(currentTime, environment);

      ImageExpression imageExpression = image.ImageExpression;
      if(imageExpression != null)
      {
        evaluationSchedule = imageExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.ImageExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.Image v = imageExpression.EvaluateImage(this, environment);
          this.SystemImage = v;
        }
      }

      ImageSizingExpression sizingXExpression = image.SizingXExpression;
      if(sizingXExpression != null)
      {
        evaluationSchedule = sizingXExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.SizingXExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          ImageSizing v = sizingXExpression.EvaluateImageSizing(this, environment);
          this.SizingX = v;
        }
      }

      // The sizingXExpression variable is reused here for the Y sizing expression and then for the
      // combined sizing expression.
      sizingXExpression = image.SizingYExpression;
      if(sizingXExpression != null)
      {
        evaluationSchedule = sizingXExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.SizingYExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          ImageSizing v = sizingXExpression.EvaluateImageSizing(this, environment);
          this.SizingY = v;
        }
      }

      // The combined sizing expression runs after SizingX and SizingY. When it is scheduled at the
      // same time, its value overwrites both of them.
      sizingXExpression = image.SizingExpression;
      if(sizingXExpression != null)
      {
        evaluationSchedule = sizingXExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.SizingExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          ImageSizing v = sizingXExpression.EvaluateImageSizing(this, environment);
          this.Sizing = v;
        }
      }

      ContentAlignmentExpression alignmentExpression = image.AlignmentExpression;
      if(alignmentExpression != null)
      {
        evaluationSchedule = alignmentExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.AlignmentExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          System.Drawing.ContentAlignment v = alignmentExpression.EvaluateContentAlignment(this, environment);
          this.Alignment = v;
        }
      }

      BooleanExpression booleanExpression = image.PreserveAspectRatioExpression;
      if(booleanExpression != null)
      {
        evaluationSchedule = booleanExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.PreserveAspectRatioExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          bool v = booleanExpression.EvaluateBoolean(this, environment);
          this.PreserveAspectRatio = v;
        }
      }

      StringExpression stringExpression = image.FilenameExpression;
      if(stringExpression != null)
      {
        evaluationSchedule = stringExpression.EvaluationSchedule;
        if(evaluationSchedule == ExpressionSchedule.Inherit)
          evaluationSchedule = image.FilenameExpressionSchedule;
        if(evaluationSchedule == currentTime)
        {
          string v = stringExpression.EvaluateString(this, environment);
          this.Filename = v;
        }
      }
    }

    /// <summary>
    /// Returns the picture an expression stored, if there is one, and otherwise the element's
    /// picture. The setter affects only this renderer.
    /// </summary>
    [BindToElementExpression("ImageExpression", "ImageExpressionSchedule")]
    public System.Drawing.Image SystemImage
    {
      get
      {
        if(this.PropertyTable.Contains(ImageObjectPropertyKey))
          return (System.Drawing.Image) this.PropertyTable[ImageObjectPropertyKey];
        else
          return this.Image.SystemImage;
      }
      set
      {
        this.PropertyTable[ImageObjectPropertyKey] = value;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup as SystemImage, for horizontal sizing.
    /// </summary>
    [BindToElementExpression("SizingXExpression", "SizingXExpressionSchedule")]
    public ImageSizing SizingX
    {
      get
      {
        if(this.PropertyTable.Contains(ImageSizingXPropertyKey))
          return (ImageSizing) this.PropertyTable[ImageSizingXPropertyKey];
        else
          return this.Image.SizingX;
      }
      set
      {
        this.PropertyTable[ImageSizingXPropertyKey] = value;
      }
    }

    [BindToElementExpression("SizingYExpression", "SizingYExpressionSchedule")]
    public ImageSizing SizingY
    {
      get
      {
        if(this.PropertyTable.Contains(ImageSizingYPropertyKey))
          return (ImageSizing) this.PropertyTable[ImageSizingYPropertyKey];
        else
          return this.Image.SizingY;
      }
      set
      {
        this.PropertyTable[ImageSizingYPropertyKey] = value;
      }
    }

    /// <summary>
    /// This property is write-only: assigning it sets both the SizingX and the SizingY overrides.
    /// </summary>
    [BindToElementExpression("SizingExpression", "SizingExpressionSchedule")]
    public ImageSizing Sizing
    {
      set
      {
        this.SizingX = value;
        this.SizingY = value;
      }
    }

    /// <summary>
    /// These four properties are read straight from the element and have no per-renderer override.
    /// </summary>
    public ImageAttributes Attributes
    {
      get
      {
        return this.Image.Attributes;
      }
    }

    public WrapMode WrapMode
    {
      get
      {
        return this.Image.WrapMode;
      }
    }

    public System.Drawing.ContentAlignment AutoOffset
    {
      get
      {
        return this.Image.AutoOffset;
      }
    }

    public PointF Offset
    {
      get
      {
        return this.Image.Offset;
      }
    }

    /// <summary>
    /// Uses the same override-then-element lookup, for the content alignment.
    /// </summary>
    [BindToElementExpression("AlignmentExpression", "AlignmentExpressionSchedule")]
    public System.Drawing.ContentAlignment Alignment
    {
      get
      {
        if(this.PropertyTable.Contains(AlignmentPropertyKey))
          return (System.Drawing.ContentAlignment) this.PropertyTable[AlignmentPropertyKey];
        else
          return this.Image.Alignment;
      }
      set
      {
        this.PropertyTable[AlignmentPropertyKey] = value;
      }
    }

    [BindToElementExpression("PreserveAspectRatioExpression", "PreserveAspectRatioExpressionSchedule")]
    public bool PreserveAspectRatio
    {
      get
      {
        if(this.PropertyTable.Contains(PreserveAspectRatioPropertyKey))
          return (bool) this.PropertyTable[PreserveAspectRatioPropertyKey];
        else
          return this.Image.PreserveAspectRatio;
      }
      set
      {
        this.PropertyTable[PreserveAspectRatioPropertyKey] = value;
      }
    }

    [BindToElementExpression("FilenameExpression", "FilenameExpressionSchedule")]
    public string Filename
    {
      get
      {
        if(this.PropertyTable.Contains(FilenamePropertyKey))
          return (string) this.PropertyTable[FilenamePropertyKey];
        else
          return this.Image.Filename;
      }
      set
      {
        this.PropertyTable[FilenamePropertyKey] = value;
      }
    }

    /// <summary>
    /// The element this renderer was built for, cast to Image.
    /// </summary>
    public Image Image
    {
      get
      {
        return (Image) this.ElementInternal;
      }
    }
  }
}
