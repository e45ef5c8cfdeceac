/*
 * Holds the shared, mutable state that renderers read and write during a rendering pass: drawing
 * and measurement surfaces, page geometry and settings, the current report and page renderers, the
 * page number, the cancel and mode flags, and the collections that track spanning and inconclusive
 * renderers. Every constructor goes through Initialize, which creates the collections once and
 * then calls Reset. Reset empties those collections in place and returns every scalar field to its
 * default, so one instance can be reused from pass to pass.
 */
using System;
using System.Collections;
using Xceed.Utils.Diagnostics; 
using System.Drawing; 
using System.Drawing.Printing;

namespace Xceed.Reporting.Paper.Render
{
  internal class Environment
	{
		#region Public Fields

    public bool               Cancel;
    public bool               SimulatingRender;
    public bool               ResolvingAspects;
    
    public Graphics           MeasurementGraphics;
    
    public Graphics           Graphics;

    public Rectangle          MarginBounds;
    public Rectangle          PageBounds;
    public PageSettings       PageSettings;

    public ReportRenderer     ReportRenderer;
    public PageRenderer       PageRenderer;

    public int                PageNumber;

  	public RendererCollection                 ParentList;
  	public RendererCollection                 InconclusiveRenderers;
  	public SpanningLayoutableRendererCollection SpanningList;
    public SpanningLayoutableRendererCollection SecondarySpanningList;
  	public ArrayList                          SpanningRootList;
    public ArrayList                          RemovedSpanningRootRenderers;
  	public ArrayList                          SpanningBorderRendererGroups;
    public SpanningLayoutableRendererCollection SpannedList;

    public Axis               SpanningDirection;

    public RendererFactory        RendererFactory;
    public RendererDictionary     RendererDictionary;

		#endregion
		
		#region Constructor
    
    public Environment()
		{
      Initialize( null, null );
		}

    public Environment( RendererFactory factory )
		{
      Initialize( factory, null );
		}

    /// <summary>
    /// Only the factory and dictionary are taken from the source, and they are the same objects,
    /// not copies. Initialize then calls Reset, which calls Clear on them, so building a copy also
    /// clears the factory and dictionary that the source environment still holds.
    /// </summary>
    public Environment( Environment environment )
    {
      Initialize( environment.RendererFactory, environment.RendererDictionary );
    }

    /// <summary>
    /// A null factory or dictionary is replaced by a new one bound to this environment. The
    /// collections must be created before Reset runs, because Reset calls Clear on each of them and
    /// would fail on a null reference.
    /// </summary>
    private void Initialize( RendererFactory factory, RendererDictionary dictionary )
    {
      if( factory == null )
      {
        factory = new RendererFactory( this );
      }

      if( dictionary == null )
      {
        dictionary = new RendererDictionary( this );
      }

      this.RendererFactory     = factory;
      this.RendererDictionary  = dictionary;

      this.ParentList = new RendererCollection();
      this.InconclusiveRenderers = new RendererCollection();
      this.SpanningList = new SpanningLayoutableRendererCollection();
      this.SpanningRootList = new ArrayList();
      this.RemovedSpanningRootRenderers = new ArrayList();
      this.SecondarySpanningList = new SpanningLayoutableRendererCollection();
      this.SpannedList = new SpanningLayoutableRendererCollection();
      this.SpanningBorderRendererGroups = new ArrayList();

      Reset();
    }

    #endregion
    
    #region Methods

    /// <summary>
    /// Collections are cleared rather than reallocated, so any code holding a reference to one of
    /// them sees it emptied instead of losing track of it.
    /// </summary>
    public virtual void Reset()
    {
      this.ReportRenderer    = null;
      this.PageRenderer      = null;

      this.PageNumber        = 0;
      
      this.MeasurementGraphics       = null;
      
      this.Graphics          = null;

      this.MarginBounds      = Rectangle.Empty;
      this.PageBounds        = Rectangle.Empty;
      this.PageSettings      = null;

      this.Cancel            = false;
      this.SimulatingRender  = false;
      this.ResolvingAspects  = false;

      this.RendererFactory.Clear();
      this.RendererDictionary.Clear();
      this.ParentList.Clear();
      this.InconclusiveRenderers.Clear();
      this.SpanningList.Clear();
      this.SecondarySpanningList.Clear();
      this.SpanningRootList.Clear();
      this.RemovedSpanningRootRenderers.Clear();
      this.SpannedList.Clear();
      
      this.SpanningBorderRendererGroups.Clear();

      this.SpanningDirection = Axis.None;
    }
    
    /// <summary>
    /// The checks need both dimensions at int.MaxValue; for an int, &gt;= can only hold by
    /// equality. For example, a width of int.MaxValue with a height of 1100 is not infinite.
    /// </summary>
    public bool IsCurrentPageInfinite()
    {
      // Make sure to check for both (because some Shared Source report renderers will only check one).
      return (    ( this.PageBounds.Width  >= int.MaxValue )
               && ( this.PageBounds.Height >= int.MaxValue ) );
    }
    
    /// <summary>
    /// A page counts as spanned as soon as SpannedList holds at least one renderer.
    /// </summary>
    public bool IsCurrentPageSpanned()
    {
      return !this.SpannedList.IsEmpty;
    }
    
    #endregion
  }
}
