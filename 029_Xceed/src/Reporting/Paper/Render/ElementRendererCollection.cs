/*
 * A typed list of ElementRenderer objects on CollectionBase that silently skips null arguments to
 * Add, Remove and Insert. Callers reach it through ElementSet, which exposes it as its renderer
 * source list.
 */
using System;
using System.Collections;

using Xceed.Reporting.Paper;

namespace Xceed.Reporting.Paper.Render
{
	internal class ElementRendererCollection : CollectionBase
	{
		#region Properties

		public bool IsEmpty
		{
			get { return ( Count <= 0 ); }
		}

		#endregion

		#region Methods

		public bool Contains( ElementRenderer item )
		{
			return List.Contains( item );
		}

		public int Add( ElementRenderer renderer )
		{
			// The -1 default is what a null renderer returns, because nothing is added; otherwise
			// this is the index the new item got.
			int returnvalue = -1;
			if( renderer != null )
				returnvalue = List.Add( renderer );

			return returnvalue;
		}

		public void Remove( ElementRenderer renderer )
		{
			if( renderer != null )
				List.Remove( renderer );
		}

		public void Insert( int index, ElementRenderer renderer )
		{
			if( renderer != null )
				List.Insert( index, renderer );
		}

		#endregion

		#region Indexers

		public ElementRenderer this[int index]
		{
			get
			{
				return (ElementRenderer)List[index];
			}

			set
			{
				List[index] = value;
			}
		}

		#endregion
	}
}
