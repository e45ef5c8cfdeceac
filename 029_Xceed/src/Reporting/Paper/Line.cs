using System.ComponentModel;
using System.Drawing;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// Line is an element that is used to draw a line on a Section.
	/// </summary>
	/// <threadsafety static="false" instance="false"></threadsafety>
	[DefaultRenderer( typeof( Xceed.Reporting.Paper.Render.LineRenderer ) )]
	internal class Line : BorderElement
	{
		#region Public Section

		/// <summary>
		/// Line creates a new Line instance with default line properties.
		/// </summary>
		/// 
		public Line() : base( false )
		{
			// Passing false to the base constructor makes this a horizontal line.
			this.Initialize( null );
			return;
		}

		/// <summary>
		/// Line creates a new Line instance with the given orientation and default line
		/// properties.
		/// </summary>
		/// <param name="vertical"></param>
		public Line( bool vertical ) : base( vertical )
		{
			this.Initialize( null );
			return;
		}

		/// <summary>
		/// Line creates a new Line instance with the given orientation and line
		/// properties.
		/// </summary>
		/// <param name="vertical"></param>
		/// <param name="color"></param>
		public Line( bool vertical, Color color ) : base( vertical )
		{
			// The new Pen is owned by this element; Dispose here does not release it.
			this.Initialize( new Pen( color ) );
			return;
		}

		/// <summary>
		/// Line creates a new Line instance with the given orientation and line
		/// properties.
		/// </summary>
		/// <param name="vertical"></param>
		/// <param name="color"></param>
		/// <param name="penWidth"></param>
		public Line( bool vertical, Color color, float penWidth ) : base( vertical )
		{
			this.Initialize( new Pen( color, penWidth ) );
			return;
		}


		/// <summary>
		/// Line creates a new Line instance with the given orientation and line
		/// properties.
		/// </summary>
		/// <param name="vertical"></param>
		/// <param name="pen"></param>
		public Line( bool vertical, Pen pen ) : base( vertical )
		{
			this.Initialize( pen );
			return;
		}

		#endregion

		#region Private Section

		/// <summary>
		/// Initialize sets the pen of this Line instance, using a black pen when
		/// none is given.
		/// </summary>
		private void Initialize( Pen pen )
		{
			if ( pen == null )
			{
				// Each line gets its own black pen of the default width, 1.
				pen = new Pen( Color.Black );
			}

			PenInternal = pen;
			// The schedule starts as EveryPage, even though the DefaultValue attribute on
			// PenExpressionSchedule says OnSetup.
			PenExpressionInternal = null;
			PenExpressionScheduleInternal = ExpressionSchedule.EveryPage;

			return;
		}

		// Protected

		/// <summary>
		/// Dispose deallocates this Line.
		/// </summary>
		protected override void Dispose( bool disposeManagedResources )
		{
			base.Dispose( disposeManagedResources );
			return;
		}

		/// <summary>
		/// Pen is the pen used to draw the line.
		/// </summary>
		/// <remarks>
		/// If no pen is specified, use the default.
		/// </remarks>
		[System.ComponentModel.DefaultValue( typeof( Color ), "System.Drawing.Color.Black" )]
		public Pen Pen
		{
			get
			{
				return PenInternal;
			}
			set
			{
				PenInternal = value;
			}
		}

		/// <summary>
		/// PenExpression is an expression that resolves to the pen used to draw the line.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public PenExpression PenExpression
		{
			get
			{
				return PenExpressionInternal;
			}
			set
			{
				PenExpressionInternal = value;
			}
		}

		/// <summary>
		/// PenExpressionSchedule indicates when the value of PenExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.OnSetup )]
		public ExpressionSchedule PenExpressionSchedule
		{
			get
			{
				return PenExpressionScheduleInternal;
			}
			set
			{
				PenExpressionScheduleInternal = value;
			}
		}

		#endregion

		#region Protected Section

		protected Pen PenInternal;
		protected PenExpression PenExpressionInternal;
		protected ExpressionSchedule PenExpressionScheduleInternal ;

		#endregion
	}
}
