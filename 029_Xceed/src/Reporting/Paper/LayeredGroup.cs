namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// LayeredGroup is an implementation of Group that lays out its elements by
	/// layering them on top of a virtual 'stack'.
	/// </summary>
	[DefaultRenderer( typeof( Xceed.Reporting.Paper.Render.GroupRenderer ) )]
	internal class LayeredGroup : Group
	{
		#region Public Section

		/// <summary>
		/// Create a LayeredGroup with no intialization.
		/// </summary>
		public LayeredGroup() : base( Layouters.LayeredLayouter )
		{
			// Elements are stacked by the shared LayeredLayouter rather than placed side by side.
			return;
		}

        /// <summary>
        /// Create a LayeredGroup with the elements given.
		/// </summary>
		public LayeredGroup( params Element[] elements ) : base( Layouters.LayeredLayouter, elements )
		{
			// The elements passed in are handed straight to Group, in the order given.
			return;
		}

		#endregion
	}
}
