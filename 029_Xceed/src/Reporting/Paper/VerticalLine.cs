using System.Drawing;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// VerticalLine is a Line instance prepared to draw a vertical line
	/// between elements.
	/// </summary>
	internal class VerticalLine : Line
	{
        /// <summary>
        /// VerticalLine creates a new VerticalLine instance with
        /// default properties.
        /// </summary>
		public VerticalLine() : base( true )
		{
			// The orientation is fixed as vertical through the true argument to Line.
			return;
		}

        /// <summary>
        /// VerticalLine creates a new VerticalLine instance with
        /// the given line color.
        /// </summary>
		public VerticalLine( Color color ) : base( true, color )
		{
			return;
		}

        /// <summary>
        /// VerticalLine creates a new VerticalLine instance with
        /// the given line color and pen width.
        /// </summary>
		public VerticalLine( Color color, float penWidth ) : base( true, color, penWidth  )
		{
			// penWidth is passed through unchanged to the Pen constructor.
			return;
		}

        /// <summary>
        /// VerticalLine creates a new VerticalLine instance with
        /// the given line properties.
        /// </summary>
        public VerticalLine( Pen pen ) : base( true, pen )
		{
			return;
		}
	}
}
