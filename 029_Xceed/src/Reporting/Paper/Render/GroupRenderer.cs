/*
 * Renders a Group element by handing each lifecycle stage to an ElementSet that holds renderers
 * for the group's child elements. Setup fills the set from Elements and makes this renderer its
 * owner. Prepare copies this renderer's layout options onto the GroupArea and gives it the set's
 * rendering renderers as layoutables. Render, Export and EndRender run the base and then the set,
 * and cleanup cleans the set and clears its owner. Elements and SizeLimits can be replaced per
 * renderer by expressions evaluated on a matching schedule and stored in PropertyTable; otherwise
 * they fall back to the Group's own values.
 */
using System;
using Xceed.Utils.Collections; 
using Xceed.Grid; 
using Xceed.Utils.Diagnostics;
using System.Collections;

namespace Xceed.Reporting.Paper.Render
{
  internal class GroupRenderer : ElementContainerRenderer, IGroup
  {

    #region Private Static Fields

    private static readonly object ElementsPropertyKey = new object();
    private static readonly object SizeLimitsPropertyKey = new object();

    #endregion

    #region Protected Fields

    /// <summary>
    /// Created once in the constructor and reused across passes; its Owner is this renderer only
    /// between SetupRender and CleanupRender.
    /// </summary>
    protected ElementSet						m_set;

    #endregion

    #region Constructors

    public GroupRenderer( Group group ) : base (group)
    {
      this.m_set = new ElementSet();

      this.ElementContainerListPositionInternal = null;
    }

    #endregion

    #region Overrides

    public override bool SetupRender( Environment environment )
    {
      bool result;

      // The assignment inside the condition keeps the base result, so a base failure is returned
      // as-is without touching the set.
      if( result = base.SetupRender( environment ) )
      {
        this.m_set.Owner = this;
        this.m_set.PaperElements.AddRange( this.Elements );

        // A failed set setup is turned into success when the elements expression runs later than
        // PageDesign, since the children are then added in PrepareRender instead.
        if( ! ( result = this.m_set.SetupRender( environment ) ) )
        {
          Expression expression = this.Group.ElementsExpression;
          ExpressionSchedule expressionSchedule;

          if( expression != null )
          {
            // A schedule at or below Default counts as unset and defers to the group's
            // ElementsExpressionSchedule. For example, Default with a group schedule above
            // PageDesign makes setup succeed.
            if( expression.EvaluationSchedule <= ExpressionSchedule.Default )
              expressionSchedule = this.Group.ElementsExpressionSchedule;
            else
              expressionSchedule = expression.EvaluationSchedule;

            if( expressionSchedule > ExpressionSchedule.PageDesign )
            {
              result = true;
            }
          }
        }
      }

      return result;
    }

    public override void ResetRender( Environment environment )
    {
      GroupArea groupArea = this.GroupArea;

      groupArea.HorizontalSpacing = this.HorizontalSpacing;
      groupArea.VerticalSpacing = this.VerticalSpacing;

      // Spacing is copied onto the area before the set and the base reset their own state.
      this.m_set.ResetRender( environment );

      base.ResetRender( environment );

    }

    public override bool PrepareRender( Environment environment )
    {
      bool result;
      GroupArea groupArea = this.Area;

      if( result = base.PrepareRender( environment ) )
      {

        Expression expression = this.Group.ElementsExpression;
        ExpressionSchedule expressionSchedule;

        if( expression != null )
        {
          if( expression.EvaluationSchedule <= ExpressionSchedule.Default )
            expressionSchedule = this.Group.ElementsExpressionSchedule;
          else
            expressionSchedule = expression.EvaluationSchedule;

          // For a late elements expression, each current element is brought into the set up to the
          // prepare stage before the set itself is prepared.
          if( expressionSchedule > ExpressionSchedule.PageDesign )
          {
            foreach( Element element in this.Elements )
              this.m_set.AddUpToPrepareRenderStage( element, environment );
          }
        }

        // The layout options below are copied only when the set's prepare succeeds; otherwise that
        // false result is returned.
        if( result = this.m_set.PrepareRender( environment ) )
        {

          groupArea.SizeLimitsInterpretation = SizeLimitsInterpretation.Constraints;

          groupArea.KeepTogether = this.KeepTogether;
          groupArea.MinMaxIsBox = this.MinMaxIsBox;
          groupArea.ZeroMinMaxIsBox = this.ZeroMinMaxIsBox;
          groupArea.RightToLeft = this.RightToLeft;
          groupArea.BottomToTop = this.BottomToTop;
          groupArea.UseRemovedChildrenSizeLimits = this.UseRemovedChildrenSizeLimits;
          groupArea.MaxPrimaryAxisItems = this.MaxElementsOnPrimaryAxis;
          groupArea.MaxSecondaryAxisItems = this.MaxElementsOnSecondaryAxis;
          // The area lays out exactly the renderers in the set's RenderingRendererList.
          groupArea.Layoutables = this.m_set.RenderingRendererList;
        }
      }

      return result;
    }

    public override bool Render( Environment environment )
    {
      base.Render( environment );

      // The base Render result is discarded; the set's result decides the return value.
      bool renderResult = this.m_set.Render( environment );

      return renderResult;
    }

    public override bool Export( Exporter exporter, Environment environment )
    {
      // Exporter this before this.set because some set renderers might need the global export bounds
      // to exist
      base.Export( exporter, environment );

      bool exportResult = this.m_set.Export( exporter, environment );

      return exportResult;
    }

    public override bool EndRender( Environment environment, ref bool inconclusive )
    {
      bool endRenderResult = base.EndRender( environment, ref inconclusive );

      // An invisible group returns the base result and never ends the render of its children.
      if( this.Visible )
      {
        endRenderResult = this.m_set.EndRender( environment, ref inconclusive );
      }

      return endRenderResult;
    }

    public override void CleanupRender( Environment environment )
    {
      // The set is cleaned up and detached before the base cleanup runs.
      this.m_set.CleanupRender( environment );
      this.m_set.Owner = null;

      base.CleanupRender( environment );
    }

    public override void GetMinMax( MinMax minmax, MinMax constraints, LayoutableCollection parentList, object context )
    {
      // The base and the constraints are ignored; the minimum and maximum come only from the
      // group's size limits, using an expression override when one has been set.
      SizeLimits sizeLimits = this.SizeLimits;

      minmax.Add( ( MinMax )sizeLimits );
    }

    #endregion

    #region Interface IGroup

    IList IGroup.Items
    {
      get
      {
        return this.ElementRenderers;
      }
    }



    #endregion

    protected override void OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
    {
      // The base first reports the group's own cut-off to Engine. Then every child renderer that
      // accepts cut-off is notified with the same eventArgs, whose Layoutable is switched to that
      // child. After the loop, eventArgs.Layoutable refers to the last child notified.
      base.OnCutOff( sender, eventArgs );

      AreaResults.ICutOff renderer;
      AreaResults results;

      foreach( ILayoutableRenderer renderingRenderer in this.m_set.RenderingRendererList )
      {
        if( ( renderer = renderingRenderer as AreaResults.ICutOff ) != null )
        {
          eventArgs.Layoutable = renderingRenderer;

          results = renderingRenderer.Results;
          renderer.OnCutOff( results, eventArgs );
        }
      }
    }

    #region Public Properties

    public ElementRendererCollection ElementRenderers
    {
      get
      {
        return this.m_set.Elements;
      }
    }

    public override Area CreateArea( Environment environment )
    {
      return new GroupArea();
    }

    public override AreaResults CreateAreaResults( Area area, Environment environment )
    {
      GroupAreaResults groupAreaResults = new GroupAreaResultsNonCopying();

      return groupAreaResults;
    }

    public override void EvaluateExpressions( ExpressionSchedule currentTime, Environment environment )
    {
      ExpressionSchedule schedule;
      Group element = this.Group;

      base.EvaluateExpressions( currentTime, environment );

      ElementCollectionExpression elementsExpression = element.ElementsExpression;

      if( elementsExpression != null )
      {
        // The same schedule rule as in FillRenderer: Default defers to the element's schedule, and
        // evaluation happens only when the schedule matches currentTime. Elements and size limits
        // are scheduled separately.
        schedule = elementsExpression.EvaluationSchedule;

        if( schedule == ExpressionSchedule.Default )
          schedule = element.ElementsExpressionSchedule;

        if( schedule == currentTime )
        {
          ElementCollection collection = elementsExpression.EvaluateElementCollection( this, environment );
          this.Elements = collection;
        }
      }

      SizeLimitsExpression sizeLimitsExpression = element.SizeLimitsExpression;

      if( sizeLimitsExpression != null )
      {
        schedule = sizeLimitsExpression.EvaluationSchedule;

        if( schedule == ExpressionSchedule.Default )
          schedule = element.SizeLimitsExpressionSchedule;

        if( schedule == currentTime )
        {
          SizeLimits sizeLimits = sizeLimitsExpression.EvaluateSizeLimits( this, environment );
          this.SizeLimits = sizeLimits;
        }
      }
    }

    [ BindToElementExpression( "ElementsExpression", "ElementsExpressionSchedule" ) ]
    public ElementCollection Elements
    {
      get
      {
        ElementCollection elements;

        // The check uses Contains, so a null collection that was stored explicitly still overrides
        // the group's elements.
        if( this.PropertyTable.Contains( ElementsPropertyKey ) )
        {
          elements = ( ElementCollection )this.PropertyTable[ ElementsPropertyKey ];
          return elements;
        }

        elements = this.Group.Elements;
        return elements;
      }
      set
      {
        this.PropertyTable[ ElementsPropertyKey ] = value;
      }
    }

    [ BindToElementExpression( "SizeLimitsExpression", "SizeLimitsExpressionSchedule" ) ]
    public SizeLimits SizeLimits
    {
      get
      {
        SizeLimits sizeLimits;

        if( this.PropertyTable.Contains( SizeLimitsPropertyKey ) )
        {
          sizeLimits = ( SizeLimits )this.PropertyTable[ SizeLimitsPropertyKey ];
          return sizeLimits;
        }

        sizeLimits = this.Group.SizeLimits;
        return sizeLimits;
      }
      set
      {
        this.PropertyTable[ SizeLimitsPropertyKey ] = value;
      }
    }

    public Group Group
    {
      get
      {
        return ( Group ) this.ElementInternal;
      }
    }

    /// <summary>
    /// Hides the base Area with a typed view; it returns the same object as GroupArea below.
    /// </summary>
    public new GroupArea Area
    {
      get
      {
        return ( GroupArea ) this.AreaInternal;
      }
    }

    public new GroupAreaResults Results
    {
      get
      {
        return ( GroupAreaResults ) this.ResultsInternal;
      }
    }

    public GroupArea GroupArea
    {
      get
      {
        return ( GroupArea ) this.AreaInternal;
      }
    }

    public GroupAreaResults GroupAreaResults
    {
      get
      {
        return ( GroupAreaResults ) this.ResultsInternal;
      }
    }

    #endregion

  }
}
