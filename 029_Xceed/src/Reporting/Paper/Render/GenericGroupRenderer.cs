/*
 * A group renderer that adds layout, result storage, border support and layout-event forwarding to
 * a RendererSet. It relies on a layoutable whose Area is a GroupArea. On construction that area's
 * Layoutables is pointed at RenderingRendererList, so the area lays out whatever this set places
 * in its rendering list. Layout calls and results pass straight through to that layoutable. Layout
 * events from AreaResults and GroupAreaResults arrive through explicit interface methods. Those
 * methods forward to protected virtual handlers, which report to Engine with this renderer as the
 * source. Border data is kept in a per-instance property table under static keys rather than in
 * dedicated fields.
 */
using System;
using System.Collections;

using Xceed.Utils.Collections;

namespace Xceed.Reporting.Paper.Render
{
	internal class GenericGroupRenderer : RendererSet, IGroup, IRepeatWithRenderer, ILayoutableRenderer,
		IRenderer, ILayoutable, IRendererResults, IBorderMainRenderer,
		AreaResults.IInadequateSizeLimitsPosted, AreaResults.ICutOff, GroupAreaResults.IKeepTogetherFailed,
		GroupAreaResults.IPartialChildrenSizeLimitsPosted
	{
		#region Constructors

		/// <summary>
		/// Constructors without a layoutable build a GenericReportingGroupLayoutable over
		/// GroupAreaResultsNonCopying; the others use the caller's layoutable.
		/// </summary>
		public GenericGroupRenderer()
		{
			this.Initialize( new GenericReportingGroupLayoutable( new GroupAreaResultsNonCopying() ), null );
		}

		public GenericGroupRenderer( params ILayoutableRenderer[] items )
		{
			this.Initialize( new GenericReportingGroupLayoutable( new GroupAreaResultsNonCopying() ), items );
		}

		public GenericGroupRenderer( ILayoutable layoutable, params ILayoutableRenderer[] items )
		{
			this.Initialize( layoutable, items );
		}

		public GenericGroupRenderer( IList renderingRendererList )
			: base( renderingRendererList )
		{
			this.Initialize( new GenericReportingGroupLayoutable( new GroupAreaResultsNonCopying() ), null );
		}

		public GenericGroupRenderer( ILayoutable layoutable, ICollection items )
		{
			this.Initialize( layoutable, items );
		}

		public GenericGroupRenderer( ILayoutable layoutable, IList renderingRendererList )
			: base( renderingRendererList )
		{
			this.Initialize( layoutable, null );
		}

		/// <summary>
		/// Throws ArgumentNullException for a null layoutable and ArgumentException when its Area
		/// is not a GroupArea. The property table is created before these checks complete, so the
		/// border properties work on any constructed instance.
		/// </summary>
		private void Initialize( ILayoutable layoutable, ICollection items )
		{
			if( layoutable == null )
				throw new ArgumentNullException();

			this.PropertyTable = new LightHashtable();

			GroupArea groupArea = layoutable.Area as GroupArea;
			if( groupArea == null )
				throw new ArgumentException();

			// Shares the rendering list by reference, so the area sees children added later
			// without being re-assigned.
			groupArea.Layoutables = this.RenderingRendererList;
			this.LayoutableInternal = layoutable;

			if( items != null )
				this.Renderers.AddRange( items );

			// Defaults: unnamed, visible, and a group with no children still counts as a success.
			this.Name = null;
			this.ProceedOnEmptyChildList = true;
			this.Visible = true;
		}

		#endregion

		#region SetupRender Members

		public override bool SetupRender( Environment environment )
		{
			// An empty group makes the base setup fail, but ProceedOnEmptyChildList can override
			// that. For example, with no renderers the base returns false, the count is 0, and the
			// default true is returned. A group that has children and fails keeps false.
			bool returnValue = base.SetupRender( environment );
			if( !returnValue && this.RendererList.Count <= 0 )
				returnValue = this.ProceedOnEmptyChildList;

			return returnValue;
		}

		#endregion

		#region PrepareRender Members

		public override bool PrepareRender( Environment environment )
		{
			bool returnValue;
			// An invisible group returns false without calling the base PrepareRender at all.
			if( returnValue = this.Visible )
			{
				returnValue = base.PrepareRender( environment );
				// Unlike SetupRender, emptiness is judged on RenderingRendererList, the list the
				// group area lays out.
				if( !returnValue && this.RenderingRendererList.Count <= 0 )
					returnValue = this.ProceedOnEmptyChildList;
			}

			return returnValue;
		}

		#endregion

		#region ILayoutable Members

		/// <summary>
		/// Layout is delegated entirely to the wrapped layoutable.
		/// </summary>
		public void GetMinMax( MinMax minmax, MinMax constraints, LayoutableCollection parentList, object context )
		{
			this.LayoutableInternal.GetMinMax( minmax, constraints, parentList, context );
		}

		public Area Area
		{
			get
			{
				return this.LayoutableInternal.Area;
			}
		}

		#endregion

		#region IRendererResults Members

		public AreaResults Results
		{
			get
			{
				return this.LayoutableInternal.Results;
			}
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

		#region IBorderMainRenderer Members

		// Store the element renderers needed to render the border
		public IList BorderElementRenderers
		{
			get
			{
				// Created lazily on first read and stored back, so every later read returns the
				// same list instance.
				IList returnValue = (IList)this.PropertyTable[BorderElementRenderersPropertyKey];
				if( returnValue == null )
				{
					returnValue = new ArrayList();
					this.PropertyTable[BorderElementRenderersPropertyKey] = returnValue;
				}

				return returnValue;
			}
		}

		// We store a reference to our BorderRootRenderer in case our parent need it in
		// PrepareRender (for HeaderRenderer for example)
		public BorderRootRenderer BorderRootRenderer
		{
			get
			{
				// Stored in the same property table as the border list, with no cast check beyond
				// the one on read.
				BorderRootRenderer returnValue = (BorderRootRenderer)this.PropertyTable[BorderRootRendererPropertyKey];
				return returnValue;
			}

			set
			{
				this.PropertyTable[BorderRootRendererPropertyKey] = value;
			}
		}

		#endregion

		#region IGroup Members

		IList IGroup.Items
		{
			get
			{
				// Exposes Renderers, the list filled from the constructor items, not the rendering
				// list.
				return this.Renderers;
			}
		}

		void AreaResults.IInadequateSizeLimitsPosted.OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
		{
			// Each explicit interface method forwards to a protected virtual handler so that
			// subclasses can override the reaction.
			this.OnInadequateSizeLimitsPosted( sender, eventArgs );
		}

		protected virtual void OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
		{
			this.Engine.OnInadequateSizeLimitsPosted( this, sender, eventArgs );
		}

		void AreaResults.ICutOff.OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
		{
			this.OnCutOff( sender, eventArgs );
		}

		protected virtual void OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
		{
			// The engine is notified before the children.
			this.Engine.OnCutOffFromPage( this, sender, eventArgs );

			// Pass the event to our children
			AreaResults.ICutOff iCutOff;
			// Only children implementing ICutOff are notified, each with its own Results. The same
			// eventArgs object is reused, so after the loop its Layoutable names the last such
			// child.
			foreach( ILayoutableRenderer layoutable in this.RenderingRendererList )
			{
				if( ( iCutOff = layoutable as AreaResults.ICutOff ) != null )
				{
					eventArgs.Layoutable = layoutable;
					iCutOff.OnCutOff( layoutable.Results, eventArgs );
				}
			}
		}

		void GroupAreaResults.IPartialChildrenSizeLimitsPosted.OnPartialChildrenSizeLimitsPosted( GroupAreaResults sender, ChildrenSizeLimitsPostedEventArgs eventArgs )
		{
			this.OnPartialChildrenSizeLimitsPosted( sender, eventArgs );
		}

		protected virtual void OnPartialChildrenSizeLimitsPosted( GroupAreaResults sender, ChildrenSizeLimitsPostedEventArgs eventArgs )
		{
			this.Engine.OnPartialChildrenSizeLimitsPosted( this, sender, eventArgs );
		}

		void GroupAreaResults.IKeepTogetherFailed.OnKeepTogetherFailed( GroupAreaResults sender, KeepTogetherEventArgs eventArgs )
		{
			this.OnKeepTogetherFailed( sender, eventArgs );
		}

		protected virtual void OnKeepTogetherFailed( GroupAreaResults sender, KeepTogetherEventArgs eventArgs )
		{
			this.Engine.OnKeepTogetherFailed( this, sender, eventArgs );
		}

		#endregion

		#region IRepeatWith Members

		public IRepeatWithRenderer RepeatWith
		{
			get
			{
				return this.m_repeatWith;
			}

			set
			{
				this.m_repeatWith = value;
			}
		}

		#endregion

		#region IGroupRenderer Members

		public GroupArea GroupArea
		{
			get
			{
				// Uses a cast that gives null when the type does not match. Initialize has already
				// checked that Area is a GroupArea; Results has had no such check, so
				// GroupAreaResults can be null.
				return this.LayoutableInternal.Area as GroupArea;
			}
		}

		public GroupAreaResults GroupAreaResults
		{
			get
			{
				return this.LayoutableInternal.Results as GroupAreaResults;
			}
		}

		public ILayoutable Layoutable
		{
			get
			{
				return this.LayoutableInternal;
			}
		}

		#endregion

		#region Protected Variables

		/// <summary>
		/// Plain storage behind the IRendererResults properties; this class reads none of it.
		/// </summary>
		protected BooleanObject m_setupRenderResult;
		protected BooleanObject m_prepareRenderResult;
		protected BooleanObject m_renderResult;
		protected bool m_exportResult;
		protected BooleanObject m_endRenderResult;
		protected bool m_endRenderResultInconclusive;
		protected IRepeatWithRenderer m_repeatWith;

		#endregion

		#region Public Variables

		public bool Visible;
		/// <summary>
		/// Set once in Initialize and never null afterwards; every layout and result member reads
		/// through it.
		/// </summary>
		protected ILayoutable LayoutableInternal;
		/// <summary>
		/// Consulted by SetupRender and PrepareRender only when the base fails on an empty list.
		/// </summary>
		public bool ProceedOnEmptyChildList;
		public string Name;

		#endregion

		#region IBorderMainRenderer Members

		/// <summary>
		/// Fresh object instances serve as keys that cannot collide with other entries. They are
		/// shared by all instances, but the values live in each instance's own PropertyTable.
		/// </summary>
		private static readonly object BorderElementRenderersPropertyKey = new object();
		private static readonly object BorderRootRendererPropertyKey = new object();
		protected IDictionary PropertyTable;

		#endregion
	}
}
