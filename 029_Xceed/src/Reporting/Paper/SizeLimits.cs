/*
 * Extends MinMax with constructors that fill the minimum, maximum and default sizes from another
 * limits object, a MinMax, a MinMax.Struct, explicit sizes or scalars. A null reference argument
 * falls back to Clear. The & operator merges one limits object into another, one width or height
 * at a time.
 */
namespace Xceed.Reporting.Paper
{
	internal class SizeLimits : MinMax
	{
		public SizeLimits()
		{
			Clear();
		}

		public SizeLimits( SizeLimits sizeLimits )
		{
			// A null source leaves the object cleared instead of throwing; the MinMax overload
			// below does the same.
			if( sizeLimits != null )
				CopyFrom( sizeLimits );
			else
				Clear();
		}

		public SizeLimits( MinMax minmax )
		{
			if( minmax != null )
				CopyFrom( minmax );
			else
				Clear();
		}

		public SizeLimits( MinMax.Struct minmax )
		{
			CopyFrom( minmax );
		}

		public SizeLimits( SizeD minSize, SizeD maxSize, SizeD defaultSize )
		{
			CopyFrom( minSize, maxSize, defaultSize );
		}

		public SizeLimits( double minSize, double maxSize, double defaultSize )
		{
			CopyFrom( minSize, maxSize, defaultSize );
		}

		public SizeLimits( SizeD size )
		{
			CopyFrom( size, size, size );
		}

		public SizeLimits( double width, double height )
		{
			CopyFrom( new SizeD( width, height ) );
		}

		public SizeLimits( double minWidth, double minHeight, double maxWidth,
			double maxHeight, double defaultWidth, double defaultHeight )
		{
			CopyFrom( minWidth, minHeight, maxWidth, maxHeight, defaultWidth, defaultHeight );
		}

		/// <summary>
		/// One scalar gives a square size for all three limits; for example, 2 yields 2×2 as
		/// minimum, maximum and default.
		/// </summary>
		public SizeLimits( double size )
		{
			SizeD sizeD = new SizeD( size, size );
			MinSize = sizeD;
			MaxSize = sizeD;
			DefaultSize = sizeD;
		}

		public static implicit operator SizeLimits( MinMax.Struct minmax )
		{
			return new SizeLimits( minmax );
		}

		/// <summary>
		/// Changes dest in place and returns it. Only the values that Limits.IsSizeValid accepts
		/// overwrite dest, so an invalid source width or height leaves dest's value as it was. When
		/// both operands are the same object, it is returned untouched.
		/// </summary>
		public static SizeLimits operator &( SizeLimits dest, SizeLimits source )
		{
			if( ! object.ReferenceEquals( dest, source ) )
			{
				if( Limits.IsSizeValid( source.MinSize.Width ) )
					dest.MinSize.Width = source.MinSize.Width;
				if( Limits.IsSizeValid( source.MinSize.Height ) )
					dest.MinSize.Height = source.MinSize.Height;
				if( Limits.IsSizeValid( source.MaxSize.Width ) )
					dest.MaxSize.Width = source.MaxSize.Width;
				if( Limits.IsSizeValid( source.MaxSize.Height ) )
					dest.MaxSize.Height = source.MaxSize.Height;
				if( Limits.IsSizeValid( source.DefaultSize.Width ) )
					dest.DefaultSize.Width = source.DefaultSize.Width;
				if( Limits.IsSizeValid( source.DefaultSize.Height ) )
					dest.DefaultSize.Height = source.DefaultSize.Height;
			}
			return dest;
		}
	}
}
