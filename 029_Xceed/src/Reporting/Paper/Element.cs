/*
 * Defines the abstract base for paper report elements. It holds position, size limits, layouter,
 * borders, visibility and step rules, and pairs each setting with an optional expression and an
 * ExpressionSchedule value. Plain values live in a few shared stores (FixedBoundsInternal,
 * SizeLimitOverridesInternal and the packed Flags integer), so several properties are views onto
 * the same data, and writing one can change what another reads. Every constructor funnels into
 * Initialize, which fills in the layouter, the borders, the step rule collections and every
 * expression schedule. The four Trigger methods each raise one event through a virtual On method
 * and hand back what the event args hold after the handlers have run.
 */
using System;
using System.ComponentModel;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// Abstract, so only subclasses are instantiated. Every constructor below calls Initialize
	/// before anything else can read the fields.
	/// </summary>
	[DefaultRenderer(typeof(Xceed.Reporting.Paper.Render.ElementRenderer))]
	internal abstract class Element : System.ComponentModel.IComponent, IDisposable
	{
		private enum FlagBits
		{
			RelativeBounds				= 0,

			UseDefaultWidth				= 4,
			UseDefaultHeight			= 5,
			Visible						= 6,
			FavorPhysicalWidth			= 7,
			FavorPhysicalHeight			= 8
		}

		/// <summary>
		/// Bit layout of Flags. The low four bits (mask 0x0f) hold a RectangleFlags value, and each
		/// boolean option owns one bit from 0x10 up to 0x100, so the two kinds never overlap. This
		/// class uses no bit above 0x100.
		/// </summary>
		[Flags]
		private enum FlagMasks
		{
			RelativeBounds				= 0x0000000f,

			UseDefaultWidth				= 0x00000010,
			UseDefaultHeight			= 0x00000020,
			Visible						= 0x00000040,
			FavorPhysicalWidth			= 0x00000080,
			FavorPhysicalHeight			= 0x00000100
		}

		/// <summary>
		/// Packed storage for RelativeBounds and the five boolean options. It starts at zero and
		/// Initialize sets only the Visible bit, so a newly constructed element holds 0x40.
		/// </summary>
		protected int Flags;

		[System.ComponentModel.DefaultValue( null )]
		public object Tag;

		/// <summary>
		/// Initialize assigns string.Empty here, so a freshly constructed element reports an empty
		/// name rather than null.
		/// </summary>
		[System.ComponentModel.DefaultValue( null )]
		public string Name;


		// Loaction/Bounds interface
		[System.ComponentModel.DefaultValue( double.NaN )]
		public double X
		{
			// X, Y, Location and FixedBounds all read and write the one FixedBoundsInternal
			// rectangle. Assigning FixedBounds afterwards overwrites an X or Y set earlier, and
			// setting X changes what Location and FixedBounds return.
			get
			{
				return FixedBoundsInternal.X;
			}
			set
			{
				FixedBoundsInternal.X = value;
			}
		}
		/// <summary>
		/// Set by a field initializer, which runs before any constructor body; Initialize does not
		/// touch it. The starting value matches the DefaultValue strings on Location and
		/// FixedBounds.
		/// </summary>
		protected RectangleD FixedBoundsInternal = Limits.InvalidBounds;

		/// <summary>
		/// Each plain setting has a companion expression property and an ExpressionSchedule
		/// property. These setters only store what they are given; nothing in this class evaluates
		/// an expression or reads a schedule.
		/// </summary>
		[System.ComponentModel.DefaultValue(null)]
		public DoubleExpression XExpression
		{
			get
			{
				return XExpressionInternal;
			}
			set
			{
				XExpressionInternal = value;
			}
		}
		protected DoubleExpression XExpressionInternal;

		/// <summary>
		/// DefaultValue is metadata that System.ComponentModel designers and serializers read. The
		/// real starting value is assigned in Initialize, because an enum field otherwise starts at
		/// its zero value.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule XExpressionSchedule
		{
			get
			{
				return XExpressionScheduleInternal;
			}
			set
			{
				XExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule XExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double Y
		{
			get
			{
				return FixedBoundsInternal.Y;
			}
			set
			{
				FixedBoundsInternal.Y = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression YExpression
		{
			get
			{
				return YExpressionInternal;
			}
			set
			{
				YExpressionInternal = value;
			}
		}
		protected DoubleExpression YExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule YExpressionSchedule
		{
			get
			{
				return YExpressionScheduleInternal;
			}
			set
			{
				YExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule YExpressionScheduleInternal;

		/// <summary>
		/// The type-and-string form of DefaultValue has the PointD type converter turn this string
		/// into the default. Reading and writing go to the same rectangle as X and Y.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( PointD ), "Xceed.Reporting.Paper.Limits.InvalidPosition" )]
		public PointD Location
		{
			get
			{
				return FixedBoundsInternal.Location;
			}
			set
			{
				FixedBoundsInternal.Location = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public PointDExpression LocationExpression
		{
			get
			{
				return LocationExpressionInternal;
			}
			set
			{
				LocationExpressionInternal = value;
			}
		}
		protected PointDExpression LocationExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule LocationExpressionSchedule
		{
			get
			{
				return LocationExpressionScheduleInternal;
			}
			set
			{
				LocationExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule LocationExpressionScheduleInternal;

		/// <summary>
		/// Replaces the whole rectangle at once, including any X, Y or Location set through the
		/// properties above.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( RectangleD ), "Xceed.Reporting.Paper.Limits.InvalidBounds" )]
		public RectangleD FixedBounds
		{
			get
			{
				return FixedBoundsInternal;
			}
			set
			{
				FixedBoundsInternal = value;
			}
		}  // FixedBounds

		[System.ComponentModel.DefaultValue( null )]
		public RectangleDExpression FixedBoundsExpression
		{
			get
			{
				return FixedBoundsExpressionInternal;
			}
			set
			{
				FixedBoundsExpressionInternal = value;
			}
		}
		protected RectangleDExpression FixedBoundsExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule FixedBoundsExpressionSchedule
		{
			get
			{
				return FixedBoundsExpressionScheduleInternal;
			}
			set
			{
				FixedBoundsExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule FixedBoundsExpressionScheduleInternal;

		// Loaction/Bounds interface
		public RectangleFlags RelativeBounds
		{
			// Extracts only the low four bits of Flags. For example, Flags 0x45 (Visible plus
			// relative value 5) reads back as RectangleFlags 5.
			get
			{
				return (RectangleFlags)(Flags & (int)FlagMasks.RelativeBounds);
			}
			set
			{
				// Clears the old four bits first, so the OR below cannot leave stale bits set. For
				// example, Flags 0x45 with value 3 becomes 0x40 and then 0x43, and Visible stays
				// set.
				Flags &= ~(int)FlagMasks.RelativeBounds;
				// Masking the new value keeps anything above 0x0f out of the boolean bits, so a
				// value of 0x13 is stored as 0x3.
				Flags |= (int)( value ) & (int)FlagMasks.RelativeBounds;
			}
		}  // RelativeBounds

		[System.ComponentModel.DefaultValue( null )]
		public RectangleFlagsExpression RelativeBoundsExpression
		{
			get
			{
				return RelativeBoundsExpressionInternal;
			}
			set
			{
				RelativeBoundsExpressionInternal = value;
			}
		}
		protected RectangleFlagsExpression RelativeBoundsExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule RelativeBoundsExpressionSchedule
		{
			get
			{
				return RelativeBoundsExpressionScheduleInternal;
			}
			set
			{
				RelativeBoundsExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule RelativeBoundsExpressionScheduleInternal;

		// Sizing interface
		// Overrides
		[System.ComponentModel.DefaultValue( double.NaN )]
		public double MinWidth
		{
			// MinWidth, MinHeight, MaxWidth, MaxHeight, DefaultWidth, DefaultHeight, Width, Height
			// and Size all read and write parts of SizeLimitOverridesInternal. Assigning
			// SizeLimitOverrides later therefore replaces every one of them at once.
			get
			{
				return SizeLimitOverridesInternal.MinSize.Width;
			}
			set
			{
				SizeLimitOverridesInternal.MinSize.Width = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression MinWidthExpression
		{
			get
			{
				return MinWidthExpressionInternal;
			}
			set
			{
				MinWidthExpressionInternal = value;
			}
		}
		protected DoubleExpression MinWidthExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule MinWidthExpressionSchedule
		{
			get
			{
				return MinWidthExpressionScheduleInternal;
			}
			set
			{
				MinWidthExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule MinWidthExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double MinHeight
		{
			get
			{
				return SizeLimitOverridesInternal.MinSize.Height;
			}
			set
			{
				SizeLimitOverridesInternal.MinSize.Height = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression MinHeightExpression
		{
			get
			{
				return MinHeightExpressionInternal;
			}
			set
			{
				MinHeightExpressionInternal = value;
			}
		}
		protected DoubleExpression MinHeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule MinHeightExpressionSchedule
		{
			get
			{
				return MinHeightExpressionScheduleInternal;
			}
			set
			{
				MinHeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule MinHeightExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double MaxWidth
		{
			get
			{
				return SizeLimitOverridesInternal.MaxSize.Width;
			}
			set
			{
				SizeLimitOverridesInternal.MaxSize.Width = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression MaxWidthExpression
		{
			get
			{
				return MaxWidthExpressionInternal;
			}
			set
			{
				MaxWidthExpressionInternal = value;
			}
		}
		protected DoubleExpression MaxWidthExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule MaxWidthExpressionSchedule
		{
			get
			{
				return MaxWidthExpressionScheduleInternal;
			}
			set
			{
				MaxWidthExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule MaxWidthExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double MaxHeight
		{
			get
			{
				return SizeLimitOverridesInternal.MaxSize.Height;
			}
			set
			{
				SizeLimitOverridesInternal.MaxSize.Height = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression MaxHeightExpression
		{
			get
			{
				return MaxHeightExpressionInternal;
			}
			set
			{
				MaxHeightExpressionInternal = value;
			}
		}
		protected DoubleExpression MaxHeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule MaxHeightExpressionSchedule
		{
			get
			{
				return MaxHeightExpressionScheduleInternal;
			}
			set
			{
				MaxHeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule MaxHeightExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double DefaultWidth
		{
			get
			{
				return SizeLimitOverridesInternal.DefaultSize.Width;
			}
			set
			{
				SizeLimitOverridesInternal.DefaultSize.Width = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression DefaultWidthExpression
		{
			get
			{
				return DefaultWidthExpressionInternal;
			}
			set
			{
				DefaultWidthExpressionInternal = value;
			}
		}
		protected DoubleExpression DefaultWidthExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule DefaultWidthExpressionSchedule
		{
			get
			{
				return DefaultWidthExpressionScheduleInternal;
			}
			set
			{
				DefaultWidthExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule DefaultWidthExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double DefaultHeight
		{
			get
			{
				return SizeLimitOverridesInternal.DefaultSize.Height;
			}
			set
			{
				SizeLimitOverridesInternal.DefaultSize.Height = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression DefaultHeightExpression
		{
			get
			{
				return DefaultHeightExpressionInternal;
			}
			set
			{
				DefaultHeightExpressionInternal = value;
			}
		}
		protected DoubleExpression DefaultHeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule DefaultHeightExpressionSchedule
		{
			get
			{
				return DefaultHeightExpressionScheduleInternal;
			}
			set
			{
				DefaultHeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule DefaultHeightExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double Width
		{
			get
			{
				// Width maps to FixedWidth and Height to FixedHeight, while Size maps to
				// FixedSizeD, so all three share the SizeLimits value with the min, max and
				// default sizes.
				return SizeLimitOverridesInternal.FixedWidth;
			}
			set
			{
				SizeLimitOverridesInternal.FixedWidth = value;
			}
		}  // Width

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression WidthExpression
		{
			get
			{
				return WidthExpressionInternal;
			}
			set
			{
				WidthExpressionInternal = value;
			}
		}
		protected DoubleExpression WidthExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule WidthExpressionSchedule
		{
			get
			{
				return WidthExpressionScheduleInternal;
			}
			set
			{
				WidthExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule WidthExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( double.NaN )]
		public double Height
		{
			get
			{
				return SizeLimitOverridesInternal.FixedHeight;
			}
			set
			{
				SizeLimitOverridesInternal.FixedHeight = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression HeightExpression
		{
			get
			{
				return HeightExpressionInternal;
			}
			set
			{
				HeightExpressionInternal = value;
			}
		}
		protected DoubleExpression HeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule HeightExpressionSchedule
		{
			get
			{
				return HeightExpressionScheduleInternal;
			}
			set
			{
				HeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule HeightExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( typeof( SizeD ), "Xceed.Reporting.Paper.Limits.InvalidSize" )]
		public SizeD Size
		{
			get
			{
				return SizeLimitOverridesInternal.FixedSizeD;
			}
			set
			{
				SizeLimitOverridesInternal.FixedSizeD = value;
			}
		} // Size

		[System.ComponentModel.DefaultValue( null )]
		public SizeDExpression SizeExpression
		{
			get
			{
				return SizeExpressionInternal;
			}
			set
			{
				SizeExpressionInternal = value;
			}
		}
		protected SizeDExpression SizeExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule SizeExpressionSchedule
		{
			get
			{
				return SizeExpressionScheduleInternal;
			}
			set
			{
				SizeExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule SizeExpressionScheduleInternal;

		/// <summary>
		/// Exposes the whole SizeLimits value behind the individual size properties. A set here
		/// discards any MinWidth, MaxHeight, Width or similar value written before it.
		/// </summary>
		public SizeLimits SizeLimitOverrides
		{
			get
			{
				return SizeLimitOverridesInternal;
			}
			set
			{
				SizeLimitOverridesInternal = value;
			}
		}
		/// <summary>
		/// Filled in Initialize rather than by a field initializer, so it holds its starting limits
		/// only after a constructor has run.
		/// </summary>
		protected SizeLimits SizeLimitOverridesInternal;

		[System.ComponentModel.DefaultValue( null )]
		public SizeLimitsExpression SizeLimitOverridesExpression
		{
			get
			{
				return SizeLimitOverridesExpressionInternal;
			}
			set
			{
				SizeLimitOverridesExpressionInternal = value;
			}
		}
		protected SizeLimitsExpression SizeLimitOverridesExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule SizeLimitOverridesExpressionSchedule
		{
			get
			{
				return SizeLimitOverridesExpressionScheduleInternal;
			}
			set
			{
				SizeLimitOverridesExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule SizeLimitOverridesExpressionScheduleInternal;

		/// <summary>
		/// Initialize sets 100, which matches this DefaultValue. The value is only stored here and
		/// is not used in any calculation in this class.
		/// </summary>
		[System.ComponentModel.DefaultValue( 100.0 )]
		public double Weight
		{
			get
			{
				return WeightInternal;
			}
			set
			{
				WeightInternal = value;
			}
		}
		protected double WeightInternal;

		[System.ComponentModel.DefaultValue( null )]
		public DoubleExpression WeightExpression
		{
			get
			{
				return WeightExpressionInternal;
			}
			set
			{
				WeightExpressionInternal = value;
			}
		}
		protected DoubleExpression WeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule WeightExpressionSchedule
		{
			get
			{
				return WeightExpressionScheduleInternal;
			}
			set
			{
				WeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule WeightExpressionScheduleInternal;

		public bool UseDefaultWidth
		{
			get
			{
				// Tests bit 0x10 alone, so neither the other flags nor the RelativeBounds bits
				// affect the result.
				return ( ( Flags & (int)FlagMasks.UseDefaultWidth ) != 0 );
			}
			set
			{
				// Setting ORs the bit in and clearing ANDs with its complement. Both paths leave
				// every other bit of Flags unchanged; the same pattern is used for the other
				// boolean flags.
				if( value )
				{
					Flags |= (int)FlagMasks.UseDefaultWidth;
				}
				else
				{
					Flags &= ~(int)FlagMasks.UseDefaultWidth;
				}
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public BooleanExpression UseDefaultWidthExpression
		{
			get
			{
				return UseDefaultWidthExpressionInternal;
			}
			set
			{
				UseDefaultWidthExpressionInternal = value;
			}
		}
		protected BooleanExpression UseDefaultWidthExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule UseDefaultWidthExpressionSchedule
		{
			get
			{
				return UseDefaultWidthExpressionScheduleInternal;
			}
			set
			{
				UseDefaultWidthExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule UseDefaultWidthExpressionScheduleInternal;

		public bool UseDefaultHeight
		{
			get
			{
				// Bit 0x20. It starts clear because Initialize sets only the Visible bit.
				return ( ( Flags & (int)FlagMasks.UseDefaultHeight ) != 0 );
			}
			set
			{
				if( value )
				{
					Flags |= (int)FlagMasks.UseDefaultHeight;
				}
				else
				{
					Flags &= ~(int)FlagMasks.UseDefaultHeight;
				}
			}
		}  // UseDefaultHeight

		[System.ComponentModel.DefaultValue( null )]
		public BooleanExpression UseDefaultHeightExpression
		{
			get
			{
				return UseDefaultHeightExpressionInternal;
			}
			set
			{
				UseDefaultHeightExpressionInternal = value;
			}
		}
		protected BooleanExpression UseDefaultHeightExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule UseDefaultHeightExpressionSchedule
		{
			get
			{
				return UseDefaultHeightExpressionScheduleInternal;
			}
			set
			{
				UseDefaultHeightExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule UseDefaultHeightExpressionScheduleInternal;

		/// <summary>
		/// Write-only shortcut that sets UseDefaultWidth and UseDefaultHeight to the same value.
		/// Since there is no getter, read the two properties separately, because they may differ.
		/// </summary>
		public bool UseDefaultSize
		{
			set
			{
				UseDefaultWidth = value;
				UseDefaultHeight = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public BooleanExpression UseDefaultSizeExpression
		{
			get
			{
				return UseDefaultSizeExpressionInternal;
			}
			set
			{
				UseDefaultSizeExpressionInternal = value;
			}
		}
		protected BooleanExpression UseDefaultSizeExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule UseDefaultSizeExpressionSchedule
		{
			get
			{
				return UseDefaultSizeExpressionScheduleInternal;
			}
			set
			{
				UseDefaultSizeExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule UseDefaultSizeExpressionScheduleInternal;

		/// <summary>
		/// Initialize gives each axis its own new StepRuleCollection. Changes to the horizontal
		/// rules therefore do not show in the vertical ones until StepRules is assigned.
		/// </summary>
		public StepRuleCollection HorizontalStepRules
		{
			get
			{
				return HorizontalStepRulesInternal;
			}
			set
			{
				HorizontalStepRulesInternal = value;
			}
		}
		protected StepRuleCollection HorizontalStepRulesInternal;

		[System.ComponentModel.DefaultValue( null )]
		public StepRuleCollectionExpression HorizontalStepRulesExpression
		{
			get
			{
				return HorizontalStepRulesExpressionInternal;
			}
			set
			{
				HorizontalStepRulesExpressionInternal = value;
			}
		}
		protected StepRuleCollectionExpression HorizontalStepRulesExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule HorizontalStepRulesExpressionSchedule
		{
			get
			{
				return HorizontalStepRulesExpressionScheduleInternal;
			}
			set
			{
				HorizontalStepRulesExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule HorizontalStepRulesExpressionScheduleInternal;

		public StepRuleCollection VerticalStepRules
		{
			get
			{
				return VerticalStepRulesInternal;
			}
			set
			{
				VerticalStepRulesInternal = value;
			}
		}
		protected StepRuleCollection VerticalStepRulesInternal;

		[System.ComponentModel.DefaultValue( null )]
		public StepRuleCollectionExpression VerticalStepRulesExpression
		{
			get
			{
				return VerticalStepRulesExpressionInternal;
			}
			set
			{
				VerticalStepRulesExpressionInternal = value;
			}
		}
		protected StepRuleCollectionExpression VerticalStepRulesExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule VerticalStepRulesExpressionSchedule
		{
			get
			{
				return VerticalStepRulesExpressionScheduleInternal;
			}
			set
			{
				VerticalStepRulesExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule VerticalStepRulesExpressionScheduleInternal;

		/// <summary>
		/// Write-only. It assigns the one value to both axis fields, so when it is a reference, the
		/// two axes then share a single collection and a change made through either one is seen by
		/// both.
		/// </summary>
		public StepRuleCollection StepRules
		{
			set
			{
				this.HorizontalStepRulesInternal = value;
				this.VerticalStepRulesInternal = value;
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public StepRuleCollectionExpression StepRulesExpression
		{
			get
			{
				return StepRulesExpressionInternal;
			}
			set
			{
				StepRulesExpressionInternal = value;
			}
		}
		protected StepRuleCollectionExpression StepRulesExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule StepRulesExpressionSchedule
		{
			get
			{
				return StepRulesExpressionScheduleInternal;
			}
			set
			{
				StepRulesExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule StepRulesExpressionScheduleInternal;

		/// <summary>
		/// Initialize substitutes Layouters.AreaLayouter when a constructor passes null, so a
		/// constructed element starts with a layouter. This setter itself accepts any value,
		/// including null.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( Layouter ), "Xceed.Reporting.Paper.Layouters.AreaLayouter" )]
		public Layouter Layouter
		{
			get
			{
				return LayouterInternal;
			}
			set
			{
				LayouterInternal = value;
			}
		}
		protected Layouter LayouterInternal;

		[System.ComponentModel.DefaultValue( null )]
		public LayouterExpression LayouterExpression
		{
			get
			{
				return LayouterExpressionInternal;
			}
			set
			{
				LayouterExpressionInternal = value;
			}
		}
		protected LayouterExpression LayouterExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule LayouterExpressionSchedule
		{
			get
			{
				return LayouterExpressionScheduleInternal;
			}
			set
			{
				LayouterExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule LayouterExpressionScheduleInternal;

		/// <summary>
		/// Reference to another Element, null after Initialize. Unlike most settings, its
		/// expression schedule starts at OnSetup rather than EveryPage.
		/// </summary>
		[System.ComponentModel.DefaultValue( null )]
		public Element RepeatWith
		{
			get
			{
				return RepeatWithInternal;
			}
			set
			{
				RepeatWithInternal = value;
			}
		}
		protected Element RepeatWithInternal;

		[System.ComponentModel.DefaultValue( null )]
		public ElementExpression RepeatWithExpression
		{
			get
			{
				return RepeatWithExpressionInternal;
			}
			set
			{
				RepeatWithExpressionInternal = value;
			}
		}
		protected ElementExpression RepeatWithExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.OnSetup )]
		public ExpressionSchedule RepeatWithExpressionSchedule
		{
			get
			{
				return RepeatWithExpressionScheduleInternal;
			}
			set
			{
				RepeatWithExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule RepeatWithExpressionScheduleInternal;

		/// <summary>
		/// Initialize never leaves this null at construction: a null borders argument becomes a new
		/// empty BorderCollection. Later assignments are stored as given.
		/// </summary>
		public BorderCollection Borders
		{
			get
			{
				return BordersInternal;
			}
			set
			{
				BordersInternal = value;
			}
		}
		public BorderCollection Margins
		{
			get
			{
				return BordersInternal;
			}
			set
			{
				BordersInternal = value;
			}
		}
		protected BorderCollection BordersInternal;

		[System.ComponentModel.DefaultValue( null )]
		public BorderCollectionExpression BordersExpression
		{
			get
			{
				return BordersExpressionInternal;
			}
			set
			{
				BordersExpressionInternal = value;
			}
		}
		protected BorderCollectionExpression BordersExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.Never )]
		public ExpressionSchedule BordersExpressionSchedule
		{
			get
			{
				return BordersExpressionScheduleInternal;
			}
			set
			{
				BordersExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule BordersExpressionScheduleInternal;

		[System.ComponentModel.DefaultValue( true )]
		public bool Visible
		{
			// Bit 0x40. Initialize sets it, so elements start visible, in line with
			// DefaultValue(true).
			get
			{
				return ( ( Flags & (int)FlagMasks.Visible ) != 0 );
			}
			set
			{
				if( value )
				{
					Flags |= (int)FlagMasks.Visible;
				}
				else
				{
					Flags &= ~(int)FlagMasks.Visible;
				}
			}
		}

		[System.ComponentModel.DefaultValue( null )]
		public BooleanExpression VisibleExpression
		{
			get
			{
				return VisibleExpressionInternal;
			}
			set
			{
				VisibleExpressionInternal = value;
			}
		}
		protected BooleanExpression VisibleExpressionInternal;

		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule VisibleExpressionSchedule
		{
			get
			{
				return VisibleExpressionScheduleInternal;
			}
			set
			{
				VisibleExpressionScheduleInternal = value;
			}
		}
		protected ExpressionSchedule VisibleExpressionScheduleInternal;

		/// <summary>
		/// Bits 0x80 and 0x100 hold this flag and FavorPhysicalHeight. Both are clear after
		/// Initialize.
		/// </summary>
		public bool FavorPhysicalWidth
		{
			get
			{
				return ( ( Flags & (int)FlagMasks.FavorPhysicalWidth ) != 0 );
			}
			set
			{
				if( value )
				{
					Flags |= (int)FlagMasks.FavorPhysicalWidth;
				}
				else
				{
					Flags &= ~(int)FlagMasks.FavorPhysicalWidth;
				}
			}
		}  // FavorPhysicalWidth

		public bool FavorPhysicalHeight
		{
			get
			{
				return ( ( Flags & (int)FlagMasks.FavorPhysicalHeight ) != 0 );
			}
			set
			{
				if( value )
				{
					Flags |= (int)FlagMasks.FavorPhysicalHeight;
				}
				else
				{
					Flags &= ~(int)FlagMasks.FavorPhysicalHeight;
				}
			}
		}  // FavorPhysicalHeight

		/// <summary>
		/// Write-only shortcut that sets FavorPhysicalWidth and FavorPhysicalHeight together. Read
		/// them separately, since they can differ.
		/// </summary>
		public bool FavorPhysicalSize
		{
			set
			{
				FavorPhysicalWidth = value;
				FavorPhysicalHeight = value;
			}
		}

		/// <summary>
		/// Builds args holding only the environment, raises CreatingElementRenderer, and returns
		/// the ElementRenderer the args carry afterwards. With no subscribers, the caller gets
		/// whatever the args constructor left there.
		/// </summary>
		public Xceed.Reporting.Paper.Render.ElementRenderer TriggerCreatingElementRenderer(
			Xceed.Reporting.Paper.Render.Environment environment
			)
		{
			ElementRendererEventArgs eventArgs =
				new ElementRendererEventArgs( environment );

			// Going through the virtual method lets a subclass override it to act before, after or
			// instead of the subscribers.
			this.OnCreatingElementRenderer( eventArgs );
			return eventArgs.ElementRenderer;
		}  // TriggerCreatingElementRenderer

		/// <summary>
		/// Backing delegate for the explicit accessors below. Combining and removing happen under
		/// lock(this) because += on a delegate field is a read-modify-write, and two unsynchronized
		/// subscribers could lose one handler.
		/// </summary>
		private ElementRendererEventHandler CreatingElementRendererEvent;

		public event ElementRendererEventHandler CreatingElementRenderer
		{
			add
			{
				lock(this)
				{
					CreatingElementRendererEvent += value;
				}
			}
			remove
			{
				lock ( this )
				{
					CreatingElementRendererEvent -= value;
				}
			}
		}

		protected virtual void OnCreatingElementRenderer( ElementRendererEventArgs eventArgs )
		{
			// The null check skips raising when nobody has subscribed, since invoking a null
			// delegate throws NullReferenceException.
			if( this.CreatingElementRendererEvent != null )
			{
				this.CreatingElementRendererEvent( this, eventArgs );
			}
		}  // OnCreatingElementRenderer

		/// <summary>
		/// Passes an already created renderer and the environment to ElementRendererCreated
		/// subscribers. It returns the args' ElementRenderer after they run, so the caller receives
		/// the renderer as the handlers left it rather than the argument it passed.
		/// </summary>
		public Xceed.Reporting.Paper.Render.ElementRenderer TriggerElementRendererCreated(
			Xceed.Reporting.Paper.Render.ElementRenderer elementRenderer,
			Xceed.Reporting.Paper.Render.Environment environment )
		{
			ElementRendererEventArgs eventArgs =
				new ElementRendererEventArgs( elementRenderer, environment );

			this.OnElementRendererCreated( eventArgs );
			return eventArgs.ElementRenderer;
		}  // TriggerElementRendererCreated

		private ElementRendererEventHandler ElementRendererCreatedEvent;

		public event ElementRendererEventHandler ElementRendererCreated
		{
			add
			{
				lock(this)
				{
					ElementRendererCreatedEvent += value;
				}
			}
			remove
			{
				lock ( this )
				{
					ElementRendererCreatedEvent -= value;
				}
			}
		}

		protected virtual void OnElementRendererCreated( ElementRendererEventArgs eventArgs )
		{
			if( this.ElementRendererCreatedEvent != null )
			{
				this.ElementRendererCreatedEvent( this, eventArgs );
			}
		}  // OnElementRendererCreated

		/// <summary>
		/// Raises CreatingBorderRenderers for a given element renderer and returns the args'
		/// Borders. BordersInternal is not passed in, so the result comes only from what the args
		/// and handlers supply.
		/// </summary>
		public BorderCollection TriggerCreatingBorderRenderers(
			Xceed.Reporting.Paper.Render.ElementRenderer elementRenderer,
			Xceed.Reporting.Paper.Render.Environment environment )
		{
			BorderRenderersEventArgs eventArgs =
				new BorderRenderersEventArgs( elementRenderer, environment );

			this.OnCreatingBorderRenderers( eventArgs );
			return eventArgs.Borders;
		}  // TriggerCreatingBorderRenderers

		private BorderRenderersEventHandler CreatingBorderRenderersEvent;

		public event BorderRenderersEventHandler CreatingBorderRenderers
		{
			add
			{
				lock(this)
				{
					CreatingBorderRenderersEvent += value;
				}
			}
			remove
			{
				lock ( this )
				{
					CreatingBorderRenderersEvent -= value;
				}
			}
		}
		protected virtual void OnCreatingBorderRenderers( BorderRenderersEventArgs eventArgs )
		{
			if( this.CreatingBorderRenderersEvent != null )
			{
				this.CreatingBorderRenderersEvent( this, eventArgs );
			}
		}  // OnCreatingBorderRenderers

		/// <summary>
		/// Hands the root layoutable renderer built for the borders to BorderRenderersCreated
		/// subscribers. It returns RootRenderer from the args afterwards, so callers use the root
		/// as the handlers left it.
		/// </summary>
		public Xceed.Reporting.Paper.Render.ILayoutableRenderer TriggerBorderRenderersCreated(
			Xceed.Reporting.Paper.Render.ElementRenderer elementRenderer,
			Xceed.Reporting.Paper.Render.ILayoutableRenderer rootRenderer,
			Xceed.Reporting.Paper.Render.Environment environment )
		{
			BorderRenderersEventArgs eventArgs =
				new BorderRenderersEventArgs( elementRenderer, rootRenderer, environment );
			this.OnBorderRenderersCreated( eventArgs );

			return eventArgs.RootRenderer;
		}  // TriggerBorderRenderersCreated

		private BorderRenderersEventHandler BorderRenderersCreatedEvent;

		public event BorderRenderersEventHandler BorderRenderersCreated
		{
			add
			{
				lock(this)
				{
					BorderRenderersCreatedEvent += value;
				}
			}
			remove
			{
				lock (this)
				{
					BorderRenderersCreatedEvent -= value;
				}
			}
		}

		protected virtual void OnBorderRenderersCreated( BorderRenderersEventArgs eventArgs )
		{
			if( this.BorderRenderersCreatedEvent != null )
			{
				this.BorderRenderersCreatedEvent( this, eventArgs );
			}
		}  // OnBorderRenderersCreated

		/// <summary>
		/// Plain field-backed property. Initialize does not touch it, so it stays null until
		/// assigned.
		/// </summary>
		[System.ComponentModel.DefaultValue( null )]
		public MinMax FixedMinMax
		{
			get
			{
				return m_fixedMinMax;
			}

			set
			{
				m_fixedMinMax = value;
			}
		}  // FixedMinMax

		private MinMax m_fixedMinMax = null;

		//
		// Constructors
		//
		public Element()
		{
			// The constructors differ only in which of the layouter and the borders they supply.
			// Initialize replaces a null for either with a default.
			Initialize(null, null);
		}

		public Element(Layouter layouter)
		{
			Initialize(layouter, null);
		}

		public Element(BorderCollection borders)
		{
			Initialize(null, borders);
		}

		public Element(Layouter layouter, BorderCollection borders)
		{
			Initialize(layouter, borders);
		}
		public Element(params Border[] borders)
		{
			// The params array is wrapped in a new BorderCollection. A call with no arguments
			// binds to the parameterless constructor instead, because C# prefers the non-expanded
			// form, and that path creates an empty collection.
			Initialize(null, new BorderCollection(borders));
		}

		//
		// Initialization
		//
		private void Initialize(Layouter layouter, BorderCollection borders)
		{
			// Fills every field that needs a value before the element is used. Null inputs are
			// replaced here, so callers may pass null for either argument.
			if (layouter == null)
			{
				layouter = Layouters.AreaLayouter;
			}

			// The cast to object makes this a reference comparison, which bypasses any == operator
			// that BorderCollection may define.
			if ((object)borders == null)
			{
				borders = new BorderCollection();
			}

			this.BordersInternal = borders;
			this.LayouterInternal = layouter;

			this.Name = string.Empty;
			this.Tag = null;
			// Going through the property sets bit 0x40 without disturbing the other bits of Flags,
			// which are still zero at this point.
			this.Visible = true;
			this.WeightInternal = 100;

			// The unchecked context only turns off overflow checking for any integral arithmetic
			// the conversion performs; how Limits.InvalidMinMax becomes a SizeLimits is decided by
			// that conversion.
			this.SizeLimitOverridesInternal = unchecked( (SizeLimits)Limits.InvalidMinMax );
			this.RepeatWithInternal = null;

			// Separate instances per axis, so a rule added to one axis is not seen by the other.
			this.HorizontalStepRulesInternal = new StepRuleCollection();
			this.VerticalStepRulesInternal = new StepRuleCollection();

			// Every expression schedule field is assigned in this method. All start at EveryPage
			// except RepeatWith (OnSetup) and Borders (OnCreation).
			this.XExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.YExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.LocationExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.FixedBoundsExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.RelativeBoundsExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.MinWidthExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.MinHeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.MaxWidthExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.MaxHeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.DefaultWidthExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.DefaultHeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.WidthExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.HeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.SizeExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.SizeLimitOverridesExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.WeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.LayouterExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.UseDefaultWidthExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.UseDefaultHeightExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.UseDefaultSizeExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.HorizontalStepRulesExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.VerticalStepRulesExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.StepRulesExpressionScheduleInternal = ExpressionSchedule.EveryPage;

			this.RepeatWithExpressionScheduleInternal = ExpressionSchedule.OnSetup;
			this.BordersExpressionScheduleInternal = ExpressionSchedule.OnCreation;
			this.VisibleExpressionScheduleInternal = ExpressionSchedule.EveryPage;
		}

		//
		// Destructor
		//
		~Element()
		{
			// Runs only if Dispose was not called. It passes false so that overrides skip touching
			// other managed objects, which may already have been finalized.
			this.Dispose(false);
		}

		//
		// Implementation of the IDisposable interface
		//
		public void Dispose()
		{
			this.Dispose(true);
			// Suppressing finalization after Dispose(true) keeps the finalizer from running a
			// second, unmanaged-only cleanup.
			System.GC.SuppressFinalize(this);
		}
		/// <summary>
		/// Override point for subclasses. The argument is true when called from Dispose() and false
		/// from the finalizer; the base version does nothing.
		/// </summary>
		protected virtual void Dispose(bool disposeManagedResources)
		{
		}
		//
		// Implementation of the IComponent interface
		//
		event System.EventHandler System.ComponentModel.IComponent.Disposed
		{
			add
			{
			}
			remove
			{
			}
		}

		/// <summary>
		/// Explicit interface implementation, reachable only through an IComponent reference. It
		/// just stores the ISite handed in by a container or designer.
		/// </summary>
		System.ComponentModel.ISite System.ComponentModel.IComponent.Site
		{
			get
			{
				return m_site;
			}
			set
			{
				m_site = value;
			}
		}
		/// <summary>
		/// Null until a container or designer assigns a site through IComponent.Site.
		/// </summary>
		private System.ComponentModel.ISite m_site = null;
	}
}
