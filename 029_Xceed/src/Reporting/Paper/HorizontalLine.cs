using System.Drawing;


namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// HorizontalLine is a Line instance prepared to draw a horizontal
	/// line between elements.
	/// </summary>

	internal class HorizontalLine : Line
	{
		/// <summary>
		/// HorizontalLine creates a new HorizontalLine instance with
		/// default properties.
		/// </summary>
		public HorizontalLine() : base( false )
		{
			// The orientation is fixed as horizontal through the false argument; only the pen
			// varies across these constructors.
			return;
		}

		/// <summary>
		/// HorizontalLine creates a new HorizontalLine instance with
		/// the given line properties.
		/// </summary>
		public HorizontalLine( Color color ) : base( false, color )
		{
			return;
		}

		/// <summary>
		/// penWidth is passed through unchanged to the Pen constructor.
		/// </summary>
		public HorizontalLine( Color color, float penWidth ) : base( false, color, penWidth )
		{
			return;
		}

		public HorizontalLine( Pen pen ) : base( false, pen )
		{
			return;
		}
	}
}
