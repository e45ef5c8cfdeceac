/*
 * Models a list made of consecutive repeated sequences, each wrapping an IList that is replayed a
 * set number of times or forever (a negative repetition count). RepeatedList keeps the sequences
 * in order plus a current one that receives new items through abstract hooks a subclass provides,
 * and maps a linear index to a sequence and an offset within that sequence's list. Its enumerator
 * walks the sequences in turn, delegating to each RepeatedSequence's enumerator. Both enumerators
 * can save their place as an IListPosition and be rebuilt from it to resume. Several IList members
 * are accepted but do nothing.
 */
using System;
using System.Collections;

namespace Xceed.Reporting.Paper
{
	#region RepeatedList [abstract class]
	/// <summary>
	/// CreateSequence is called from this base constructor, so a subclass's implementation runs
	/// before the subclass's own constructor body.
	/// </summary>
	abstract class RepeatedList : IList, IPositionedEnumerable
	{
		public RepeatedList()
		{
			// Starts with one infinitely repeated sequence, which becomes the current sequence.
			AddNewSequence();
		}

		#region Methods

		/// <summary>
		/// Removes every sequence but leaves m_currentSequence pointing at the last one added;
		/// IList.Clear also starts a fresh sequence.
		/// </summary>
		public void ClearAll()
		{
			m_sequences.Clear();
		}

		/// <summary>
		/// Reads and writes the repetition count of the current sequence only.
		/// </summary>
		public int NumRepetitions
		{
			get
			{
				return m_currentSequence.NumRepetitions;
			}
			set
			{
				m_currentSequence.NumRepetitions = value;
			}
		}

		public void AddNewSequence()
		{
			AddNewSequence( -1 );
		}

		/// <summary>
		/// A negative count (the -1 default) means the sequence repeats forever. The new sequence
		/// is appended and becomes current, so later IList.Add calls go to it.
		/// </summary>
		public void AddNewSequence(int numRepetitons)
		{
			RepeatedSequence repeatedSequence = CreateSequence();
			repeatedSequence.NumRepetitions = numRepetitons;

			Add( repeatedSequence );
		}

		/// <summary>
		/// Equal when both lists hold the same number of sequences and each pair, taken in order,
		/// matches by RepeatedSequence.Equals.
		/// </summary>
		public override bool Equals(object o)
		{
			RepeatedList repetitionList = (RepeatedList)o;

			bool equals = ( m_sequences.Count == repetitionList.m_sequences.Count );

			if( equals )
			{
				int sequencesCount = ( m_sequences.Count );
				for( int i = 0; i < sequencesCount; i++ )
				{
					if( !m_sequences[i].Equals( repetitionList.m_sequences[i] ) )
					{
						equals = false;
						break;
					}
				}
			}

			return equals;
		}

		public override int GetHashCode()
		{
			return base.GetHashCode ();
		}
		#endregion

		#region IList implementation

		bool IList.IsReadOnly
		{
			get
			{
				return true;
			}
		}

		/// <summary>
		/// Maps the linear index to a sequence and an offset in its underlying list, then reads or
		/// writes that list entry; throws ArgumentOutOfRangeException when no sequence holds the
		/// index.
		/// </summary>
		object IList.this[ int index ]
		{
			get
			{
				RepeatedSequence sequence;
				if( GetIndexInSequence( index, out sequence, out index ) )
					return sequence.List[ index ];

				throw new ArgumentOutOfRangeException();
			}
			set
			{
				RepeatedSequence sequence;
				if( GetIndexInSequence( index, out sequence, out index ) )
				{
					sequence.List[ index ] = value;
					return;
				}

				throw new ArgumentOutOfRangeException(); 
			}
		}

		/// <summary>
		/// Subtracts each sequence's repeated Count until the index falls inside one, then reduces
		/// it modulo that sequence's list length. Example: A = [a, b] × 3 (Count 6) then B = [x]
		/// forever; index 7 skips A (7 − 6 = 1) and lands in B at 1 % 1 = 0, giving x, while index
		/// 4 gives 4 % 2 = 0 in A, giving a. A sequence with Count above zero has a non-empty list,
		/// so the modulo never divides by zero.
		/// </summary>
		protected bool GetIndexInSequence( int linearIndex, out RepeatedSequence sequence, out int indexInSequence )
		{
			sequence = null;
			indexInSequence = -1;

			int itemCount;
			int index = linearIndex;
			// If a full pass leaves the index unchanged, no sequence has items and false is
			// returned; otherwise the pass repeats with the reduced index, so an index past the
			// total wraps round. Example: with only A above, index 8 becomes 2 after one pass and
			// is then found in A.
			do
			{
				linearIndex = index;
				foreach( RepeatedSequence seq in m_sequences )
				{
					itemCount = seq.Count;
					if( index < itemCount )
					{
						itemCount = seq.List.Count;
						index = ( index % itemCount );

						sequence = seq;
						indexInSequence = index;

						return true;
					}

					index -= itemCount;
				}
			}
			while( linearIndex != index );

			return false;
		}
		#region Not supported methods
		/// <summary>
		/// These members do nothing and raise no error; Contains always reports false and IndexOf
		/// always 0.
		/// </summary>
		void IList.RemoveAt(   int index   )
		{
		}

		void IList.Insert(   int index, Object value   )
		{
		}

		void IList.Remove(   Object value   )
		{
		}

		bool IList.Contains( object value )
		{
			return false;
		}
		#endregion
		#region ClearItems() - Supported method
		/// <summary>
		/// Unlike ClearAll, this leaves one fresh infinite sequence as the current one.
		/// </summary>
		void IList.Clear()
		{
			m_sequences.Clear();
			AddNewSequence();
		}
		#endregion
		#region IndexOf() - Not supported method
		int IList.IndexOf(   Object value   )
		{
			return 0;
		}
		#endregion
		#region Add() - Supported method
		/// <summary>
		/// Hands the item to the subclass hook for the current sequence and returns whatever index
		/// that hook reports.
		/// </summary>
		int IList.Add(   Object value   )
		{
			return AddToSequence( value, m_currentSequence );
		}
		#endregion
		#region IsFixedSize - Supported property
		bool IList.IsFixedSize
		{
			get
			{
				return false;
			}
		}
		#endregion
		#endregion IList implementation

		#region ICollection properties
		bool ICollection.IsSynchronized
		{
			get
			{
				return false;
			}
		}
		#region Count - Supported property
		/// <summary>
		/// Sums the sequences' repeated counts but stops at the first infinite one and returns
		/// Int32.MaxValue, so sequences after it are not counted. Example: counts 6 and MaxValue
		/// give MaxValue; counts 6 and 2 give 8.
		/// </summary>
		int ICollection.Count
		{
			get
			{
				int itemCount = 0;
				foreach( RepeatedSequence seq in m_sequences )
				{
					int cnt = seq.Count;
					if( cnt >= Int32.MaxValue )
					{
						itemCount = cnt;
						break;
					}
					itemCount += cnt;
				}

				return itemCount;
			}
		}
		#endregion
		#region CopyTo() - Not supported method
		void ICollection.CopyTo( Array array, int index )
		{
		}
		#endregion
		object ICollection.SyncRoot
		{
			get
			{
				return null;
			}
		}
		#endregion

		#region IEnumerable and IParentedEnumerable
		/// <summary>
		/// Enumerates from the first sequence; GetEnumerator(position) resumes from a position
		/// saved by GetCurrentPosition, and a null position also starts from the beginning.
		/// </summary>
		public IEnumerator GetEnumerator()
		{
			return new RepeatedList.PositionedEnumerator( m_sequences );
		}
		
		#region GetEnumerator() - Supported method
		public IPositionedEnumerator GetEnumerator( IListPosition position )
		{
			if( position == null )
				return new RepeatedList.PositionedEnumerator( m_sequences );

			return new RepeatedList.PositionedEnumerator( position );
		}
		#endregion
		
		#endregion IEnumerable and IParentedEnumerable

		/// <summary>
		/// Appending a sequence always makes it current.
		/// </summary>
		protected void Add(RepeatedSequence sequence)
		{
			m_sequences.Add( sequence );
			m_currentSequence = sequence;
		}
		/// <summary>
		/// Unlike IList.Add, this creates a sequence first if none is current.
		/// </summary>
		protected int AddToSequence(object value)
		{
			RepeatedSequence sequence = ObtainCurrentSequence();

			return AddToSequence( value, sequence );
		}

		protected void InsertToSequence(int index, object value)
		{
			RepeatedSequence sequence = ObtainCurrentSequence();

			InsertToSequence( index, value, sequence );
		}

		#region Fields
		/// <summary>
		/// Sequences in order; m_currentSequence is the one most recently appended, or null before
		/// any.
		/// </summary>
		protected System.Collections.ArrayList m_sequences = new System.Collections.ArrayList( 1 );
		protected RepeatedSequence m_currentSequence = null;
		#endregion

		#region Current sequence property
		public RepeatedSequence ActiveSequence
		{
			get
			{
				return m_currentSequence;
			}
		}

		/// <summary>
		/// ActiveSequence and CurrentSequence return m_currentSequence as it is; only this method
		/// creates a sequence when it is null.
		/// </summary>
		public RepeatedSequence ObtainCurrentSequence()
		{
			if( m_currentSequence == null )
				AddNewSequence();

			return m_currentSequence;
		}
		#endregion

		#region Properties
		#region CurrentSequence

		public RepeatedSequence CurrentSequence
		{
			get
			{
				return m_currentSequence;
			}
		}
		#endregion
		#endregion Properties

		#region Abstract methods
		protected abstract RepeatedSequence CreateSequence();
		protected abstract int AddToSequence( object avalue, RepeatedSequence sequence );
		protected abstract void InsertToSequence( int index, object value, RepeatedSequence sequence );
		#endregion Abstract methods

		#region PositionedEnumerator [class]
		/// <summary>
		/// Enumerates RepeatedLists' items
		/// </summary>
		public class PositionedEnumerator : IPositionedEnumerator
		{
			/// <summary>
			/// Starts before the first sequence; the first MoveNext opens sequence 0.
			/// </summary>
			public PositionedEnumerator( System.Collections.IList sequences )
			{
				m_sequences = sequences;
				Reset();
			}

			/// <summary>
			/// Rebuilds the state saved in a Position: the same sequence list, the sequence index
			/// and a resumed inner enumerator; any other IListPosition type throws
			/// InvalidCastException.
			/// </summary>
			public PositionedEnumerator( IListPosition position )
			{
				Position castPosition = position as Position;
				if( castPosition == null )
					throw new InvalidCastException();

				m_sequences = castPosition.Sequences;
				m_sequenceIndex = castPosition.SequenceIndex;

				if( castPosition.PositionedSequenceEnumerator != null )
				{
					m_enumerator = new RepeatedSequence.PositionedEnumerator( castPosition.PositionedSequenceEnumerator );
				}
				else
					m_enumerator = null;
			}

			#region IEnumerator Members

			public void Reset()
			{
				m_sequenceIndex = -1;
				m_enumerator = null;
			}

			public object Current
			{
				get
				{
					return m_enumerator.Current;
				}
			}

			/// <summary>
			/// When the inner enumerator ends, opens the next sequence, wrapping from the last back
			/// to the first, and skips empty ones. False comes back only when the search returns to
			/// the starting sequence with every one found empty, or when there are no sequences;
			/// while any sequence has items, enumeration keeps cycling through them.
			/// </summary>
			public bool MoveNext()
			{
				bool moveNext = true;
				bool tryNextSequence = false;

				int oldSequenceIndex = m_sequenceIndex;
				// Before the first call the starting point counts as the last sequence, so the
				// search covers sequence 0 through the last once.
				if( oldSequenceIndex < 0 )
					oldSequenceIndex = m_sequences.Count - 1;

				do
				{
					// Cleared on each pass; a successful inner move jumps via continue to the loop
					// test, which then fails, so true is returned at once.
					tryNextSequence = false;

					// if there is an enumerator currently in use...
					if( m_enumerator != null )
					{
						// if the enumeracon succeeds, return
						if( moveNext = m_enumerator.MoveNext() )
							continue;
					}

					//... otherwise, go to the next sequence
					int cnt = m_sequences.Count;
					if( ++m_sequenceIndex >= cnt )
					{
						m_sequenceIndex = 0;
						if( cnt <= 0 )
							return false;
					}

					IPositionedEnumerable sequence = (IPositionedEnumerable)m_sequences[ m_sequenceIndex ];
					m_enumerator = sequence.GetEnumerator( null );
					m_enumerator.Reset();

					// this sequence may be empty
					if( !( moveNext = m_enumerator.MoveNext() ) )
					{
						// Only an empty sequence other than the starting one leads to trying the
						// next; reaching the starting one again ends the search.
						if( m_sequenceIndex != oldSequenceIndex )
							tryNextSequence = true;
						else
						{
							m_enumerator = null;
							moveNext = false;
						}
					}
				}
				while( tryNextSequence );

				return moveNext;
			}

			#endregion

			#region IParentedEnumerator Members

			/// <summary>
			/// Snapshots the list, the index and the inner enumerator's own position; it needs an
			/// active inner enumerator, so call it only after MoveNext has returned true.
			/// </summary>
			public IListPosition GetCurrentPosition()
			{
				return new Position( m_sequences, m_sequenceIndex, m_enumerator );
			}

			#region protected class Position
			protected class Position : IListPosition
			{
				public System.Collections.IList Sequences;
				public int SequenceIndex;
				public IListPosition PositionedSequenceEnumerator;

				public Position( System.Collections.IList sequences, int sequenceIndex, IPositionedEnumerator enumerator )
				{
					this.Sequences = sequences;
					this.SequenceIndex = sequenceIndex;
					this.PositionedSequenceEnumerator = enumerator.GetCurrentPosition();
				}
			}
			#endregion protected class Position

			#endregion

			protected System.Collections.IList m_sequences;
			protected int m_sequenceIndex;
			protected IPositionedEnumerator m_enumerator;
		}
		#endregion PositionedEnumerator [class]
	}

	#endregion RepeatedList [abstract class]

	#region RepeatedSequence
	/// <summary>
	/// One underlying list with a repetition count; a negative count means endless repetition.
	/// </summary>
	internal class RepeatedSequence : IPositionedEnumerable
	{
		#region Constructors
		/// <summary>
		/// Without a count the sequence repeats forever.
		/// </summary>
		public RepeatedSequence( System.Collections.IList list )
		{
			List = list;
			InfiniteRepetition = true;
		}

		public RepeatedSequence( System.Collections.IList list, int repetitions )
		{
			List = list;
			NumRepetitions = repetitions;
		}

		/// <summary>
		/// Equal when repetition counts and list lengths match and the items are equal pairwise by
		/// their own Equals.
		/// </summary>
		public override bool Equals(object o)
		{
			RepeatedSequence repetition =(RepeatedSequence)o;

			bool equals = ( NumRepetitions == repetition.NumRepetitions )
				&& ( List.Count == repetition.List.Count );

			if( equals )
			{
				int listCount = ( List.Count );
				for( int i = 0; i < listCount; i++ )
				{
					if( !List[i].Equals( repetition.List[i] ) )
					{
						equals = false;
						break;
					}
				}
			}

			return equals;
		}

		public override int GetHashCode()
		{
			return base.GetHashCode ();
		}

		#endregion


		#region IParentedEnumerable Members

		public IPositionedEnumerator GetEnumerator( IListPosition position )
		{
			if( position == null )
				return new PositionedEnumerator( this );

			return new PositionedEnumerator( position );
		}

		#endregion

		#region IEnumerable Members

		public System.Collections.IEnumerator GetEnumerator()
		{
			return new PositionedEnumerator( this );
		}

		#endregion

		#region Public fields
		public System.Collections.IList List;
		public int NumRepetitions;
		#endregion Public fields

		#region Public properties
		/// <summary>
		/// Number of items the sequence yields: 0 for an empty list, Int32.MaxValue when infinite,
		/// otherwise length × repetitions, e.g. 3 items × 2 = 6.
		/// </summary>
		public int Count
		{
			get
			{
				int count = List.Count;

				if( count > 0 )
				{
					if( InfiniteRepetition )
						count = Int32.MaxValue;
					else
						count *= NumRepetitions;
				}

				return count;
			}
		}

		/// <summary>
		/// Infinite when NumRepetitions is negative; the setter stores -1 whatever value is
		/// assigned.
		/// </summary>
		public bool InfiniteRepetition
		{
			get
			{
				return ( NumRepetitions < 0 );
			}

			set
			{
				NumRepetitions = -1;
			}
		}
		#endregion Public properties

		#region PositionedEnumerator [class]
		/// <summary>
		/// Walks the list index by index and restarts at 0 after each pass until the repetitions
		/// run out; all state lives in a Position so it can be copied and restored.
		/// </summary>
		public class PositionedEnumerator : IPositionedEnumerator
		{
			public PositionedEnumerator( RepeatedSequence sequence )
			{
				m_data = new Position( sequence );
				Reset();
			}

			/// <summary>
			/// Uses the given Position object itself, not a copy, so moving this enumerator also
			/// moves that saved position.
			/// </summary>
			public PositionedEnumerator( IListPosition position )
			{
				Position castPosition = position as Position;
				if( castPosition == null )
					throw new InvalidCastException();

				m_data = castPosition;
			}

			#region IEnumerator Members

			/// <summary>
			/// Reloads the repetition budget from the sequence and puts the index before the first
			/// item.
			/// </summary>
			public void Reset()
			{
				m_data.Repetition = m_data.Sequence.NumRepetitions;
				m_data.Index = -1;
			}

			/// <summary>
			/// Returns null once the index has run past the end of the list.
			/// </summary>
			public object Current
			{
				get
				{
					int cnt =m_data.Sequence.List.Count;
					if( m_data.Index < cnt )
						return m_data.Sequence.List[ m_data.Index ];
					else
						return null;
				}
			}

			/// <summary>
			/// Trace for [a, b] with 2 repetitions: Reset gives index −1 and budget 2; moves yield
			/// a and b, then index 2 ends a pass, the budget drops to 1 and the index returns to 0
			/// for a and b again; at the next end it drops to 0 and MoveNext returns false. A
			/// negative budget never runs out, and an empty list returns false at once.
			/// </summary>
			public bool MoveNext()
			{
				bool moveNext = true;

				int count = m_data.Sequence.List.Count;
				if( ++m_data.Index >= count )
				{
					moveNext = ( m_data.Repetition >= 0 ? ( --m_data.Repetition > 0 ) : true );

					// begin from the begining
					if( moveNext )
					{
						m_data.Index = 0;

						if( count <= 0 )
							moveNext = false;
					}
				}

				return moveNext;
			}

			#endregion

			#region IParentedEnumerator Members

			/// <summary>
			/// Returns a copy of the current state, so later moves do not change the saved
			/// position.
			/// </summary>
			public IListPosition GetCurrentPosition()
			{
				return new Position( m_data );
			}

			#region protected class Position
			protected class Position : IListPosition
			{
				public RepeatedSequence Sequence;
				public int Index;
				public int Repetition;

				/// <summary>
				/// The Index and Repetition set here are overwritten by Reset in the enumerator's
				/// sequence constructor.
				/// </summary>
				public Position( RepeatedSequence sequence )
				{
					this.Sequence		= sequence;
					this.Index			= 0;
					this.Repetition		= 0;
				}

				public Position( Position position )
				{
					Sequence			= position.Sequence;
					Index				= position.Index;
					Repetition			= position.Repetition;
				}
			}
			#endregion protected class Position

			#endregion

			#region Fields
			protected Position m_data;
			#endregion
		}
		#endregion PositionedEnumerator [class]

	}
	#endregion RepeatedSequence
}
