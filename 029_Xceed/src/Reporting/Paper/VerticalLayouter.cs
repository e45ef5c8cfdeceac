/*
 * Stacks the children of a group area along the vertical axis: heights add up and widths are
 * merged, as the vertical side of GroupLayouter. For sizing, AskChildrenSizeLimits walks the
 * header, the children and the footer, asks each auto-laid-out child for its min/max, and takes
 * spacing and each child's minimum height out of the remaining constraints. For layout,
 * LayoutAreas runs PreLayout, which triages the children in LayoutTriageCore and then distributes
 * space through the three LayoutDistribute overrides, and then LayoutAssignBounds, which places
 * the children top-to-bottom or bottom-to-top. A GroupLayouter.Control created for each pass
 * carries the state these steps share, and the heights they compute are written into each child's
 * Results.Bounds.
 */
using System;
using System.Collections;

using Xceed.Utils.Collections;
using Xceed.Utils.Data.Providers;
using Xceed.Utils.Globalizations;

namespace Xceed.Reporting.Paper
{
	/// <summary>
	/// Vertical flavour of the group layouter; the base class drives the algorithm and calls back
	/// into the axis-specific overrides below.
	/// </summary>
	internal class VerticalLayouter : GroupLayouter, IVerticalLayouter, IGroupLayouter, IDirectionalLayouter
	{
		#region AreaLayouter Members

		/// <summary>
		/// Reports the primary axis so the base class treats this layouter as stacking vertically.
		/// </summary>
		public override Axis ToAxis()
		{
			return Axis.Vertical;
		}

		#endregion

		#region GroupLayouter Members

		/// <summary>
		/// Acts only when the requested axis includes the Vertical flag; it runs a PreLayout so
		/// that child heights get distributed, and ignores both its success flag and its needed
		/// space.
		/// </summary>
		protected override void ApplyAspect(
			object context,
			Axis axis,
			ILayoutable groupLayoutable,
			GroupArea groupArea,
			GroupAreaResults groupAreaResults,
			SizeLimits constraints,
			LayoutableCollection parentList )
		{
			if( ( axis & Axis.Vertical ) != 0 )
			{
				SizeD neededSpace;

				GroupLayouter.Control control = new GroupLayouter.Control();
				// The trial rectangle starts at the origin and takes the largest size the
				// constraints allow.
				RectangleD rectangle = new RectangleD( PointD.Empty, constraints.MaxSize );

				this.PreLayout( control, groupLayoutable, groupArea, groupAreaResults, rectangle, out neededSpace, parentList, context );
			}
		}

		/// <summary>
		/// Measures the children in order and returns the child where the stack stopped fitting, or
		/// null if none did; count includes every enumerated child, whether auto-laid-out or not.
		/// On entry aspectAxis says whether the vertical aspect was imposed from above, and on exit
		/// it holds the OR of the aspect axes of the children merged into the limits. spaceNeeded
		/// reports the shortfall, and childrenSizeLimits accumulates heights as sums and widths as
		/// merges.
		/// </summary>
		protected override ILayoutable AskChildrenSizeLimits(
			object context,
			ILayoutable groupLayoutable,
			GroupArea groupArea,
			System.Collections.IEnumerable layoutables,
			GroupAreaResults groupAreaResults,
			SizeLimits childrenSizeLimits,
			SizeLimits constraints,
			LayoutableCollection parentList,
			ref Axis aspectAxis,
			out int count,
			out SizeD spaceNeeded )
		{
			bool okay;
			MinMax minmax;
			SizeLimits sizeLimits;

			// The first auto-laid-out child; it becomes the cut point if the merged limits from
			// removed-children mode still fail the original constraints.
			ILayoutable firstUnacceptableLayoutable = null;
			ILayoutable firstUnacceptableChild = null;
			// These three hold the cut point, the children limits and the shortfall that were
			// snapshotted the first time the stack overflowed in removed-children mode.
			ILayoutable firstAcceptableChild = null;
			SizeLimits secondaryAxisSizeLimits = null;
			SizeD realSpaceNeeded = Limits.EmptySize;

			spaceNeeded = Limits.EmptySize;

			// A copy of the untouched constraints, because constraints is consumed child by child
			// and the reset helper restores it from this copy.
			sizeLimits = new SizeLimits( constraints );

			IPositionedEnumerator spacingEnumerator = null;
			SizeD childrenSpaceNeeded = Limits.EmptySize;
			float spacingValue = 0f;
			float spacingValueTotal = 0f;

			// spacingValue is still 0 here, so this only resets the minimum and default widths to
			// zero before the width merges begin.
			this.SetupMergeableSizeLimits( childrenSizeLimits, spacingValue );

			SizeLimits innerSizeLimits = new SizeLimits();

			bool anyOccupiedSpace = false;

			bool allFixedChildHeight = true;

			constraints.MaxSize += childrenSpaceNeeded;

			Axis aspectAxisAbove = aspectAxis;

			// The vertical aspect counts as imposed when the incoming axis has the Vertical flag;
			// aspectAxis is then cleared so it can be rebuilt from the children.
			bool aspectGivenFromAbove = ( ( aspectAxisAbove & Axis.Vertical ) != 0 );

			aspectAxis = Axis.None;

			// In removed-children mode an overflow does not end the scan: the state is snapshotted
			// once, the constraints are restored, and the remaining children are still measured so
			// that their widths count.
			bool useRemovedChildrenSizeLimits = ( groupArea.UseRemovedChildrenSizeLimits )
				&& ( ( !aspectGivenFromAbove ) || ( !constraints.IsHeightFixed() ) );

			count = 0;

			bool inRemovedChildren = false;

			// The enumerator visits the group's header and footer as well as the given children.
			GroupLayouter.LayoutableEnumerator childrenEnumerator = new GroupLayouter.LayoutableEnumerator( layoutables, groupArea.Header, groupArea.Footer );
			childrenEnumerator.Reset();

			while( childrenEnumerator.MoveNext() )
			{
				ILayoutable childLayoutable = ( ILayoutable )childrenEnumerator.Current;
				count++;

				Area childArea = childLayoutable.Area;
				AreaResults childResults = childLayoutable.Results;
				Layouter childLayouter = childArea.Layouter;

				// Children that are not auto-laid-out are measured but take no space, count toward
				// no limits, and are never chosen as a cut point.
				if( ! AreaLayouter.IsAutoLayout( childArea ) )
				{
					childLayouter.AskMinMax( context, childLayoutable, sizeLimits, parentList, out spaceNeeded );
					continue;
				}

				if( firstUnacceptableLayoutable == null )
					firstUnacceptableLayoutable = childLayoutable;

				// Spacing to insert before this child, taken from the base class through this
				// class's vertical spacing getters.
				spacingValue = this.GetSpacingValue(
					ref spacingEnumerator,
					ref spacingValueTotal,
					groupArea,
					groupAreaResults,
					childrenEnumerator.HeaderFooter,
					childLayoutable,
					childrenEnumerator.Header,
					childrenEnumerator.Footer );

				// A negative remaining size means earlier children already overdrew it; the
				// overdraw becomes the shortfall, so a MaxSize.Height of -12 reports a Height of
				// 12.
				if( ( constraints.MaxSize.Height < 0 ) || ( constraints.MaxSize.Width < 0 ) )
				{
					spaceNeeded.Width = -constraints.MaxSize.Width;
					spaceNeeded.Height = -constraints.MaxSize.Height;

					firstUnacceptableChild = childLayoutable;

					// Without removed-children mode the scan ends at the first overflow; with it
					// the helper restores the constraints and this child is measured anyway.
					if( !useRemovedChildrenSizeLimits )
						break;

					AskChildrenSizeLimitsResetControlVariables(
						ref inRemovedChildren,
						ref realSpaceNeeded,
						ref spaceNeeded,
						ref firstAcceptableChild,
						ref firstUnacceptableChild,
						ref secondaryAxisSizeLimits,
						childrenSizeLimits, constraints, sizeLimits );
				}

				childrenSpaceNeeded.Height = spacingValue;
				constraints.MaxSize.Height -= childrenSpaceNeeded.Height;

				// Keeps the minimum height no larger than the maximum after the spacing is taken
				// off.
				if( constraints.MinSize.Height > constraints.MaxSize.Height )
					constraints.MinSize.Height = constraints.MaxSize.Height;

				if( constraints.MaxSize.Height < 0 ) // then it won't fit (even if if tell us it does)
				{
					spaceNeeded.Width = -constraints.MaxSize.Width;
					spaceNeeded.Height = -constraints.MaxSize.Height;

					firstUnacceptableChild = childLayoutable;

					if( !useRemovedChildrenSizeLimits )
						break;

					AskChildrenSizeLimitsResetControlVariables(
						ref inRemovedChildren,
						ref realSpaceNeeded,
						ref spaceNeeded,
						ref firstAcceptableChild,
						ref firstUnacceptableChild,
						ref secondaryAxisSizeLimits,
						childrenSizeLimits, constraints, sizeLimits );
				}

				// Only a child with positive vertical weight that is seen before any overflow can
				// make the stack stretchable.
				if( !inRemovedChildren && ( childArea.VerticalWeight > 0 ) )
					allFixedChildHeight = false;

				innerSizeLimits.CopyFrom( constraints );

				// With an imposed vertical aspect and a fixed height, the child is asked to keep
				// its current bounds height.
				if( aspectGivenFromAbove && constraints.IsHeightFixed() )
					innerSizeLimits.FixedHeight = childResults.Bounds.Height;

				okay = ( childLayouter.AskMinMax( context, childLayoutable, innerSizeLimits, parentList, out spaceNeeded ) );

				minmax = childResults.MinMax;

				// Takes this child's minimum height out of the remaining constraints before the
				// next child is measured.
				this.ApplySizeLimitsOnConstraints( constraints, minmax );

				if( okay )
				{
					// Adds the spacing before the child, then sums its heights and merges its
					// widths into the accumulated limits.
					childrenSizeLimits.Add( childrenSpaceNeeded );
					this.MergeSizeLimits( childrenSizeLimits, minmax );
					anyOccupiedSpace = true;
					aspectAxis |= childResults.AspectAxis;
				}
				else
				{
					// In removed-children mode a rejected child still contributes its limits after
					// the reset, so the snapshot's widths cover it.
					firstUnacceptableChild = childLayoutable;

					if( !useRemovedChildrenSizeLimits )
						break;

					AskChildrenSizeLimitsResetControlVariables(
						ref inRemovedChildren,
						ref realSpaceNeeded,
						ref spaceNeeded,
						ref firstAcceptableChild,
						ref firstUnacceptableChild,
						ref secondaryAxisSizeLimits,
						childrenSizeLimits, constraints, sizeLimits );

					childrenSizeLimits.Add( childrenSpaceNeeded );
					this.MergeSizeLimits( childrenSizeLimits, minmax );
					anyOccupiedSpace = true;
					aspectAxis |= childResults.AspectAxis;
				}

				// A positive shortfall reported by the child also ends the scan, or starts
				// removed-children mode.
				if( ( spaceNeeded.Width > 0 ) || ( spaceNeeded.Height > 0 ) )
				{
					if( !useRemovedChildrenSizeLimits )
						break;

					AskChildrenSizeLimitsResetControlVariables(
						ref inRemovedChildren,
						ref realSpaceNeeded,
						ref spaceNeeded,
						ref firstAcceptableChild,
						ref firstUnacceptableChild,
						ref secondaryAxisSizeLimits,
						childrenSizeLimits, constraints, sizeLimits );
				}
			}

			if( anyOccupiedSpace )
			{
				// When no accepted child can stretch, the stack's height is fixed at the summed
				// minimum heights.
				if( allFixedChildHeight )
				{
					childrenSizeLimits.FixedHeight = childrenSizeLimits.MinSize.Height;
				}
			}

			// This assignment both records and tests whether removed-children mode was entered.
			if( groupAreaResults.RemovedChildrenSizeLimitsUsed = inRemovedChildren )
			{
				// The widths of every measured child are merged into the snapshot from the first
				// overflow, which then becomes the result: its height covers only the children
				// that fitted, while its width covers all of them.
				this.MergeSecondaryAxisSizeLimits( secondaryAxisSizeLimits, childrenSizeLimits );
				childrenSizeLimits.CopyFrom( secondaryAxisSizeLimits );
				spaceNeeded = realSpaceNeeded;
				firstUnacceptableChild = firstAcceptableChild;

				// If even those limits fail the original constraints, the cut moves back to the
				// first auto child, and the width shortfall becomes the larger of the two measured
				// shortfalls.
				okay = childrenSizeLimits.DoesFit( sizeLimits, out realSpaceNeeded );
				if( !okay )
					firstUnacceptableChild = firstUnacceptableLayoutable;

				spaceNeeded.Width = ( realSpaceNeeded.Width > spaceNeeded.Width ) ? realSpaceNeeded.Width : spaceNeeded.Width;
			}

			return firstUnacceptableChild;
		}

		/// <summary>
		/// On its first call only, it saves the current shortfall, cut point and a copy of
		/// innerSizeLimits into the ref "real" variables and sets inRemovedChildren. On every call
		/// it clears the shortfall and the cut point and restores constraints from
		/// originalConstraints, so the next child sees the full space again.
		/// </summary>
		private void AskChildrenSizeLimitsResetControlVariables(
			ref bool inRemovedChildren,
			ref SizeD realSpaceNeeded,
			ref SizeD spaceNeeded,
			ref ILayoutable realCutoffPoint,
			ref ILayoutable cutoffPoint,
			ref SizeLimits realInnerSizeLimits,
			SizeLimits innerSizeLimits,
			SizeLimits constraints,
			SizeLimits originalConstraints )
		{
			if( !inRemovedChildren )
			{
				if( realInnerSizeLimits == null )
					realInnerSizeLimits = new SizeLimits();

				realSpaceNeeded = spaceNeeded;
				realCutoffPoint = cutoffPoint;
				realInnerSizeLimits.CopyFrom( innerSizeLimits );

				inRemovedChildren = true;
			}

			spaceNeeded = Limits.EmptySize;
			cutoffPoint = null;
			constraints.CopyFrom( originalConstraints );
		}

		/// <summary>
		/// Takes the child's minimum height from the remaining height and clamps the minimum; for
		/// example, Min and Max of 100 with a child minimum of 30 become 70 and 70.
		/// </summary>
		protected override void ApplySizeLimitsOnConstraints( SizeLimits constraints, MinMax minmax )
		{
			constraints.MaxSize.Height -= minmax.MinSize.Height;

			if( constraints.MinSize.Height > constraints.MaxSize.Height )
				constraints.MinSize.Height = constraints.MaxSize.Height;
		}

		/// <summary>
		/// The six values are the negated initial spacing plus an infinite entry, and the widths
		/// are zeroed afterwards so that MergeMin and MergeDefault start from zero.
		/// </summary>
		protected void SetupMergeableSizeLimits( SizeLimits sizeLimits, float initialSpacing )
		{
			sizeLimits.Add( 0.0, -initialSpacing, double.PositiveInfinity, -initialSpacing, 0.0, -initialSpacing );
			sizeLimits.MinSize.Width = 0.0;
			sizeLimits.DefaultSize.Width = 0.0;
		}

		/// <summary>
		/// Stacking vertically, so heights add up while widths are combined by the base class merge
		/// rules.
		/// </summary>
		protected override void MergeSizeLimits( MinMax target, MinMax source )
		{
			target.MinSize.Height += source.MinSize.Height;
			target.DefaultSize.Height += source.DefaultSize.Height;
			target.MaxSize.Height += source.MaxSize.Height;

			target.MinSize.Width = this.MergeMin( target.MinSize.Width, source.MinSize.Width );
			target.MaxSize.Width = this.MergeMax( target.MaxSize.Width, source.MaxSize.Width );
			target.DefaultSize.Width = this.MergeDefault( target.DefaultSize.Width, source.DefaultSize.Width );
		}

		/// <summary>
		/// Merges widths only; used where heights are handled separately, as in triage and in the
		/// removed-children snapshot.
		/// </summary>
		protected void MergeSecondaryAxisSizeLimits( MinMax target, MinMax source )
		{
			target.MinSize.Width = this.MergeMin( target.MinSize.Width, source.MinSize.Width );
			target.MaxSize.Width = this.MergeMax( target.MaxSize.Width, source.MaxSize.Width );
			target.DefaultSize.Width = this.MergeDefault( target.DefaultSize.Width, source.DefaultSize.Width );
		}

		protected override IPositionedEnumerator GetPositionedSpacing( GroupArea groupArea, GroupAreaResults groupAreaResults )
		{
			return this.GetPositionedSpacing( groupArea.VerticalSpacing, groupAreaResults.SpacingPosition );
		}

		/// <summary>
		/// A null spacing list falls back to a list built from 4, which matches
		/// GetDefaultSpacingValue.
		/// </summary>
		protected override IPositionedEnumerator GetPositionedSpacing( SpacingList spacing, IListPosition position )
		{
			if( spacing == null )
				spacing = ( SpacingList )( 4f );

			IPositionedEnumerator result = spacing.GetEnumerator( position );

			return result;
		}

		protected override float GetHeaderSpacingValue( GroupArea groupArea )
		{
			return groupArea.HeaderVerticalSpacing;
		}

		protected override float GetFooterSpacingValue( GroupArea groupArea )
		{
			return groupArea.FooterVerticalSpacing;
		}

		protected override float GetDefaultSpacingValue()
		{
			return 4f;
		}

		/// <summary>
		/// Runs PreLayout followed by LayoutAssignBounds, and repeats only when LayoutAssignBounds
		/// succeeds while reporting a cut-off. A PreLayout failure ends the loop with okay false.
		/// </summary>
		protected override bool LayoutAreas( object context, ILayoutable groupLayoutable, GroupArea groupArea, GroupAreaResults groupAreaResults, LayoutableCollection parentList, RectangleD physicalBounds, RectangleD bounds, out SizeD neededSpace )
		{
			bool okay, relayout, cutoff;

			GroupLayouter.Control control = new GroupLayouter.Control();

			do
			{
				relayout = false;

				okay = this.PreLayout(
					control,
					groupLayoutable,
					groupArea,
					groupAreaResults,
					bounds,
					out neededSpace,
					parentList,
					context );

				if( !okay )
					break;

				cutoff = false;

				okay = this.LayoutAssignBounds(
					control,
					groupLayoutable,
					groupArea,
					ref cutoff,
					ref neededSpace,
					parentList,
					context );

				relayout = ( !okay ) ? false : cutoff;

				if( relayout && ( !groupAreaResults.AreaUsedAsConstraints ) )
				{
					// Before another pass, unless the area is being used as constraints, the
					// validated limits from this pass become the group's size limits.
					control.LayoutSizeLimits.ValidateIntegrity();
					groupAreaResults.SizeLimits.CopyFrom( control.LayoutSizeLimits );
				}
			}
			while( relayout );

			if( groupAreaResults.KeepTogether )
			{
				// okay is the negation of what PostKeepTogetherResults returns.
				if( ( neededSpace.Width > 0 ) || ( neededSpace.Height > 0 ) )
				{
					// Select the entire lot if we could not fit everything on the
					// same page.
					okay = ( !groupAreaResults.PostKeepTogetherResults( groupLayoutable, groupAreaResults.KeepTogether, null, (System.Drawing.SizeF)neededSpace, LayoutPhase.Layout, parentList, context ) );
				}
			}

			return okay;
		}

		/// <summary>
		/// neededSpace is reset first; distribution runs only if triage accepted every child, so a
		/// failed triage leaves the heights undistributed.
		/// </summary>
		protected bool PreLayout(
			GroupLayouter.Control control,
			ILayoutable layoutable,
			GroupArea groupArea,
			GroupAreaResults groupAreaResults,
			RectangleD bounds,
			out SizeD neededSpace,
			LayoutableCollection parentList,
			object context )
		{
			neededSpace = Limits.EmptySize;

			bool okay = this.LayoutTriage(
				control,
				layoutable,
				bounds,
				false,
				false,
				ref neededSpace,
				parentList,
				context );

			if( okay )
				okay = this.LayoutDistributeSpace( control, layoutable, groupArea, groupAreaResults );

			return okay;
		}

		/// <summary>
		/// Uses the vertical share of the distributable space, and starts the layout limits from
		/// the group's limits, offset with zero spacing.
		/// </summary>
		protected override void InitializeLayoutControlVariables( GroupLayouter.Control control )
		{
			control.DistributableSpace = control.VerticalDistributableSpace;
			control.LayoutSizeLimits.CopyFrom( control.GroupResults.SizeLimits );
			this.SetupMergeableSizeLimits( control.LayoutSizeLimits, 0 );
		}

		/// <summary>
		/// Sorts one child into a bucket and checks that it fits. It fits when the remaining height
		/// covers its minimum, and the remaining width is either unset or covers its minimum width.
		/// Fixed-height, zero-weight or useMin children take their minimum height right away.
		/// UseDefaultHeight children join the default list, and all others join the weighted list,
		/// with their weight totals gathered in control.
		/// </summary>
		protected override bool LayoutTriageCore( ILayoutable layoutable, float spacing, bool useMin, ref SizeD remainingSpace, GroupLayouter.Control control, ref SizeD neededSpace, LayoutableCollection parentList, object context )
		{
			bool okay = true;

			Area area = layoutable.Area;
			AreaResults results = layoutable.Results;

			MinMax minmax = results.MinMax;

			SizeD outerSize = results.Bounds.Size;
			// Height starts at 0 and is set here only for children that take their minimum; the
			// others get theirs from the distribution methods.
			outerSize.Height = 0.0;

			// Spacing is charged against the distributable space whether or not the child fits.
			control.DistributableSpace -= spacing;

			if( remainingSpace.Height >= minmax.MinSize.Height )
			{
				if( Limits.IsSizeInvalid( remainingSpace.Width ) || ( remainingSpace.Width >= minmax.MinSize.Width ) )
				{
					okay = true;

					// Remaining height shrinks by the minimum plus the spacing; for example, 200
					// left with a minimum of 50 and spacing of 4 leaves 146.
					remainingSpace.Height -= ( minmax.MinSize.Height + spacing );

					if( minmax.IsHeightFixed() || ( area.VerticalWeight <= 0.0 ) || useMin )
					{
						outerSize.Height += minmax.MinSize.Height;
						control.DistributableSpace -= outerSize.Height;
					}
					else if( area.UseDefaultHeight )
					{
						// NaN marks the height as undecided until the default distribution sets
						// it.
						outerSize.Height = Double.NaN;

						results.Adjustment = 0;
						results.RemainingSpace = Double.NaN;

						control.DefaultDistributableSpace += minmax.DefaultSize.Height;
						control.DefaultMinWeight = System.Math.Min( control.DefaultMinWeight, area.VerticalWeight );
						control.DefaultMaxWeight = System.Math.Max( control.DefaultMaxWeight, area.VerticalWeight );
						control.DefaultTotalWeight += area.VerticalWeight;
						control.DefaultTotalMin += results.MinMax.MinSize.Height;

						control.DefaultsToDistribute.Add( layoutable );
					}
					else
					{
						results.RemainingSpace = Double.NaN;
						control.MinWeight = System.Math.Min( control.MinWeight, area.VerticalWeight );
						control.MaxWeight = System.Math.Max( control.MaxWeight, area.VerticalWeight );
						control.TotalWeight += area.VerticalWeight;
						control.TotalMin += results.MinMax.MinSize.Height;

						control.LayoutablesToDistribute.Add( layoutable );
					}

					// NaN width tells LayoutAssignBounds to give the child the full available
					// width.
					outerSize.Width = Double.NaN;
					results.Bounds.Size = outerSize;

					this.MergeSecondaryAxisSizeLimits( control.LayoutSizeLimits, minmax );
				}
				else
					okay = false;
			}
			else
				okay = false;

			if( !okay )
			{
				// Keeps the largest shortfall seen; with a minimum of 50 and 30 left, the needed
				// height becomes at least 20.
				neededSpace.Height = System.Math.Max( minmax.MinSize.Height - remainingSpace.Height, neededSpace.Height );

				if( Limits.IsSizeValid( remainingSpace.Width ) )
					neededSpace.Width = System.Math.Max( minmax.MinSize.Width - remainingSpace.Width, neededSpace.Width );
			}

			return okay;
		}

		/// <summary>
		/// Shrinks the default-height children from their default heights so that together they
		/// absorb spaceToClip. Each child's share comes from ApplyWeightOnSpace using its inverse
		/// weight, which is the total weight minus its own, or the total when that is zero.
		/// Children are visited from the end of an ascending MinMax sort, so the largest minimums
		/// come first. It returns the distributed space as a positive number.
		/// </summary>
		protected override double LayoutDistributeDefaultSpace( LayoutableCollection layoutables, double space, double spaceToClip, double weight, double inverseWeight, out double unassignedSpace )
		{
			LayoutableCollection removed = new LayoutableCollection();
			LayoutableCollection added = new LayoutableCollection();

			InsertionSort.Sort( layoutables, MinMaxAscendingOrder );

			double remaining = -spaceToClip;
			double inverse = inverseWeight;
			double result = 0;
			double total = 0;

			while( true )
			{
				double origSpace = remaining;
				double origInverse = inverse;

				total = 0;
				int origLength = layoutables.Count;

				for( int i = origLength - 1; i >= 0; i-- )
				{
					ILayoutable layoutable = layoutables[ i ];
					Area area = layoutable.Area;
					AreaResults results = layoutable.Results;
					MinMax minmax = results.MinMax;

					double min = minmax.MinSize.Height;
					double max = minmax.MaxSize.Height;
					double defaultHeight = minmax.DefaultSize.Height;

					double areaWeight = area.VerticalWeight;
					double areaInverseWeight = weight - areaWeight;

					double areaAdjustment;
					double preAssign;

					double negativeDelta;
					double positiveDelta;
					double remainder;

					preAssign = results.Bounds.Height;
					areaAdjustment = results.Adjustment;

					if( areaInverseWeight == 0 )
						areaInverseWeight = weight;

					// Each pass computes the child's share from the remaining space and inverse
					// weight captured at the start of that pass.
					areaAdjustment = this.ApplyWeightOnSpace( areaInverseWeight, origInverse, origSpace );

					double assignee = defaultHeight + areaAdjustment;

					preAssign = defaultHeight;
					// Snap moves the height from the default by the adjustment, within min and
					// max, and returns the part that would not fit a step.
					remainder = area.VerticalStepRules.Snap( ref preAssign, areaAdjustment, out negativeDelta, out positiveDelta, min, max );

					areaAdjustment = preAssign - defaultHeight;

					results.RemainingSpace = remainder;
					results.NegativeDelta = negativeDelta;
					results.PositiveDelta = positiveDelta;

					// if adjustment pushed us below our floor, knock it back up
					if( ( assignee < min ) && ( preAssign == min ) )
					{
						result += areaAdjustment;

						results.RemainingSpace = assignee - preAssign;

						// Once pinned at its floor the child leaves the pool, and its adjustment
						// is booked into the result.
						layoutables.RemoveAt( i );
						removed.Add( layoutable );

						//zero these out because we'll try again
						remaining -= areaAdjustment;
						inverse -= areaInverseWeight;
						// Setting i to -1 ends this pass after the rest of the body runs; the
						// outer loop then starts a new pass with the reduced space and weight.
						i = -1;
					}
					// if adjustment moved us above the ceiling, pressure people
					// shoving us off
					else if( ( assignee > max ) && ( preAssign == max ) )
					{
						// first restore people we just decided to pressure off
						result -= areaAdjustment;

						results.RemainingSpace = assignee - preAssign;

						// A child pinned at its ceiling moves to added, and every child pinned at
						// a floor so far returns to the pool with its adjustment taken back.
						layoutables.RemoveAt( i );
						origLength--;
						added.Add( layoutable );

						for( int j = removed.Count - 1; j >= 0; j-- )
						{
							layoutable = removed[ j ];

							remaining -= layoutable.Results.Adjustment;

							result += layoutable.Results.Adjustment;
							inverse += layoutable.Area.VerticalWeight;

							layoutables.Insert( origLength, layoutable );
						}

						removed.Clear();

						//zero these out because we'll try again
						remaining -= areaAdjustment;
						inverse -= areaInverseWeight;
						i = -1;
					}

					results.Bounds.Height = preAssign;
					results.Adjustment = areaAdjustment;

					total += areaAdjustment;
				}

				// With nothing left to clip, the children pinned at the ceiling rejoin the list.
				if( remaining > -GroupLayouter.Zero )
				{
					for( int j = added.Count - 1; j >= 0; j-- )
					{
						ILayoutable layoutable = added[ j ];

						remaining -= layoutable.Results.Adjustment;
						result += layoutable.Results.Adjustment;
						inverse += layoutable.Area.VerticalWeight;

						layoutables.Add( layoutable );
					}

					added.Clear();
				}

				if( remaining > -GroupLayouter.Zero )
					break;  // all components assigned; we're done

				// If a full pass changed nothing, the loop stops rather than repeat the same work.
				if( origSpace == remaining )
					break; // no components were assigned; we're stuck
			}

			// layout algorithms like to express things in positive space because
			// it's easy to overlook our negativerly-clipped cases.  since we need
			// negative space to shrink our areas, we're going to report the
			// negative space we distributed
			result = -( result + total );
			unassignedSpace = result - spaceToClip;

			return result;
		}

		/// <summary>
		/// Gives each weighted child a share of space in proportion to its weight, snapped to its
		/// step rules and clamped to min and max. A child clamped at its floor is pinned and leaves
		/// the pool. A child clamped at its ceiling is pinned too, and the children pinned at their
		/// floors are released. Passes repeat until the space is overspent or stops changing. It
		/// returns true when no space was overspent, and unassignedSpace is what was left unused.
		/// </summary>
		protected override bool LayoutDistributeWeightedSpace( LayoutableCollection layoutables, double space, double weight, bool distributeClippedSpace, out double unassignedSpace )
		{
			bool result;

			LayoutableCollection removed = new LayoutableCollection();
			LayoutableCollection added = new LayoutableCollection();

			InsertionSort.Sort( layoutables, MinMaxAscendingOrder );

			double remaining = space;
			double inverse = weight;
			double actual = 0.0;
			double total = 0.0;

			while( true )
			{
				double origSpace = remaining;
				double origInverse = inverse;

				total = 0.0;

				int origLength = layoutables.Count;

				for( int i = origLength - 1; i >= 0; i-- )
				{
					ILayoutable layoutable = layoutables[ i ];
					Area area = layoutable.Area;
					AreaResults results = layoutable.Results;
					MinMax minmax = results.MinMax;

					double min = minmax.MinSize.Height;
					double max = minmax.MaxSize.Height;

					double areaWeight = area.VerticalWeight;

					double preAssign;
					double assign;

					double negativeDelta;
					double positiveDelta;
					double remainder;

					preAssign = results.Bounds.Height;
					// The share is computed from the space and weight that were still unpinned at
					// the start of the pass.
					preAssign = assign = this.ApplyWeightOnSpace( areaWeight, origInverse, origSpace );

					remainder = area.VerticalStepRules.Snap( ref preAssign, out negativeDelta, out positiveDelta, min, max );

					results.RemainingSpace = remainder;
					results.NegativeDelta = negativeDelta;
					results.PositiveDelta = positiveDelta;

					// if assignment pushed us below our floor, knock it back up
					if( ( assign < min ) && ( preAssign == min ) )
					{
						actual += preAssign;

						results.RemainingSpace = assign - preAssign;

						layoutables.RemoveAt( i );
						removed.Add( layoutable );

						//zero these out because we'll try again
						remaining -= preAssign;
						inverse -= areaWeight;
						i = -1;
					}
					// if assignment moved us above the ceiling, pressure people
					// shoving us off
					else if( ( assign > max ) && ( preAssign == max ) )
					{
						actual += preAssign;

						results.RemainingSpace = assign - preAssign;

						layoutables.RemoveAt( i );
						origLength--;
						added.Add( layoutable );

						for( int j = removed.Count - 1; j >= 0; j-- )
						{
							layoutable = removed[ j ];

							// Releasing a child pinned at its floor gives its height back to the
							// pool and removes it from the pinned total.
							remaining += layoutable.Results.Bounds.Height;
							actual -= layoutable.Results.Bounds.Height;
							inverse += layoutable.Area.VerticalWeight;

							layoutables.Insert( origLength, layoutable );
						}

						removed.Clear();

						//zero these out because we'll try again
						remaining -= preAssign;
						inverse -= areaWeight;
						i = -1;
					}

					results.Bounds.Height = preAssign;

					total += preAssign;
				}

				// If the pass overspent, the children pinned at their ceilings are returned to the
				// list and their heights refunded.
				if( remaining < GroupLayouter.Zero )
				{
					for( int i = added.Count - 1; i >= 0; i-- )
					{
						ILayoutable layoutable = added[ i ];

						remaining += layoutable.Results.Bounds.Height;

						actual -= layoutable.Results.Bounds.Height;
						inverse += layoutable.Area.VerticalWeight;

						layoutables.Add( layoutable );
					}

					added.Clear();
				}

				if( remaining < GroupLayouter.Zero )
					break;

				if( origSpace == remaining )
					break;
			}

			result = ( remaining >= GroupLayouter.Zero );

			// The assigned total is the last pass's heights plus the heights of children still
			// pinned outside the list.
			actual = total + actual;
			unassignedSpace = space - actual;

			return result;
		}

		/// <summary>
		/// Hands out leftover space, positive or negative, one snap step at a time, using each
		/// child's stored positive or negative delta. Growing children are taken in descending
		/// remainder-delta order, and shrinking ones in ascending order. It returns the space left
		/// over, and returns at once when space is zero.
		/// </summary>
		protected override double LayoutDistributeRemainingSpace( LayoutableCollection layoutables, double space, bool distributeAllSpace )
		{
			if( space == 0 )
				return space;

			int i;
			int length = layoutables.Count;
			ILayoutable layoutable;
			Area area;
			AreaResults results;
			MinMax minmax;

			double remaining = space;

			do
			{
				if( space < 0 )
				{
					InsertionSort.Sort( layoutables, GroupLayouter.RemainderDeltaAscendingOrder );
				}
				else
				{
					InsertionSort.Sort( layoutables, GroupLayouter.RemainderDeltaDescendingOrder );
				}

				for( i = 0; i < length; i++ )
				{
					layoutable = layoutables[ i ];
					area = layoutable.Area;
					results = layoutable.Results;
					minmax = results.MinMax;

					double negativeDelta = results.NegativeDelta;
					double positiveDelta = results.PositiveDelta;

					double delta;
					double preAssign = results.Bounds.Height;

					// Only children that can still move in the required direction, above their
					// minimum or below their maximum, are touched.
					if( ( space < 0 && preAssign > minmax.MinSize.Height )
						|| ( space > 0 && preAssign < minmax.MaxSize.Height ) )
					{
						if( space < 0 )
						{
							if( remaining >= 0 )
							{
								// nothing left to distribute
								distributeAllSpace = false;
								break;
							}

							delta = negativeDelta;

							// Without distributeAllSpace, a step is taken only if it doesn't
							// overshoot: with -6 remaining, a -4 step is taken, leaving -2, and
							// the next -4 step stops the loop.
							if( !( ( remaining <= delta ) || distributeAllSpace ) )
								break;
						}
						else
						{
							if( remaining <= 0 )
							{
								// nothing left to distribute
								distributeAllSpace = false;
								break;
							}

							delta = positiveDelta;

							if( !( ( remaining >= delta ) || distributeAllSpace ) )
								break;
						}

						preAssign += delta;
						remaining -= delta;

						if( distributeAllSpace )
						{
							// After a step the height must land exactly on a step boundary; any
							// remainder throws. The new deltas are then stored for the next pass.
							delta = area.VerticalStepRules.Snap( ref preAssign, out negativeDelta, out positiveDelta
																 , minmax.MinSize.Height, minmax.MaxSize.Height );

							if( delta != 0 )
								throw new InvalidOperationException();

							results.RemainingSpace = delta;
							results.NegativeDelta = negativeDelta;
							results.PositiveDelta = positiveDelta;
						}

						results.Bounds.Height = preAssign;
					}
				}
			}
			while( distributeAllSpace );

			return remaining;
		}

		/// <summary>
		/// Places the children in order, using the heights chosen by the distribution and the full
		/// content width when a width is unset. The running position starts at the top margin, or
		/// at the bottom margin when BottomToTop is set. On return, cutOff says whether children
		/// were removed so the caller can lay out again; okay is false when a child failed and no
		/// cut was allowed.
		/// </summary>
		protected virtual bool LayoutAssignBounds(
			GroupLayouter.Control control,
			ILayoutable groupLayoutable,
			GroupArea groupArea,
			ref bool cutOff,
			ref SizeD neededSpace,
			LayoutableCollection parentList,
			object context )
		{
			bool okay;

			Layouter layouter;
			Area area;
			AreaResults results;
			SizeLimits sizeLimits;
			PointD position;
			RectangleD rectangle, bounds;

			// The incoming cutOff value allows an in-place cut; the same variable is then reused
			// to report whether a cut happened.
			bool cutInPlace = cutOff;
			cutOff = false;

			bool topToBottom = !groupArea.BottomToTop;

			position = PointD.Empty;

			rectangle = Limits.EmptyBounds;
			rectangle.X = control.Rectangle.Left + control.Margins.Left;

			IPositionedEnumerator spacingEnumerator = null;
			float spacingValue = 0.0f;

			ILayoutable layoutable;
			float spacingValueTotal = 0.0f;
			spacingValue = 0.0f;

			if( topToBottom )
			{
				// spacingValue is still 0 here, so the start position is exactly at the margin.
				rectangle.Y = control.Rectangle.Top + control.Margins.Top - spacingValue;
				position.X = control.Rectangle.Left + control.Margins.Left;
				position.Y = control.Rectangle.Top + control.Margins.Top - spacingValue;
			}
			else
			{
				rectangle.Y = control.Rectangle.Bottom - control.Margins.Bottom + spacingValue;
				position.X = control.Rectangle.Left + control.Margins.Left;
				position.Y = control.Rectangle.Bottom - control.Margins.Bottom + spacingValue;
			}

			double available;
			SizeD size;

			// Content size inside the margins; only its width is used, as the default child width.
			size = new SizeD(
				control.Rectangle.Width - ( control.Margins.Left + control.Margins.Right ),
				control.Rectangle.Height - ( control.Margins.Top + control.Margins.Bottom ) );

			available = size.Width;
			okay = true;

			bool relayout;

			GroupLayouter.LayoutableEnumerator childrenEnumerator = new GroupLayouter.LayoutableEnumerator( control.Layoutables, control.Header, control.Footer );
			childrenEnumerator.Reset();

			while( childrenEnumerator.MoveNext() )
			{
				layoutable = ( ILayoutable )childrenEnumerator.Current;
				area = layoutable.Area;
				results = layoutable.Results;
				sizeLimits = results.SizeLimits;
				layouter = area.Layouter;

				bounds = results.Bounds;

				if( !AreaLayouter.IsAutoLayout( area, results, out relayout ) )
				{
					// if this area was forced, don't change the user's choice
					rectangle = control.Rectangle;

					layouter.Layout( context, layoutable, parentList, rectangle );
					continue;
				}

				spacingValue = this.GetSpacingValue(
					ref spacingEnumerator,
					ref spacingValueTotal,
					groupArea,
					control.GroupResults,
					childrenEnumerator.HeaderFooter,
					layoutable,
					childrenEnumerator.Header,
					childrenEnumerator.Footer );

				// No spacing goes before the footer, because it is anchored to the far edge rather
				// than following the previous child.
				if( childrenEnumerator.HeaderFooter && ( layoutable == childrenEnumerator.Footer ) )
					spacingValue = 0.0f;

				// When stacking upward, the spacing moves the position up instead of down.
				if( !topToBottom )
					spacingValue = -spacingValue;

				if( Limits.IsSizeInvalid( bounds.Width ) )
				{
					double preAssign = available;
					StepRuleCollection stepRule = area.HorizontalStepRules;

					// The width is snapped to the horizontal step rules only when the area opts in
					// and has rules.
					if( area.UseStepRuleOnSecondaryAxis && ( stepRule.Count > 0 ) )
						stepRule.Snap( ref preAssign, sizeLimits.MinSize.Width, sizeLimits.MaxSize.Width );

					bounds.Width = preAssign;
				}

				rectangle.Width = bounds.Width;
				rectangle.Height = bounds.Height;

				position.Y += spacingValue;

				if( layoutable != childrenEnumerator.Footer )
				{
					rectangle.Location = position;

					// Upward stacking places the child's bottom edge at the running position.
					if( !topToBottom )
						rectangle.Y -= rectangle.Height;
				}
				else
				{
					// The footer sits against the far margin: its bottom at the bottom margin when
					// stacking downward, and at the top margin otherwise.
					if( topToBottom )
					{
						rectangle.Y = control.Rectangle.Bottom - control.Margins.Bottom + spacingValue;
						rectangle.Y -= rectangle.Height;
					}
					else
					{
						rectangle.Y = control.Rectangle.Top + control.Margins.Top - spacingValue;
					}
				}

				// A child that IsAutoLayout flags for relayout is given the whole group rectangle.
				if( relayout )
					rectangle = control.Rectangle;

				if( !layouter.Layout( context, layoutable, area, sizeLimits, parentList, rectangle, out bounds ) )
				{
					// When a cut is allowed, the failing child and what follows are removed from
					// the group, and cutOff asks the caller to lay out again.
					if( cutInPlace )
					{
						okay = this.RemoveLayoutablesFromGroup( layoutable, -1,
							control.GroupResults.KeepTogether,
							control.GroupResults.AreaUsedAsConstraints,
							ref control.NeededSpace,
							control.GroupArea,
							control.GroupResults, ref control.Header, ref control.Footer,
							control.GroupResults.MinMax,
							LayoutPhase.Layout,
							parentList, context );

						// force relayout process				
						cutOff = true;
					}
					else
					{
						okay = false;
					}

					neededSpace.Width = System.Math.Max( results.NeededSpace.Width, neededSpace.Width );
					neededSpace.Height = System.Math.Max( results.NeededSpace.Height, neededSpace.Height );

					break;
				}

				if( results.NeededSpace.Width > 0 || results.NeededSpace.Height > 0 )
				{
					neededSpace.Width = System.Math.Max( results.NeededSpace.Width, neededSpace.Width );
					neededSpace.Height = System.Math.Max( results.NeededSpace.Height, neededSpace.Height );
				}

				// The laid-out limits grow by this child's spacing and then by its own limits.
				control.LayoutSizeLimits.Add( 0.0, spacingValue );
				this.MergeSizeLimits( control.LayoutSizeLimits, sizeLimits );

				if( topToBottom )
				{
					// The footer never advances the position, since it is anchored on its own.
					if( layoutable != childrenEnumerator.Footer )
						position.Y += rectangle.Height;
				}
				else
				{
					if( layoutable != childrenEnumerator.Footer )
						position.Y -= rectangle.Height;
				}
			}

			return okay;
		}

		/// <summary>
		/// One shared comparer instance is used by both distribution methods.
		/// </summary>
		protected static MinMaxAscendingComparer MinMaxAscendingOrder = new MinMaxAscendingComparer();
		#endregion

		/// <summary>
		/// Orders children by ascending minimum height. When minimums tie, the larger maximum comes
		/// first: A (min 10, max 50) sorts before B (min 10, max 30), because 30 - 50 is negative.
		/// </summary>
		protected class MinMaxAscendingComparer : IComparer
		{
			#region IComparer Members
			public int Compare( object x, object y )
			{
				int result;
				double difference;

				ILayoutable lx = ( ILayoutable )x;
				ILayoutable ly = ( ILayoutable )y;

				AreaResults rx = lx.Results;
				AreaResults ry = ly.Results;

				MinMax mx = rx.MinMax;
				MinMax my = ry.MinMax;

				difference = mx.MinSize.Height - my.MinSize.Height;

				if( difference == 0 )
					difference = my.MaxSize.Height - mx.MaxSize.Height;

				if( difference > 0 )
				{
					result = 1;
				}
				else if( difference < 0 )
				{
					result = -1;
				}
				else
				{
					result = 0;
				}

				return result;
			}
			#endregion
		}
	}
}
