/*
 * Turns paper Element objects into renderers for the shared set-rendering pipeline. Each element
 * is kept in m_paperElements. Renderers for those elements come from the environment's
 * RendererFactory and go into m_elements, which the base class reaches through SourceList.
 * Elements can be handed over in bulk and turned into renderers by SetupRender. They can also be
 * added one at a time through the Add methods, which create the renderer at once and pass it to
 * the base stage method. CleanupRender empties the renderer list but keeps the paper elements.
 */
using System;
using System.Collections;

namespace Xceed.Reporting.Paper.Render
{
	internal class ElementSet : ElementSetBase
	{
		#region Constructors

		/// <summary>
		/// Both constructors start with empty element and renderer lists; the second also hands the
		/// rendering list to the base.
		/// </summary>
		public ElementSet()
		{
			// Set the instance fields
			this.m_paperElements = new ElementCollection();
			this.m_elements = new ElementRendererCollection();
		}

		public ElementSet( RendererCollection renderingRendererList )
			: base( renderingRendererList )
		{
			// Set the instance fields
			this.m_paperElements = new ElementCollection();
			this.m_elements = new ElementRendererCollection();
		}

		#endregion

		#region SetupRender Members

		/// <summary>
		/// Builds one renderer per stored paper element and appends it to SourceList before the
		/// base setup runs. Elements for which the factory returns null are skipped. For example,
		/// three elements with one unsupported leave two renderers.
		/// </summary>
		public override bool SetupRender( Environment environment )
		{
			ILayoutableRenderer renderer;
			RendererFactory rendererFactory;
			IList sourceList = this.SourceList;

			rendererFactory = environment.RendererFactory;
			foreach( Element element in this.m_paperElements )
			{
				if( ( renderer = rendererFactory.CreateElementRenderer( element ) ) != null )
					sourceList.Add( renderer );
			}

			return base.SetupRender( environment );
		}

		#endregion

		#region RenderCleanup

		public override void CleanupRender( Environment environment )
		{
			// The base cleanup runs first, while the renderers are still listed. SetupRender only
			// appends, so clearing here keeps a later run from also holding renderers built by an
			// earlier one.
			base.CleanupRender( environment );
			this.m_elements.Clear();
		}

		#endregion

		#region Add Methods

		/// <summary>
		/// Records the element even when the factory yields no renderer. The result is false in
		/// that case, and otherwise whatever the base stage method returns.
		/// </summary>
		public bool AddUpToPrepareRenderStage( Element element, Environment environment )
		{
			this.m_paperElements.Add( element );
			bool returnValue;
			IRenderer renderer;

			RendererFactory rendererFactory = environment.RendererFactory;
			ILayoutableRenderer elementRenderer = rendererFactory.CreateElementRenderer( element );
			if( returnValue = ( ( renderer = elementRenderer ) != null ) )
			{
				returnValue = base.AddUpToPrepareRenderStage( renderer, environment );
			}

			return returnValue;
		}

		/// <summary>
		/// Same sequence as AddUpToPrepareRenderStage, but the renderer is taken on to the render
		/// stage through the base.
		/// </summary>
		public bool AddUpToRenderStage( Element element, Environment environment )
		{
			this.m_paperElements.Add( element );
			bool returnValue;
			IRenderer renderer;

			RendererFactory rendererFactory = environment.RendererFactory;
			ILayoutableRenderer elementRenderer = rendererFactory.CreateElementRenderer( element );
			if( returnValue = ( ( renderer = elementRenderer ) != null ) )
			{
				returnValue = base.AddUpToRenderStage( renderer, environment );
			}

			return returnValue;
		}

		#endregion

		#region Properties

		/// <summary>
		/// Overridden so that the base class's source list is this set's ElementRendererCollection.
		/// </summary>
		public override IList SourceList
		{
			get { return this.m_elements; }
		}

		public ElementCollection PaperElements
		{
			get { return this.m_paperElements; }

			set { this.m_paperElements = value; }
		}

		public ElementRendererCollection Elements
		{
			get { return this.m_elements; }

			set { this.m_elements = value; }
		}

		#endregion

		#region Instance Fields

		protected ElementCollection m_paperElements;
		protected ElementRendererCollection m_elements;

		#endregion
	}
}
