using System;
using System.Collections;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// Spacings grouped into repeated sequences; every edit acts on the current sequence only.
	/// </summary>
	internal class SpacingList : RepeatedList, ICloneable
	{
		public SpacingList() : base()
		{
		}

		public SpacingList( float value ) : base()
		{
			AddToSequence( value );
		}

		public SpacingList( params float[] values ) : base()
		{
			foreach( float f in values )
				AddToSequence( f );
		}

		/// <summary>
		/// Copies each sequence into a new list so the clone can change without affecting the
		/// source, then points at the sequence at the same position as the source's current one.
		/// </summary>
		public SpacingList( SpacingList spacingList ) : base()
		{
			foreach( RepeatedSequence sequence in spacingList.m_sequences )
			{
				RepeatedSequence newSequence = new RepeatedSequence(
					new ArrayList( sequence.List ),
					sequence.NumRepetitions );
				Add( newSequence );
			}
			int indexOfCurrentSequence = spacingList.m_sequences.IndexOf( spacingList.m_currentSequence );
			// Stays unset when the source has no current sequence among its sequences.
			if( indexOfCurrentSequence >= 0 )
				this.m_currentSequence = (RepeatedSequence)m_sequences[ indexOfCurrentSequence ];
		}

		/// <summary>
		///	Add the specified value to the current sequence.
		/// </summary>
		public int Add( float value )
		{
			return AddToSequence( value );
		}

		/// <summary>
		///	Add the specified values at the end of the specified list.
		/// </summary>
		public void AddRange( params float[] values )
		{
			foreach( float f in values )
				AddToSequence( f );
		}

		/// <summary>
		///	Sets the value at the specified index in the list.
		/// </summary>
		public void Insert( int index, float value )
		{
			InsertToSequence( index, value );
		}
		
		/// <summary>
		/// Clears the current sequence.
		/// </summary>
		public void Clear()
		{
			RepeatedSequence sequence = ObtainCurrentSequence();
			sequence.List.Clear();
		}
		
		/// <summary>
		/// Removes the value at the specified index from the list.
		/// </summary>
		public void RemoveAt( int index )
		{
			// Negative indices are ignored instead of raising.
			if( index >= 0 )
			{
				RepeatedSequence sequence = ObtainCurrentSequence();
				sequence.List.RemoveAt( index );
			}
		}
		
		/// <summary>
		///	Gets the object at the specified index in the list.
		/// </summary>
		public float this[ int index ]
		{
			get
			{
				// Goes through the base IList view, so the index spans the whole list, not only
				// the current sequence.
				IList list = ( IList )this;
				float result = ( float )list[ index ];
				return result;
			}
		}

		public void AddNewSequence( params float[] values )
		{
			// -1 is passed as the repetition count when none is given.
			base.AddNewSequence( -1 );
			AddRange( values );
		}

		public void AddNewSequence( int numRepetitions, params float[] values )
		{
			base.AddNewSequence( numRepetitions );
			AddRange( values );
		}

		public static implicit operator SpacingList( float value )
		{
			return new SpacingList( value );
		}

		/// <summary>
		/// Changes the left operand in place and returns it; no new list is made.
		/// </summary>
		public static SpacingList operator +( SpacingList spacingList, float value )
		{
			spacingList.Add( value );
			return spacingList;
		}

		/// <summary>
		/// Sets the repetition count in place rather than copying.
		/// </summary>
		public static SpacingList operator *( SpacingList spacingList, int value )
		{
			spacingList.NumRepetitions = value;
			return spacingList;
		}

		public static SpacingList operator ++( SpacingList spacingList )
		{
			spacingList.AddNewSequence();
			return spacingList;
		}

		protected override RepeatedSequence CreateSequence()
		{
			return new RepeatedSequence( new ArrayList() );
		}

		protected override int AddToSequence( object value, RepeatedSequence sequence )
		{
			// Values must be boxed floats; a boxed double or int fails this cast.
			float f = ( float )value;
			return sequence.List.Add( f );
		}

		protected override void InsertToSequence( int index, object value, RepeatedSequence sequence )
		{
			float f = ( float )value;
			sequence.List.Insert( index, f );
		}


		#region ICloneable Members

		public object Clone()
		{
			return new SpacingList( this );
		}

		#endregion
	}
}
