using System.ComponentModel;

using System.Drawing;



namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// MultiLineLabel is a variation on Label that renders in such a way that
	/// the entire text is always rendered, regardless of it being clipped by
	/// the element's boundaries.
	/// </summary>
	[DefaultRenderer( typeof( Xceed.Reporting.Paper.Render.MultiLineLabelRenderer ) )]
	[DefaultProperty( "Text" )]
	internal class MultiLineLabel : Label
	{
		#region Public Section

		/// <summary>
		/// MultiLineLabel creates a new Label instance with default properties.
		/// </summary>
		public MultiLineLabel()
		{
			// The base Label constructor has already run, so all Label defaults are in place
			// before this runs.
			Initialize();
		}

		public MultiLineLabel( string text ) : base( text )
		{
			Initialize();
		}

		public MultiLineLabel( string text, FontStyle style ) : base( text, style )
		{
			Initialize();
		}

		public MultiLineLabel( string text, float size, FontStyle style ) : base( text, size, style )
		{
			Initialize();
		}

		public MultiLineLabel( string text, Font font, double width ) : base( text, font, width )
		{
			Initialize();
		}

		public MultiLineLabel( string text, params Border[] borders ) : base( text, borders )
		{
			Initialize();
		}

		public MultiLineLabel( StringExpression textExpression ) : base( textExpression )
		{
			Initialize();
		}

		public MultiLineLabel( StringExpression textExpression, params Border[] borders ) : base( textExpression, borders )
		{
			Initialize();
		}

		#endregion

		#region Private Section

		/// <summary>
		/// This sets nothing; all differences from Label come from the MultiLineLabelRenderer named
		/// in the attribute. Not every Label constructor has a MultiLineLabel counterpart.
		/// </summary>
		private void Initialize()
		{
			return;
		}

		#endregion
	}
}
