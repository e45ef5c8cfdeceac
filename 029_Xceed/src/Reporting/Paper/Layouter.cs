/*
 * Drives a two-pass layout: a layouter first works out a layoutable's minimum, maximum and default
 * sizes (AskMinMax) and then places it inside bounds (Layout). The static AutoLayout methods take
 * the layouter from root.Area.Layouter and run both passes in that order, skipping the second when
 * the first returns false. Each public AskMinMax and Layout overload creates a fresh, empty parent
 * list and funnels into one abstract method that derived layouters implement, passing along values
 * stored in layoutable.Results. Layouters holds one shared instance per kind of layouter and maps
 * an Axis to one. Limits defines the sentinel values (NaN for missing, infinity or the double
 * extremes for unbounded) and the checks that interpret them.
 */
using System;

using Xceed.Utils.Math;


namespace Xceed.Reporting.Paper
{
	#region Layouter [abstract class]
	/// <summary>
	/// Base for the strategies that measure and place an ILayoutable; derived classes supply the
	/// measuring overload, the placing overload and ToAxis.
	/// </summary>
	abstract class Layouter : IComparable
	{
		#region Static methods

		/// <summary>
		/// Lays root out at the origin, sized by its own default size.
		/// </summary>
		public static bool AutoLayout( object context, ILayoutable root )
		{
			return AutoLayout( context, root, PointD.Empty );
		}


		/// <summary>
		/// Measures root with InvalidMinMax as the constraint, then places it at location with
		/// exactly its default size, read from root.Results.MinMax after the measuring pass; if
		/// measuring returns false, Layout is never called and false is returned.
		/// </summary>
		public static bool AutoLayout( object context, ILayoutable root, PointD location )
		{
			bool isValid;

			Layouter layouter = root.Area.Layouter;

			isValid = layouter.AskMinMax( context, root );
			if( isValid )
			{
				SizeD defaultSize = root.Results.MinMax.DefaultSize;
				RectangleD bounds = new RectangleD( location, defaultSize );
				isValid = layouter.Layout( context, root, bounds );
			}

			return isValid;
		}


		/// <summary>
		/// Float variant: builds a bounds rectangle at (0, 0) and converts it to RectangleD before
		/// using the bounds overload.
		/// </summary>
		public static bool AutoLayout( object context, ILayoutable root, float physicalWidth, float physicalHeight )
		{
			System.Drawing.RectangleF bounds = new System.Drawing.RectangleF( 0, 0, physicalWidth, physicalHeight );
			return AutoLayout( context, root, (RectangleD)bounds );
		}


		public static bool AutoLayout( object context, ILayoutable root, SizeD physicalSize )
		{
			RectangleD bounds = new RectangleD( PointD.Empty, physicalSize );
			return AutoLayout( context, root, bounds );
		}


		/// <summary>
		/// Measures root with the bounds' size as the maximum constraint, then hands the given
		/// rectangle, not the default size, to Layout; the second pass runs only if the first
		/// returned true.
		/// </summary>
		public static bool AutoLayout( object context, ILayoutable root, RectangleD physicalBounds )
		{
			bool isValid;

			Layouter layouter = root.Area.Layouter;

			isValid = layouter.AskMinMax( context, root, physicalBounds.Size );
			if( isValid )
				isValid = layouter.Layout( context, root, physicalBounds );

			return isValid;
		}
		#endregion Static methods

		#region AskMinMax methods (wrappers)

		/// <summary>
		/// Callback method called by parent to retrieve a layoutable's minmax
		/// </summary>
		/// <param name="layoutable">Requests the minmax size of this layoutable object.</param>
		/// <returns>true if the minmax is valid (requested previously), false otherwise.</returns>
		public bool AskMinMax( object context, ILayoutable layoutable )
		{
			SizeD neededSpace;
			LayoutableCollection parents = new LayoutableCollection();

			// InvalidMinMax is converted to SizeLimits and passed as the constraint.
			return AskMinMax( context, layoutable, (SizeLimits)Limits.InvalidMinMax, parents, out neededSpace );
		}


		/// <summary>
		/// Callback method called by parent to retrieve a layoutable's minmax
		/// </summary>
		/// <param name="layoutable">Requests the minmax size of this layoutable object.</param>
		/// <param name="constraints">Imposes a constraint MinMax, for instance a WindowView asking
		/// to the DocumentViewer to the DocumentView's minmax ensuring 
		/// that it will at least be able to render one page</param>
		/// <returns>true if the minmax is valid (requested previously), false otherwise.</returns>
		public bool AskMinMax( object context, ILayoutable layoutable, SizeLimits constraints )
		{
			SizeD neededSpace;
			LayoutableCollection parents = new LayoutableCollection();

			return AskMinMax( context, layoutable, constraints, parents, out neededSpace );
		}


		/// <summary>
		/// Context-free overload: passes null as context and NoConstraints (built from EmptySize,
		/// MaxSize and InvalidSize) as constraints.
		/// </summary>
		public bool AskMinMax( ILayoutable layoutable )
		{
			SizeD neededSpace;
			LayoutableCollection parents = new LayoutableCollection();

			return AskMinMax( null, layoutable, (SizeLimits)Limits.NoConstraints, parents, out neededSpace );
		}


		public bool AskMinMax( ILayoutable layoutable, SizeLimits constraints )
		{
			SizeD neededSpace;
			LayoutableCollection parents = new LayoutableCollection();

			return AskMinMax( null, layoutable, constraints, parents, out neededSpace );
		}

		public bool AskMinMax( object context, ILayoutable layoutable, SizeLimits constraints, out SizeD neededSpace )
		{
			LayoutableCollection parents = new LayoutableCollection();
			return AskMinMax( context, layoutable, constraints, parents, out neededSpace );
		}

		/// <summary>
		/// Only the middle component of the constraint comes from maxSizeConstraint; the other two
		/// are InvalidSize (NaN). AutoLayout uses this to cap the measuring pass at the physical
		/// bounds' size.
		/// </summary>
		public bool AskMinMax( object context, ILayoutable layoutable, SizeD maxSizeConstraint )
		{
			SizeD neededSpace;
			SizeLimits constraints = new SizeLimits( Limits.InvalidSize, maxSizeConstraint, Limits.InvalidSize );
			LayoutableCollection parents = new LayoutableCollection();

			return AskMinMax( context, layoutable, constraints, parents, out neededSpace );
		}

		public bool AskMinMax( object context, ILayoutable layoutable, SizeD maxSizeConstraint, out SizeD neededSpace )
		{
			SizeLimits constraints = new SizeLimits( Limits.InvalidSize, maxSizeConstraint, Limits.InvalidSize );
			LayoutableCollection parents = new LayoutableCollection();

			return AskMinMax( context, layoutable, constraints, parents, out neededSpace );
		}
		#endregion AskMinMax methods (wrappers)

		#region AskMinMax methods

		/// <summary>
		/// Every public AskMinMax overload ends here; it adds the layoutable's stored
		/// Results.SizeLimits to the caller's constraints, so the derived layouter receives both.
		/// </summary>
		public bool AskMinMax( object context, ILayoutable layoutable, SizeLimits constraints, LayoutableCollection parentList, out SizeD neededSpace )
		{
			SizeLimits areaSizeLimits = layoutable.Results.SizeLimits;

			return AskMinMax( context, layoutable, areaSizeLimits, constraints, parentList, out neededSpace );
		}

		/// <summary>
		/// Derived layouters compute the minmax here; the bool result is what AutoLayout uses to
		/// decide whether to run Layout.
		/// </summary>
		protected abstract bool AskMinMax( object context, ILayoutable layoutable, SizeLimits areaSizeLimits, SizeLimits constraints, LayoutableCollection parentList, out SizeD neededSpace );
		#endregion AskMinMax methods

		#region AskAspectRatio methods

		/// <summary>
		/// Same path as the five-argument AskMinMax, but the constraint is a SizeLimits built from
		/// the single physicalSize value and the caller receives neededSpace.
		/// </summary>
		public bool AskAspectSizeLimits( object context, ILayoutable layoutable, SizeD physicalSize, out SizeD neededSpace )
		{
			LayoutableCollection parents = new LayoutableCollection();
			SizeLimits constraints = new SizeLimits( physicalSize );
			SizeLimits areaSizeLimits = layoutable.Results.SizeLimits;

			return AskMinMax( context, layoutable, areaSizeLimits, constraints, parents, out neededSpace );
		}
		#endregion AskAspectRatio methods

		#region Layout methods (wrappers)

		/// <summary>
		/// Places the layoutable in a rectangle of physicalSize anchored at PointD.Empty.
		/// </summary>
		public bool Layout( object context, ILayoutable layoutable, SizeD physicalSize )
		{
			LayoutableCollection parents = new LayoutableCollection();
			RectangleD physicalBounds = new RectangleD( PointD.Empty, physicalSize );

			return Layout( context, layoutable, parents, physicalBounds );
		}


		public bool Layout( object context, ILayoutable layoutable, RectangleD physicalBounds )
		{
			LayoutableCollection parents = new LayoutableCollection();

			return Layout( context, layoutable, parents, physicalBounds );
		}


		/// <summary>
		/// Without explicit bounds the layoutable gets Limits.MaxBounds: an invalid (NaN) position
		/// with the largest finite size.
		/// </summary>
		public bool Layout( object context, ILayoutable layoutable )
		{
			LayoutableCollection parents = new LayoutableCollection();
			RectangleD maxSize = Limits.MaxBounds;

			return Layout( context, layoutable, parents, maxSize );
		}


		/// <summary>
		/// Starts from MaxBounds and offsets it by location before placing.
		/// </summary>
		public bool Layout( object context, ILayoutable layoutable, PointD location )
		{
			LayoutableCollection parents = new LayoutableCollection();
			RectangleD maxSize = Limits.MaxBounds;
			maxSize.Offset( location );

			return Layout( context, layoutable, parents, maxSize );
		}


		public bool Layout( ILayoutable layoutable, RectangleD physicalBounds )
		{
			LayoutableCollection parents = new LayoutableCollection();

			return Layout( null, layoutable, parents, physicalBounds );
		}

		#endregion Layout methods (wrappers)

		#region Layout methods

		/// <summary>
		/// Every public Layout overload ends here; it reads the layoutable's Area and
		/// Results.MinMax and hands them to the derived layouter, discarding the final bounds it
		/// reports. AutoLayout runs AskMinMax first, so Results.MinMax is read after the measuring
		/// pass.
		/// </summary>
		public bool Layout( object context, ILayoutable layoutable, LayoutableCollection parentList, RectangleD physicalBounds )
		{
			Area area = layoutable.Area;
			MinMax minmax = layoutable.Results.MinMax;

			RectangleD bounds;
			return Layout( context, layoutable, area, minmax, parentList, physicalBounds, out bounds );
		}

		public abstract bool Layout( object context, ILayoutable layoutable, Area area, MinMax minmax, LayoutableCollection parentList, RectangleD physicalBounds, out RectangleD bounds );
		#endregion Layout methods

		#region Static methods

		/// <summary>
		/// Swaps Horizontal and Vertical; any other Axis value, such as Both or None, is returned
		/// unchanged.
		/// </summary>
		public static Axis InvertAxis( Axis axis )
		{
			if( axis == Axis.Horizontal )
				axis = Axis.Vertical;
			else if( axis == Axis.Vertical )
				axis = Axis.Horizontal;

			return axis;
		}
		#endregion Static methods

		#region IComparable Members

		/// <summary>
		/// Returns 0 only when Equals holds and -1 otherwise, never 1, so it serves as an equality
		/// test rather than an ordering.
		/// </summary>
		public virtual int CompareTo( Layouter layouter )
		{
			if( this.Equals( layouter ) )
				return 0;

			return -1;
		}

		/// <summary>
		/// Casts obj to Layouter, so an object of any other type throws InvalidCastException.
		/// </summary>
		int System.IComparable.CompareTo( object obj )
		{
			return CompareTo( (Layouter)obj );
		}

		#endregion
		
		/// <summary>
		/// Each layouter reports the Axis it stands for.
		/// </summary>
		public abstract Axis ToAxis();
	}
	#endregion Layouter [abstract class]

	#region Layouters [class]
	/// <summary>
	/// Shared layouter instances, created by static field initializers before first use; the
	/// private constructor keeps the class from being instantiated.
	/// </summary>
	class Layouters
	{
		#region Static initialization

		public static AreaLayouter AreaLayouter = new AreaLayouter();
		public static LayeredLayouter LayeredLayouter = new LayeredLayouter();
		public static HorizontalLayouter HorizontalLayouter = new HorizontalLayouter();
		public static VerticalLayouter VerticalLayouter = new VerticalLayouter();
		public static Horizontal2DLayouter Horizontal2DLayouter = new Horizontal2DLayouter();

		#endregion Static initialization

		#region Constructors

		private Layouters()
		{}

		#endregion Constructors

		#region Public static methods

		/// <summary>
		/// Maps Vertical, Horizontal, Both and None to the vertical, horizontal, layered and area
		/// layouters; any other Axis value returns null, and Horizontal2DLayouter is never returned
		/// here.
		/// </summary>
		public static Layouter FromAxis( Axis axis )
		{
			Layouter layouter = null;

			if( axis == Axis.Vertical )
				layouter = VerticalLayouter;
			else if( axis == Axis.Horizontal )
				layouter = HorizontalLayouter;
			else if( axis == Axis.Both )
				layouter = LayeredLayouter;
			else if( axis == Axis.None )
				layouter = AreaLayouter;

			return layouter;
		}


		#endregion Public static methods
	}
	#endregion Layouters [class]

	#region Limits [class]
	/// <summary>
	/// NaN marks a missing value, PositiveInfinity or the double extremes mark an unbounded one,
	/// and -1 marks an unlimited count or no page.
	/// </summary>
	class Limits
	{
		#region Public constants

		#region Validation methods

		#region Integers
		public const int			UnlimitedItems			= -1;
		public const int			InvalidPageNumber		= -1;


		/// <summary>
		/// Page numbers start at 0; InvalidPageNumber (-1) and any other negative number fail.
		/// </summary>
		public static bool IsPageNumberValid(int pageNumber)
		{
			return ( pageNumber >= 0 );
		}


		public static bool IsPageNumberInvalid(int pageNumber)
		{
			return ( pageNumber < 0 );
		}
		#endregion Integers
		#region Doubles
		/// <summary>
		/// Weights are valid from 0 up; InvalidWeight is NaN, which fails IsWeightValid because
		/// every comparison with NaN is false.
		/// </summary>
		public const double			DefaultWeight				= 100;
		public const double			MinWeight					= 0;
		public const double			MaxWeight					= Double.MaxValue;
		
		public const double			InvalidWeight				= Double.NaN;
		
		public const double			InvalidCoordinate			= Double.NaN;
		public const double			InvalidX					= Double.NaN;
		public const double			InvalidY					= Double.NaN;
		
		public const double			InvalidSizeComponent		= Double.NaN;
		public const double			InfiniteValue				= Double.PositiveInfinity;
		public const float			InfiniteValueF				= Single.PositiveInfinity;
		public const double			InfiniteSizeComponent		= Double.PositiveInfinity;
		public const float			InfiniteSizeComponentF		= Single.PositiveInfinity;
		public const double			MinSizeComponent			= Double.MinValue;
		public const double			MaxSizeComponent			= Double.MaxValue;


		public static bool IsWeightValid(double weight)
		{
			return ( weight >= 0 );
		}


		public static bool IsWeightInvalid(double weight)
		{
			return !IsWeightValid(weight);
		}


		/// <summary>
		/// Treats Double.MaxValue and Double.MinValue as infinite as well as real infinities, so
		/// MaxSize, MinSize, MaxWidth and MinHeight count as unbounded; NaN is not infinite here,
		/// so IsFinite(NaN) is true.
		/// </summary>
		public static bool IsInfinite(double value)
		{
			return (  ( Double.IsInfinity( value ) ) || ( value >= Double.MaxValue ) || ( value <= Double.MinValue ) );
		}


		public static bool IsFinite(double value)
		{
			return !IsInfinite(value);
		}


		/// <summary>
		/// Zero and positive infinity are valid sizes, negatives and NaN are not; the Invalid
		/// variants are written as !(value &gt;= 0) so that NaN is reported invalid, which a value
		/// &lt; 0 test would miss.
		/// </summary>
		public static bool IsSizeValid(double value)
		{
			return ( value >= 0 );
		}


		public static bool IsSizeValidAndPositive(double value)
		{
			return ( value > 0 );
		}


		public static bool IsSizeInvalid(double value)
		{
			return !( value >= 0 );
		}


		public static bool IsSizeInvalidOrZero(double value)
		{
			return !( value > 0 );
		}


		/// <summary>
		/// Double.Equals treats NaN as equal to NaN, unlike ==, so this detects exactly the NaN
		/// sentinel.
		/// </summary>
		public static bool IsInvalidSize(double value)
		{
			return ( value.Equals( Double.NaN ) );
		}

		#endregion Doubles
		#region Size (double pairs)

		/// <summary>
		/// Raises a negative width or height to 0 and returns the size; a NaN component stays NaN
		/// because Math.Max returns NaN when either argument is NaN.
		/// </summary>
		public static SizeD ClampToZero(SizeD size)
		{
			size.Width  = Math.Max(0, size.Width );
			size.Height = Math.Max(0, size.Height);

			return size;
		}

		public static bool IsSizeValid(SizeD size)
		{
			return ( size.Width >= 0 ) && ( size.Height >= 0 );
		}


		public static bool IsSizeInvalid(SizeD size)
		{
			return !( size.Width >= 0 ) || !( size.Height >= 0 );
		}


		public static bool IsSizeInvalidOrZero(SizeD size)
		{
			return ( IsSizeInvalidOrZero( size.Width ) || IsSizeInvalidOrZero( size.Height ) );
		}


		/// <summary>
		/// True when at least one component is finite, and IsSizeInfinite needs just one infinite
		/// component, so a size such as (10, +∞) passes both tests.
		/// </summary>
		public static bool IsSizeFinite(SizeD size)
		{
			return IsFinite( size.Width ) || IsFinite( size.Height );
		}


		public static bool IsSizeInfinite(SizeD size)
		{
			return IsInfinite( size.Width ) || IsInfinite( size.Height );
		}
		#endregion Size (double pairs)
		#region MinMax (Size triplets)


		/// <summary>
		/// Valid when all three sizes have non-negative, non-NaN components and the minimum and
		/// default sizes each have at least one finite component; the maximum may be unbounded.
		/// Example: EmptyMinMax (all zeros) passes, InfiniteMinMax fails because its minimum has no
		/// finite component, and InvalidMinMax fails on its NaN sizes.
		/// </summary>
		public static bool IsMinMaxValid( MinMax minmax )
		{
			return ( ( IsSizeValid(  minmax.  MinSize ) ) && ( IsSizeValid(  minmax.  MaxSize ) ) && ( IsSizeValid(  minmax.  DefaultSize ) ) &&
					 (                                         IsSizeFinite( minmax.  MinSize ) ) &&                                      ( IsSizeFinite( minmax.  DefaultSize ) ) );
		}


		public static bool IsMinMaxInvalid( MinMax minmax )
		{
			return !IsMinMaxValid( minmax );
		}
		#endregion MinMax (Size triplets)
		#region Position
		/// <summary>
		/// Any number except NaN, including infinities and negatives, is a valid coordinate; a
		/// point needs both X and Y valid.
		/// </summary>
		public static bool IsPositionValid(double value)
		{
			return ( ! value.Equals( Double.NaN ) );
		}


		public static bool IsPositionInvalid(double value)
		{
			return ( value.Equals( Double.NaN ) );
		}


		public static bool IsPositionValid( PointD position )
		{
			return IsPositionValid( position.X ) && IsPositionValid( position.Y );
		}


		public static bool IsPositionInvalid(PointD position)
		{
			return IsPositionInvalid( position.X ) || IsPositionInvalid( position.Y );
		}
		#endregion Position
		#region Rectangle
		/// <summary>
		/// Bounds need a non-NaN location and a non-negative size; every predefined rectangle below
		/// uses InvalidPosition, so each of them fails IsBoundsValid.
		/// </summary>
		public static bool IsBoundsValid(RectangleD bounds)
		{
			return ( IsPositionValid( bounds.Location ) && IsSizeValid( bounds.Size ) );
		}


		public static bool IsBoundsInvalid(RectangleD bounds)
		{
			return ( IsPositionInvalid( bounds.Location ) || IsSizeInvalid( bounds.Size ) );
		}
		#endregion Rectangle
		#endregion Validation methods

		#region Predefined values

		#region Doubles
		public const double			MinWidth					= Double.MinValue;
		public const double			MaxWidth					= Double.MaxValue;
		
		public const double			InvalidWidth				= Double.NaN;
		public const double			InfiniteWidth				= Double.PositiveInfinity;
		public const float			InfiniteWidthF				= Single.PositiveInfinity;
		
		public const double			MinHeight					= Double.MinValue;
		public const double			MaxHeight					= Double.MaxValue;
		
		public const double			InvalidHeight				= Double.NaN;
		public const double			InfiniteHeight				= Double.PositiveInfinity;
		public const float			InfiniteHeightF				= Single.PositiveInfinity;
		#endregion Doubles
		#region Layoutable.Results
		#region Size
		/// <summary>
		/// Reference sizes: NaN for invalid, +∞ for infinite, zero for empty, and the most negative
		/// and the largest finite doubles for MinSize and MaxSize.
		/// </summary>
		public static readonly SizeD							InvalidSize					= new SizeD(					InvalidWidth,		InvalidHeight);
		public static readonly SizeD							InfiniteSize				= new SizeD(					InfiniteWidth,		InfiniteHeight);
		public static readonly SizeD							EmptySize					= new SizeD(					0,					0);
		public static readonly SizeD							MinSize						= new SizeD(					MinWidth,			MinHeight);
		public static readonly SizeD							MaxSize						= new SizeD(					MaxWidth,			MaxHeight);
		#endregion Size
		#region MinMax
		/// <summary>
		/// The three Invalid triplets pair NaN sizes with an empty middle size; NoConstraints pairs
		/// EmptySize and MaxSize with an invalid third size.
		/// </summary>
		public static readonly MinMax.Struct					InvalidMinMax				=  new MinMax.Struct(			InvalidSize,		EmptySize,			InvalidSize);
		public static readonly MinMax.Struct					InvalidSizeLimits			=  new MinMax.Struct(			InvalidSize,		EmptySize,			InvalidSize);
		public static readonly MinMax.Struct					InvalidConstraints			=  new MinMax.Struct(			InvalidSize,		EmptySize,			InvalidSize);
		public static readonly MinMax.Struct					NoConstraints				=  new MinMax.Struct(			EmptySize,			MaxSize,			InvalidSize);
		public static readonly MinMax.Struct					InfiniteMinMax				=  new MinMax.Struct(			InfiniteSize,		InfiniteSize,		InfiniteSize);
		public static readonly MinMax.Struct					InfiniteSizeLimits			=  new MinMax.Struct(			InfiniteSize,		InfiniteSize,		InfiniteSize);
		public static readonly MinMax.Struct					EmptyMinMax					=  new MinMax.Struct(			EmptySize,			EmptySize,			EmptySize);
		public static readonly MinMax.Struct					EmptySizeLimits				=  new MinMax.Struct(			EmptySize,			EmptySize,			EmptySize);
		#endregion MinMax
		#region Position
		public static readonly PointD							InvalidPosition				= new PointD(					InvalidX,			InvalidY);
		#endregion Position
		#region Rectangle
		public static readonly RectangleD						EmptyBounds					= new RectangleD(				InvalidPosition,	InvalidSize);
		public static readonly RectangleD						InvalidBounds				= new RectangleD(				InvalidPosition,	EmptySize);
		public static readonly RectangleD						MaxBounds					= new RectangleD(				InvalidPosition,	MaxSize);
		public static readonly RectangleD						InfiniteBounds				= new RectangleD(				InvalidPosition,	InfiniteSize);
		#endregion Rectangle
		#endregion Layoutable.Results

		#endregion Predefined values

		#region Default values
		public const float			DefaultHorizontalSpacing	= 8;
		public const float			DefaultVerticalSpacing		= 4;
		#endregion Default values

		#endregion Public constants

		#region Constructors

		/// <summary>
		/// Private constructor: Limits only holds static members.
		/// </summary>
		private Limits()
		{}
		#endregion Constructors
	}
	#endregion Limits [class]
}
