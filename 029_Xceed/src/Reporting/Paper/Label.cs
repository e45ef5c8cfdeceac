using System;
using System.ComponentModel;

using System.Drawing;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// Label is a text element that maybe added to a Section.
	/// </summary>
	/// <threadsafety static="false" instance="false"></threadsafety>
	[DefaultRenderer( typeof( Xceed.Reporting.Paper.Render.LabelRenderer ) )]
	[DefaultProperty( "Text" )]
	internal class Label : Element
	{
		#region Public Section

		/// <summary>
		/// Label creates a new Label instance with default properties.
		/// </summary>
		public Label()
		{
			this.Initialize( null, null, null, Color.Black );
			return;
		}

		public Label( string text )
		{
			this.Initialize( text, null, null, Color.Black );
			return;
		}

		public Label( string text, FontStyle style )
		{
			// The default size is 12 in the sans-serif family, unlike DefaultFont, which uses the
			// serif family.
			this.Initialize( text, null, new Font( FontFamily.GenericSansSerif, 12, style), Color.Black );
			return;
		}

		public Label( string text, float size, FontStyle style )
		{
			this.Initialize( text, null, new Font( FontFamily.GenericSansSerif, size, style), Color.Black );
			return;
		}

		public Label( string text, Font font )
		{
			this.Initialize( text, null, font, Color.Black );
			return;
		}

		public Label( string text, Font font, double width )
		{
			this.Initialize( text, null, font, Color.Black );
			// Width is set after Initialize so that the defaults applied there cannot override it.
			this.Width = width;

			return;
		}

		public Label( string text, params Border[] borders ) : base( borders )
		{
			this.Initialize( text, null, null, Color.Black );
			return;
		}

		public Label( StringExpression textExpression )
		{
			this.Initialize( null, textExpression, null, Color.Black );
			return;
		}

		public Label( StringExpression textExpression, params Border[] borders ) : base( borders )
		{
			this.Initialize( null, textExpression, null, Color.Black );
			return;
		}

		public Label( string text, Font font, Color color )
		{
			this.Initialize( text, null, font, color );
			return;
		}

		public Label( StringExpression textExpression, Font font, Color color )
		{
			this.Initialize( null, textExpression, font, color );
			return;
		}

		/// <summary>
		/// DefaultFont is the font used when no font is supplied.
		/// </summary>
		public static Font DefaultFont = new Font( FontFamily.GenericSerif, 12 );

		/// <summary>
		/// Text is the text displayed by the label.
		/// </summary>
		[System.ComponentModel.DefaultValue( "Label" )]
		public string Text
		{
			get
			{
				return this.TextInternal;
			}
			set
			{
				this.TextInternal = value;
			}
		}

		/// <summary>
		/// TextExpression is an expression that resolves to the text displayed by the label.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public StringExpression TextExpression
		{
			get
			{
				return this.TextExpressionInternal;
			}
			set
			{
				this.TextExpressionInternal = value;
			}
		}

		/// <summary>
		/// TextExpressionSchedule indicates when the value of TextExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule TextExpressionSchedule
		{
			get
			{
				return this.TextExpressionScheduleInternal;
			}
			set
			{
				this.TextExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// HorizontalAlignment specifies how the text is aligned horizontally.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( StringAlignment ), "Near" )]
		public StringAlignment HorizontalAlignment
		{
			get
			{
				// Two bits starting at bit 9 hold the value; StringAlignment's Near, Center and
				// Far (0 to 2) all fit.
				return ( StringAlignment )( ( this.Flags & ( int )FlagMasks.HorizontalAlignment ) >> ( int )FlagBits.HorizontalAlignment );
			}
			set
			{
				this.Flags &= ~( int )FlagMasks.HorizontalAlignment;
				this.Flags |= ( ( int )value << ( int )FlagBits.HorizontalAlignment ) & ( int )FlagMasks.HorizontalAlignment;
			}
		}

		/// <summary>
		/// HorizontalAlignmentExpression is an expression that resolves to the horizontal alignment.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public StringAlignmentExpression HorizontalAlignmentExpression
		{
			get
			{
				return this.HorizontalAlignmentExpressionInternal;
			}
			set
			{
				this.HorizontalAlignmentExpressionInternal = value;
			}
		}

		/// <summary>
		/// HorizontalAlignmentExpressionSchedule indicates when the value of
		/// HorizontalAlignmentExpression should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule HorizontalAlignmentExpressionSchedule
		{
			get
			{
				return this.HorizontalAlignmentExpressionScheduleInternal;
			}
			set
			{
				this.HorizontalAlignmentExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// VerticalAlignment specifies how the text is aligned vertically.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( StringAlignment ), "Near" )]
		public StringAlignment VerticalAlignment
		{
			get
			{
				return ( StringAlignment )( ( this.Flags & ( int )FlagMasks.VerticalAlignment ) >> ( int )FlagBits.VerticalAlignment );
			}
			set
			{
				this.Flags &= ~( int )FlagMasks.VerticalAlignment;
				this.Flags |= ( ( int )value << ( int )FlagBits.VerticalAlignment ) & ( int )FlagMasks.VerticalAlignment;
			}
		}

		/// <summary>
		/// VerticalAlignmentExpression is an expression that resolves to the vertical alignment.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public StringAlignmentExpression VerticalAlignmentExpression
		{
			get
			{
				return this.VerticalAlignmentExpressionInternal;
			}
			set
			{
				this.VerticalAlignmentExpressionInternal = value;
			}
		}

		/// <summary>
		/// VerticalAlignmentExpressionSchedule indicates when the value of
		/// VerticalAlignmentExpression should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule VerticalAlignmentExpressionSchedule
		{
			get
			{
				return this.VerticalAlignmentExpressionScheduleInternal;
			}
			set
			{
				this.VerticalAlignmentExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// Trimming specifies how text that does not fit is trimmed.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( StringTrimming ), "EllipsisWord" )]
		public StringTrimming Trimming
		{
			get
			{
				// Three bits from bit 13 hold the value; StringTrimming runs from 0 to 5, so every
				// value fits.
				return ( StringTrimming )( ( this.Flags & ( int )FlagMasks.Trimming ) >> ( int )FlagBits.Trimming );
			}
			set
			{
				this.Flags &= ~( int )FlagMasks.Trimming;
				this.Flags |= ( ( int )value << ( int )FlagBits.Trimming ) & ( int )FlagMasks.Trimming;
			}
		}

		/// <summary>
		/// TrimmingExpression is an expression that resolves to the trimming mode.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public StringTrimmingExpression TrimmingExpression
		{
			get
			{
				return this.TrimmingExpressionInternal;
			}
			set
			{
				this.TrimmingExpressionInternal = value;
			}
		}

		/// <summary>
		/// TrimmingExpressionSchedule indicates when the value of TrimmingExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule TrimmingExpressionSchedule
		{
			get
			{
				return this.TrimmingExpressionScheduleInternal;
			}
			set
			{
				this.TrimmingExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// ClipPartialLine indicates whether partially visible lines are clipped.
		/// </summary>
		[System.ComponentModel.DefaultValue( true )]
		public bool ClipPartialLine
		{
			get
			{
				// The bit starts clear, because Initialize never sets ClipPartialLine, even though
				// the DefaultValue attribute says true.
				return ( this.Flags & ( int )FlagMasks.ClipPartialLine ) != 0;
			}
			set
			{
				if ( value != false )
				{
					this.Flags |= ( int )FlagMasks.ClipPartialLine;
				}
				else
				{
					this.Flags &= ~( int )FlagMasks.ClipPartialLine;
				}
			}
		}

		/// <summary>
		/// ClipPartialLineExpression is an expression that computes the clip-partial-line flag.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public BooleanExpression ClipPartialLineExpression
		{
			get
			{
				return this.ClipPartialLineExpressionInternal;
			}
			set
			{
				this.ClipPartialLineExpressionInternal = value;
			}
		}

		/// <summary>
		/// ClipPartialLineExpressionSchedule indicates when the value of
		/// ClipPartialLineExpression should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule ClipPartialLineExpressionSchedule
		{
			get
			{
				return this.ClipPartialLineExpressionScheduleInternal;
			}
			set
			{
				this.ClipPartialLineExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// WordWrap indicates whether the text wraps onto several lines.
		/// </summary>
		[System.ComponentModel.DefaultValue( true )]
		public bool WordWrap
		{
			get
			{
				return ( this.Flags & ( int )FlagMasks.WordWrap ) != 0;
			}
			set
			{
				if ( value != false )
				{
					this.Flags |= ( int )FlagMasks.WordWrap;
				}
				else
				{
					this.Flags &= ~( int )FlagMasks.WordWrap;
				}
			}
		}

		/// <summary>
		/// WordWrapExpression is an expression that computes the word-wrap flag.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public BooleanExpression WordWrapExpression
		{
			get
			{
				return this.WordWrapExpressionInternal;
			}
			set
			{
				this.WordWrapExpressionInternal = value;
			}
		}

		/// <summary>
		/// WordWrapExpressionSchedule indicates when the value of WordWrapExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule WordWrapExpressionSchedule
		{
			get
			{
				return this.WordWrapExpressionScheduleInternal;
			}
			set
			{
				this.WordWrapExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// Font is the font used to draw the text.
		/// </summary>
		public Font Font
		{
			get
			{
				return this.FontInternal;
			}
			set
			{
				this.FontInternal = value;
			}
		}

		/// <summary>
		/// FontExpression is an expression that resolves to the font used to draw the text.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public FontExpression FontExpression
		{
			get
			{
				return this.FontExpressionInternal;
			}
			set
			{
				this.FontExpressionInternal = value;
			}
		}

		/// <summary>
		/// FontExpressionSchedule indicates when the value of FontExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule FontExpressionSchedule
		{
			get
			{
				return this.FontExpressionScheduleInternal;
			}
			set
			{
				this.FontExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// Color is the color of the text. Setting it replaces the brush.
		/// </summary>
		[System.ComponentModel.DefaultValue( typeof( Color ), "System.Drawing.Color.Black" )]
		public Color Color
		{
			get
			{
				return this.FontColorInternal;
			}
			set
			{
				this.FontColorInternal = value;
				// The old brush is disposed before it is replaced; if Brush was set to an object
				// shared elsewhere, that object is disposed too. A null brush here throws
				// NullReferenceException.
				this.BrushInternal.Dispose();
				// Setting Color replaces any custom brush, such as a gradient, with a solid brush
				// of the new colour.
				this.BrushInternal = new SolidBrush( this.FontColorInternal );
			}
		}

		/// <summary>
		/// ColorExpression is an expression that resolves to the color of the text.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public ColorExpression ColorExpression
		{
			get
			{
				return this.ColorExpressionInternal;
			}
			set
			{
				this.ColorExpressionInternal = value;
			}
		}

		/// <summary>
		/// ColorExpressionSchedule indicates when the value of ColorExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule ColorExpressionSchedule
		{
			get
			{
				return this.ColorExpressionScheduleInternal;
			}
			set
			{
				this.ColorExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// Brush is the brush used to draw the text.
		/// </summary>
		[Browsable( false )]
		[DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
		public Brush Brush
		{
			get
			{
				return this.BrushInternal;
			}
			set
			{
				this.BrushInternal = value;
			}
		}

		/// <summary>
		/// BrushExpression is an expression that resolves to the brush used to draw the text.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public BrushExpression BrushExpression
		{
			get
			{
				return this.BrushExpressionInternal;
			}
			set
			{
				this.BrushExpressionInternal = value;
			}
		}

		/// <summary>
		/// BrushExpressionSchedule indicates when the value of BrushExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule BrushExpressionSchedule
		{
			get
			{
				return this.BrushExpressionScheduleInternal;
			}
			set
			{
				this.BrushExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// FontSize is the size of the font used to draw the text.
		/// </summary>
		[System.ComponentModel.DefaultValue( 12 )]
		public float FontSize
		{
			get
			{
				if ( this.FontInternal == null )
				{
					// With no font set, both get and set throw, rather than returning a default
					// size.
					throw new ArgumentNullException();
				}

				return this.FontInternal.Size;
			}
			set
			{
				if ( this.FontInternal == null )
				{
					throw new ArgumentNullException();
				}

				// A new Font is built because Font objects are immutable; the previous one is not
				// disposed, and it may be the shared DefaultFont.
				this.FontInternal = new Font( this.FontInternal.FontFamily, value, this.FontInternal.Style );
			}
		}

		/// <summary>
		/// FontSizeExpression is an expression that resolves to the font size.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public SingleExpression FontSizeExpression
		{
			get
			{
				return this.FontSizeExpressionInternal;
			}
			set
			{
				this.FontSizeExpressionInternal = value;
			}
		}

		/// <summary>
		/// FontSizeExpressionSchedule indicates when the value of FontSizeExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule FontSizeExpressionSchedule
		{
			get
			{
				return this.FontSizeExpressionScheduleInternal;
			}
			set
			{
				this.FontSizeExpressionScheduleInternal = value;
			}
		}

		/// <summary>
		/// FontStyle is the style of the font used to draw the text.
		/// </summary>
		public FontStyle FontStyle
		{
			get
			{
				if ( this.FontInternal == null )
				{
					throw new ArgumentNullException();
				}

				return this.FontInternal.Style;
			}
			set
			{
				if ( this.FontInternal == null )
				{
					throw new ArgumentNullException();
				}

				// The Font(Font, FontStyle) constructor keeps the family and size and changes only
				// the style.
				this.FontInternal = new Font( this.FontInternal, value );
			}
		}

		/// <summary>
		/// FontStyleExpression is an expression that resolves to the font style.
		/// </summary>
		[System.ComponentModel.DefaultValue( ( string )null )]
		public FontStyleExpression FontStyleExpression
		{
			get
			{
				return this.FontStyleExpressionInternal;
			}
			set
			{
				this.FontStyleExpressionInternal = value;
			}
		}

		/// <summary>
		/// FontStyleExpressionSchedule indicates when the value of FontStyleExpression
		/// should be evaluated.
		/// </summary>
		[System.ComponentModel.DefaultValue( ExpressionSchedule.EveryPage )]
		public ExpressionSchedule FontStyleExpressionSchedule
		{
			get
			{
				return this.FontStyleExpressionScheduleInternal;
			}
			set
			{
				this.FontStyleExpressionScheduleInternal = value;
			}
		}

		#endregion

		#region Protected Section

		/// <summary>
		/// This lets derived types supply both a literal text and an expression, which the public
		/// constructors never do together.
		/// </summary>
		protected Label( string text, StringExpression textExpression, Font font, Color color )
		{
			this.Initialize( text, textExpression, font, color );
			return;
		}

		protected string TextInternal;
		protected StringExpression TextExpressionInternal;
		protected ExpressionSchedule TextExpressionScheduleInternal;

		protected StringAlignmentExpression HorizontalAlignmentExpressionInternal;
		protected ExpressionSchedule HorizontalAlignmentExpressionScheduleInternal;
		protected StringAlignmentExpression VerticalAlignmentExpressionInternal;
		protected ExpressionSchedule VerticalAlignmentExpressionScheduleInternal;
		protected StringTrimmingExpression TrimmingExpressionInternal;
		protected ExpressionSchedule TrimmingExpressionScheduleInternal;
		protected BooleanExpression ClipPartialLineExpressionInternal;
		protected ExpressionSchedule ClipPartialLineExpressionScheduleInternal;
		protected BooleanExpression WordWrapExpressionInternal;
		protected ExpressionSchedule WordWrapExpressionScheduleInternal;

		protected Font FontInternal;
		protected FontExpression FontExpressionInternal;
		protected ExpressionSchedule FontExpressionScheduleInternal;
		protected Color FontColorInternal;
		protected ColorExpression ColorExpressionInternal;
		protected ExpressionSchedule ColorExpressionScheduleInternal;
		protected Brush BrushInternal;
		protected BrushExpression BrushExpressionInternal;
		protected ExpressionSchedule BrushExpressionScheduleInternal;
		protected SingleExpression FontSizeExpressionInternal;
		protected ExpressionSchedule FontSizeExpressionScheduleInternal;
		protected FontStyleExpression FontStyleExpressionInternal;
		protected ExpressionSchedule FontStyleExpressionScheduleInternal;

		#endregion

		#region Private Section

		/// <summary>
		/// Initialize configures this Label with text, font and color.
		/// </summary>
		private void Initialize( string text, StringExpression textExpression, Font font, Color color )
		{
			if ( text == null )
			{
				// A null text becomes the literal "Label", matching the DefaultValue attribute on
				// Text; an empty string is kept as it is.
				text = "Label";
			}

			if ( font == null )
			{
				font = DefaultFont;
			}

			this.TextInternal = text;
			this.FontColorInternal = color;
			this.FontInternal = font;
			// Each label gets its own brush, which is what lets the Color setter dispose the
			// previous brush.
			this.BrushInternal = new SolidBrush( this.FontColorInternal );
			this.HorizontalAlignment = StringAlignment.Near;
			this.VerticalAlignment = StringAlignment.Near;
			this.Trimming = StringTrimming.EllipsisWord;
			// WordWrap is switched on but ClipPartialLine is left clear, unlike the DefaultValue
			// attributes, which mark both true.
			this.WordWrap = true;

			this.TextExpressionInternal = textExpression;
			this.TextExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.FontExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.BrushExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.ColorExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.FontSizeExpressionScheduleInternal = ExpressionSchedule.EveryPage;
			this.FontStyleExpressionScheduleInternal = ExpressionSchedule.EveryPage;

            // Set on every construction path, since all constructors route through this method.
            this.FavorPhysicalHeight = true;

			return;
		}

		#region Nested Types

        [Flags]
		private enum FlagMasks
		{
            /// <summary>
            /// For example, HorizontalAlignment covers 3 &lt;&lt; 9 = 0x600 and VerticalAlignment
            /// covers 3 &lt;&lt; 11 = 0x1800. Trimming covers 7 &lt;&lt; 13 = 0xE000;
            /// ClipPartialLine is bit 16 and WordWrap is bit 17.
            /// </summary>
            HorizontalAlignment = ( 3 << (int)FlagBits.HorizontalAlignment ),
			VerticalAlignment = ( 3 << (int)FlagBits.VerticalAlignment ),
			Trimming = ( 7 << (int)FlagBits.Trimming ),
			ClipPartialLine = ( 1 << (int)FlagBits.ClipPartialLine ),
			WordWrap = ( 1 << (int)FlagBits.WordWrap )
		}

		private enum FlagBits
		{
			/// <summary>
			/// The start positions must keep the masks from overlapping each other and must stay
			/// clear of bits that Element uses below 9.
			/// </summary>
			HorizontalAlignment = 9,
			VerticalAlignment = 11,
			Trimming = 13,
            ClipPartialLine = 16,
			WordWrap = 17
		}

		#endregion

		#endregion
	}
}
