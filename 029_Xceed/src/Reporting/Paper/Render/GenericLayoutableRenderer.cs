/*
 * Base class for renderers that take part in area layout. It provides do-nothing defaults for each
 * render lifecycle stage (setup, reset, prepare, render, export, end render, cleanup), simple
 * storage for each stage's result, and a property table keyed by private static objects. The table
 * holds the border properties and lets subclasses keep per-renderer overrides of element values.
 * Layout notifications about inadequate size limits and cut-off arrive through explicit interface
 * implementations. Each one is forwarded to a protected virtual method that reports it to Engine,
 * so a subclass can extend the behaviour by overriding; GroupRenderer does this for cut-off.
 */
using System;
using System.Collections; 
using Xceed.Utils.Diagnostics;
using Xceed.Grid;

namespace Xceed.Reporting.Paper.Render
{
  internal class GenericLayoutableRenderer : GenericLayoutable, IRepeatWithRenderer, ILayoutableRenderer, IBorderMainRenderer, AreaResults.IInadequateSizeLimitsPosted, AreaResults.ICutOff
  {
    #region Protected Fields

    /// <summary>
    /// These result slots are only read and written through the public properties below; nothing in
    /// this class sets them from the lifecycle methods.
    /// </summary>
    protected BooleanObject                    m_setupRenderResult;
    protected BooleanObject                    m_prepareRenderResult;
    protected BooleanObject                    m_renderResult;
    protected bool                             m_exportResult;
    protected BooleanObject                    m_endRenderResult;
    protected bool                             m_endRenderResultInconclusive;
    protected IRepeatWithRenderer              RepeatWithRenderInternal;

    #endregion

    #region Public Fields

    public string                               Name;

    #endregion

    #region Protected Fields

    /// <summary>
    /// Keys are private static object instances, so keys from different classes cannot collide.
    /// Subclasses check Contains to tell an override that was set apart from one that was never
    /// set.
    /// </summary>
    protected IDictionary PropertyTable;

    #endregion

    #region Private Static Fields

    private static readonly object BorderElementRenderersPropertyKey = new object();
    private static readonly object BorderRootRendererPropertyKey     = new object();

    #endregion

    #region Constructor

    public GenericLayoutableRenderer()
    {
      this.Initialize();
    }

    public GenericLayoutableRenderer( Area area, AreaResults areaResults )
      : base( area, areaResults )
    {
      this.Initialize();
    }

    public GenericLayoutableRenderer( AreaResults areaResults )
      : base( areaResults )
    {
      this.Initialize();
    }

    #endregion

    #region Private Methods

    private void Initialize()
    {
      // Created in every constructor, before any property that uses the table can be reached.
      this.PropertyTable = new Xceed.Utils.Collections.LightHashtable();
      this.Name = null;
    }

    #endregion

    #region Interface ILayoutableRenderer

    public virtual bool SetupRender( Environment environment )
    {
      // Setup succeeds only when both an area and its results are present.
      bool result = (     ( this.AreaInternal != null )
                       && ( this.ResultsInternal != null ) );

      return result;
    }

    public virtual void ResetRender( Environment environment )
    {
    }

    public virtual bool PrepareRender( Environment environment )
    {
      bool result = true;

      return result;
    }

    public virtual bool Render( Environment environment )
    {
      return false;
    }

    public virtual bool Export( Exporter exporter, Environment environment )
    {
      // Publishes this renderer's bounds to the exporter. Subclasses call the base first so that
      // the bounds are in place before their own export work runs.
      exporter.Bounds = this.ResultsInternal.Bounds;
      return false;
    }

    /// <summary>
    /// The default leaves inconclusive unchanged and reports false.
    /// </summary>
    public virtual bool EndRender( Environment environment, ref bool inconclusive )
    {
      return false;
    }

    public virtual void CleanupRender( Environment environment )
    {
    }

    public BooleanObject SetupRenderResult
    {
      get
      {
        return this.m_setupRenderResult;
      }
      set
      {
        this.m_setupRenderResult = value;
      }
    }

    public BooleanObject PrepareRenderResult
    {
      get
      {
        return this.m_prepareRenderResult;
      }
      set
      {
        this.m_prepareRenderResult = value;
      }
    }

    public BooleanObject RenderResult
    {
      get
      {
        return this.m_renderResult;
      }
      set
      {
        this.m_renderResult = value;
      }
    }

    public bool ExportResult
    {
      get
      {
        return this.m_exportResult;
      }
      set
      {
        this.m_exportResult = value;
      }
    }

    public BooleanObject EndRenderResult
    {
      get
      {
        return this.m_endRenderResult;
      }
      set
      {
        this.m_endRenderResult = value;
      }
    }

    public bool EndRenderResultInconclusive
    {
      get
      {
        return this.m_endRenderResultInconclusive;
      }
      set
      {
        this.m_endRenderResultInconclusive = value;
      }
    }

    #endregion

    #region interface IRepeatWithRenderer
    public IRepeatWithRenderer RepeatWith
    {
      get
      {
        return this.RepeatWithRenderInternal;
      }
      set
      {
        this.RepeatWithRenderInternal = value;
      }
    }
    #endregion

    public IList BorderElementRenderers
    {
      get
      {
        // Created on first read and stored, so the property never returns null and every later
        // read returns the same list.
        IList borderElementRenderers = ( IList )this.PropertyTable[ BorderElementRenderersPropertyKey ];

        if( borderElementRenderers == null )
        {
          borderElementRenderers = new ArrayList();

          this.PropertyTable[ BorderElementRenderersPropertyKey ] = borderElementRenderers;
        }

        return borderElementRenderers;
      }
    }

    public BorderRootRenderer BorderRootRenderer
    {
      get
      {
        // Unlike BorderElementRenderers, no default is created here; the getter returns whatever
        // the table holds for the key.
        BorderRootRenderer borderRootRenderer = ( BorderRootRenderer )this.PropertyTable[ BorderRootRendererPropertyKey ];

        return borderRootRenderer;
      }

      set
      {
        this.PropertyTable[ BorderRootRendererPropertyKey ] = value;
      }
    }

    /// <summary>
    /// The explicit implementation only forwards to the protected virtual, so overriding that
    /// method changes how the notification is handled.
    /// </summary>
    void AreaResults.IInadequateSizeLimitsPosted.OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
    {
      this.OnInadequateSizeLimitsPosted( sender, eventArgs );
    }

    protected virtual void OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
    {
      // Passes this renderer as the layoutable together with the results that raised the
      // notification.
      this.Engine.OnInadequateSizeLimitsPosted( this, sender, eventArgs );
    }

    void AreaResults.ICutOff.OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
    {
      this.OnCutOff( sender, eventArgs );
    }

    protected virtual void OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
    {
      // Cut-off is reported to Engine as a cut-off from the page, with this renderer as the
      // layoutable.
      this.Engine.OnCutOffFromPage( this, sender, eventArgs );
    }
  }
}
