/*
 * Paints a Fill element's brush over the renderer's result bounds and passes the same brush to an
 * exporter. The brush comes from a per-renderer value stored in PropertyTable once a brush
 * expression has been evaluated; otherwise it is the Fill element's own brush. For layout, the
 * fill adds nothing to the minimum or default size and makes the maximum size unbounded in both
 * directions.
 */
using System;
using Xceed.Utils.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace Xceed.Reporting.Paper.Render
{
  internal class FillRenderer : ElementRenderer
  {

    #region Private Static Fields

    private static readonly object BrushPropertyKey = new object();

    #endregion

    #region Constructors

    public FillRenderer( Fill fill )
      : base( fill )
    {
    }

    #endregion

    #region Base Class Override

    public override void GetMinMax( MinMax minmax, MinMax constraints, LayoutableCollection parentList , object context )
    {
      base.GetMinMax( minmax, constraints, parentList, context );

      // Adding zero leaves the minimum and default sizes exactly as the base computed them.
      minmax.MinSize.Width += 0;
      minmax.MinSize.Height += 0;

      minmax.DefaultSize.Width += 0;
      minmax.DefaultSize.Height += 0;

      // Any finite value plus positive infinity is infinity, so the fill can stretch without limit
      // whatever maximum the base reported.
      minmax.MaxSize.Width += double.PositiveInfinity;
      minmax.MaxSize.Height += double.PositiveInfinity;
    }

    public override bool Render( Environment environment )
    {
      base.Render( environment );

      Graphics g = environment.Graphics;
      // The graphics object is shared through the environment, so its state is saved and then
      // restored. Without this, the compositing settings changed below would carry over into later
      // renderers.
      GraphicsState state = g.Save();

      g.CompositingMode = CompositingMode.SourceOver;
      g.CompositingQuality = CompositingQuality.HighQuality;
      g.FillRectangle( this.Brush, ( Rectangle )this.Results.Bounds );

      g.Restore( state );

      // Always reports false, whatever the base Render returned.
      return false;
    }

    public override bool Export( Exporter exporter, Environment environment )
    {
      bool endRenderResult = base.Export( exporter, environment );

      exporter.Brush = this.Brush;
      exporter.ExportFill();

      return endRenderResult;
    }

    /// <summary>
    /// The expression's own schedule wins unless it is Default, in which case the element's
    /// BrushExpressionSchedule is used. The brush is evaluated only on the pass whose currentTime
    /// matches. For example, Default with an element schedule X updates the brush only when called
    /// with X.
    /// </summary>
    public override void EvaluateExpressions( ExpressionSchedule currentTime, Environment environment )
    {
      ExpressionSchedule schedule;
      Fill element = this.Fill;

      base.EvaluateExpressions( currentTime, environment );

      BrushExpression brushExpression = element.BrushExpression;

      if( brushExpression != null )
      {
        schedule = brushExpression.EvaluationSchedule;

        if( schedule == ExpressionSchedule.Default )
          schedule = element.BrushExpressionSchedule;

        if( schedule == currentTime )
        {
          Brush brush = brushExpression.EvaluateBrush( this, environment );
          this.Brush = brush;
        }
      }
    }

    #endregion

    #region Public Properties

    [BindToElementExpression( "BrushExpression", "BrushExpressionSchedule" )]
    public Brush Brush
    {
      get
      {
        // The check uses Contains, so even a null that was stored explicitly overrides the
        // element's brush.
        if( this.PropertyTable.Contains( BrushPropertyKey ) )
        {
          Brush brush = ( Brush )this.PropertyTable[ BrushPropertyKey ];
          return brush;
        }

        return this.Fill.Brush;
      }
      set
      {
        this.PropertyTable[ BrushPropertyKey ] = value;
      }
    }

    public Fill Fill
    {
      get
      {
        return ( Fill )this.ElementInternal;
      }
    }

    #endregion

  }
}
