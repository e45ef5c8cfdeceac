/*
 * A step rule defines a grid of points From + k·Step within the range From to To, and snaps values
 * onto it. Snapping rounds a value to a grid point toward From and clamps it into the allowed
 * range. The offset removed is returned, and negativeDelta and positiveDelta give how far the
 * value may move down or up to the next point or range edge.
 */
using System;

namespace Xceed.Reporting.Paper
{
	internal class StepRule : IComparable
	{
		protected double m_from;
		protected double m_to;
		protected double m_step;

		public StepRule()
		{
			From = 0;
			To = double.PositiveInfinity;
			Step = 0;
		}

		public StepRule( double from, double to, double step )
		{
			From = from;
			To = to;
			Step = step;
		}

		public StepRule( double from, double step ) : this( from, Double.PositiveInfinity, step )
		{
		}

		public StepRule( double step ) : this( 0, Double.PositiveInfinity, step )
		{
		}

		/// <summary>
		/// Orders rules by From, then by To; any object that is not a StepRule makes this rule
		/// compare greater.
		/// </summary>
		public int CompareTo( object o )
		{
			double result;

			StepRule rule = o as StepRule;

			if( rule != null )
			{
				if( ( result = this.From - rule.From ) == 0.0 )
					result = this.To - rule.To;
			}
			else
				result = 1;

			if( result < 0 )
				return -1;
			else if( result > 0 )
				return 1;
			return 0;
		}

		protected double SnapCore( double from, double to, ref double value, out double negativeDelta,
			out double positiveDelta )
		{
			double returnValue;
			double valueSnapped = value;
			// Removes the remainder past the grid. With From 0 and Step 5, the value 12 becomes 10
			// and the call returns 2; −7 becomes −5 because % keeps the sign.
			valueSnapped -= ( valueSnapped - m_from ) % m_step;
			ComputeDeltas( from, to, ref valueSnapped, out negativeDelta, out positiveDelta );
			returnValue = value - valueSnapped;
			value = valueSnapped;
			return returnValue;
		}

		protected void ComputeDeltas( double from, double to, ref double value, out double negativeDelta,
			out double positiveDelta )
		{
			if( value < from )
			{
				value = from;
				positiveDelta = m_step;
				negativeDelta = 0;
				return;
			}
			else if( value >= to )
			{
				value = to;
				positiveDelta = 0;
			}
			else
			{
				double tmpMax;
				// This is the last grid point not above to. When To is infinite the remainder is
				// NaN, which the check below treats as a full step of room.
				tmpMax = to - ( to - m_from ) % m_step;
				if( tmpMax < from )
					tmpMax = from;

				if( value < tmpMax || Double.IsNaN( tmpMax ) )
					positiveDelta = m_step;
				else
					positiveDelta = to - value;
			}

			double tmpMin;

			// Near the bottom the downward room shrinks to from − value. With from 0 and step 5,
			// the value 3 gets −3, while 20 gets −5.
			tmpMin = from + m_step;
			if( tmpMin > to )
				tmpMin = to;

			if( value > tmpMin )
				negativeDelta = -m_step;
			else
				negativeDelta = from - value;
		}

		public double Snap( ref double value )
		{
			double negativeDelta, positiveDelta;
			return SnapCore( m_from, m_to, ref value, out negativeDelta, out positiveDelta );
		}

		public double Snap( ref double value, out double negativeDelta,
			out double positiveDelta, double min, double max )
		{
			// Make sure the min and max are cool.
			double minValidated;
			// Narrows the caller's range to the part that lies inside this rule's From to To.
			if( min >= m_from )
				minValidated = min;
			else
				minValidated = m_from;
			double maxValidated;
			if( max <= m_to )
				maxValidated = max;
			else
				maxValidated = m_to;

			return SnapCore( minValidated, maxValidated, ref value, out negativeDelta, out positiveDelta );
		}

		/// <summary>
		/// Moves within one step leave validValue unchanged and return the whole adjustment as
		/// residue. With From 0, Step 5 and value 20, an adjustment of +7 snaps to 25 and returns
		/// 2.
		/// </summary>
		public double Snap( ref double validValue, double adjustment, out double negativeDelta,
			out double positiveDelta, double min, double max )
		{
			double clipped;

			// Make sure the min and max are cool.
			double minValidated;
			if( min >= m_from )
				minValidated = min;
			else
				minValidated = m_from;
			double maxValidated;
			if( max <= m_to )
				maxValidated = max;
			else
				maxValidated = m_to;

			double value = validValue;

			// Calculating manually deltas to avoid additional
			// computing of the rule inside CollectionStepRule
			ComputeDeltas( minValidated, maxValidated, ref value, out negativeDelta, out positiveDelta );
			value = validValue + adjustment;

			bool rangeReachedAfterAdjustment;

			if( adjustment < 0 )
			{
				rangeReachedAfterAdjustment = adjustment < negativeDelta;
				if( rangeReachedAfterAdjustment )
				{
					// On a downward overshoot this rounds up to the next grid point: 20 − 7 gives
					// 13, which becomes 15.
					double step = ( value - m_from ) % m_step;
					if( step != 0.0 )
					{
						value -= step;
						value += m_step;
					}
				}
			}
			else
				rangeReachedAfterAdjustment = adjustment > positiveDelta;


			if( rangeReachedAfterAdjustment )
			{				
				validValue = value;
				clipped = SnapCore( minValidated, maxValidated, ref validValue,
					out negativeDelta, out positiveDelta );
			}
			else
				clipped = adjustment;

			return clipped;
		}

		public double From
		{
			get
			{
				return m_from;
			}
			set
			{
				m_from = value;
			}
		}

		public double To
		{
			get
			{
				return m_to;
			}
			set
			{
				m_to = value;
			}
		}

		public double Step
		{
			get
			{
				return m_step;
			}
			set
			{
				m_step = value;
			}
		}
	}
}
