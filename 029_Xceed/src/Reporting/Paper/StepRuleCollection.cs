/*
 * Holds StepRule objects and picks the rule that governs a value by scanning from the last rule
 * toward the first, taking the first one whose From to To range contains the value. When no rule
 * applies, the value is only clamped to the caller's min and max, and both deltas are zero. The
 * adjustment overload first lets the covering rule decide whether the move crosses a step. If it
 * does, it looks up the rule at the adjusted position, so a move can pass into another rule's
 * range.
 */
using System;
using System.Collections;

namespace Xceed.Reporting.Paper
{
	internal class StepRuleCollection : CollectionBase
	{
		public StepRuleCollection()
		{
		}

		public StepRuleCollection( StepRule item )
		{
			Add( item );
		}

		public StepRuleCollection( params double[] items )
		{
			InnerList.AddRange( items );
		}

		public StepRuleCollection( double from, double to, double step )
		{
			InnerList.Add( new StepRule( from, to, step ) );
		}

		public StepRuleCollection( double from, double step )
		{
			InnerList.Add( new StepRule( from, step ) );
		}

		public StepRuleCollection( double step )
		{
			InnerList.Add( new StepRule( step ) );
		}

		public static implicit operator StepRuleCollection( StepRule rule )
		{
			return new StepRuleCollection( rule );
		}

		public double Snap( ref double value, double min, double max )
		{
			double negativeDelta, positiveDelta;
			return Snap( ref value, out negativeDelta, out positiveDelta, min, max );
		}

		/// <summary>
		/// Scanning stops early at the first rule whose To lies below the value. That case, like
		/// finding no rule, falls to SnapMinMax.
		/// </summary>
		public double Snap( ref double value, out double negativeDelta,
			out double positiveDelta, double min, double max )
		{
			double clipped;
			double valueSaved = value;

			clipped = 0;
			negativeDelta = 0;
			positiveDelta = 0;

			double to;

			int pos = InnerList.Count;
			while( --pos >= 0 )
			{
				StepRule r = ( StepRule )InnerList[ pos ];
				to = r.To;
				if( valueSaved <= to && valueSaved >= r.From )
				{
					clipped = r.Snap( ref value, out negativeDelta, out positiveDelta, min, max );
					break;
				}
				else if( valueSaved > to )
				{
					pos = -1;
					break;
				}
			}

			if( pos < 0 )
			{
				clipped = SnapMinMax( ref value, min, max );
				positiveDelta = 0;
				negativeDelta = 0;
			}

			return clipped;
		}

		public double Snap( ref double validValue, double adjustment, out double negativeDelta,
			out double positiveDelta, double min, double max )
		{
			double clipped;
			double validValueSaved = validValue;

			clipped = 0;
			positiveDelta = 0;
			negativeDelta = 0;

			double oldValue, to;

			int pos = InnerList.Count;
			while( --pos >= 0 )
			{
				StepRule r = ( StepRule )InnerList[ pos ];
				to = r.To;
				if( validValueSaved <= to && validValueSaved >= r.From )
				{
					oldValue = validValueSaved;
					clipped = r.Snap( ref validValueSaved, adjustment, out negativeDelta,
						out positiveDelta, min, max );

					// The covering rule moved the value, so the raw adjusted position is looked up
					// again, and the first pass's snapped value and residue are passed along for
					// reuse.
					if( adjustment != 0 && validValueSaved != oldValue )
					{
						validValue += adjustment;
						clipped = Snap( ref validValue, ref negativeDelta, ref positiveDelta,
							validValueSaved, clipped, min, max, r );

					}
					else
						validValue = validValueSaved;
					break;
				}
				else if( validValueSaved > to )
				{
					pos = -1;
					break;
				}
			}

			// When no rule covers the starting value, the adjustment is applied directly and the
			// result is snapped as a plain value.
			if( pos < 0 )
			{
				validValue += adjustment;
				clipped = Snap( ref validValue, out negativeDelta,
					out positiveDelta, min, max );
			}

			return clipped;
		}

		/// <summary>
		/// When the adjusted value lands in cachedRule, the value and residue from the first pass
		/// are kept; any other rule snaps it afresh.
		/// </summary>
		protected double Snap( ref double value, ref double negativeDelta, ref double positiveDelta,
			double snappedValue, double clipped, double min, double max, StepRule cachedRule )
		{
			double valueSaved = value;
			double to;

			int pos = InnerList.Count;
			while( --pos >= 0 )
			{
				StepRule r = ( StepRule )InnerList[ pos ];
				to = r.To;
				if( valueSaved <= to && valueSaved >= r.From )
				{
					if( r != cachedRule )
						clipped = r.Snap( ref value, out negativeDelta, out positiveDelta, min, max );
					else
						value = snappedValue;
					break;
				}
				else if( valueSaved > to )
				{
					pos = -1;
					break;
				}
			}

			if( pos < 0 )
			{
				clipped = SnapMinMax( ref value, min, max );
				negativeDelta = 0;
				positiveDelta = 0;
			}

			return clipped;
		}

		/// <summary>
		/// Clamps the value and returns the overshoot. With min 0 and max 100, 107 becomes 100 and
		/// returns 7; values inside the range return 0.
		/// </summary>
		protected double SnapMinMax( ref double value, double min, double max )
		{
			double clipped;
			double valueSaved = value;

			clipped = 0;
			if( valueSaved < min )
			{
				clipped = valueSaved - min;
				valueSaved = min;
			}
			else if( valueSaved > max )
			{
				clipped = valueSaved - max;
				valueSaved = max;
			}

			value = valueSaved;
			return clipped;
		}

		/// <summary>
		/// Walks back from the end past each rule that compares greater than item and inserts at
		/// that index, or at 0 if it runs off the start. A null item is ignored and −1 returned.
		/// </summary>
		public int Add( StepRule item )
		{
			int addedPos;

			if( item != null )
			{
				addedPos = InnerList.Count - 1;
				while( addedPos >= 0 && item.CompareTo( InnerList[ addedPos ] ) < 0 )
					addedPos--;
				if( addedPos < 0 )
					addedPos = 0;
				InnerList.Insert( addedPos, item );
			}
			else
				addedPos = -1;

			return addedPos;
		}

		public void Remove( StepRule item )
		{
			if( item != null )
				InnerList.Remove( item );
		}


	}
}
