/*
 * Lays out a group's children side by side, with width as the primary axis that is summed across
 * children and height as the secondary axis that is merged. AskChildrenSizeLimits measures the
 * children and builds the group's combined size limits. LayoutAreas then repeats PreLayout (triage
 * plus space distribution) and LayoutAssignBounds until placement no longer cuts children off.
 * During triage each child either takes its minimum width or joins a default or weighted pool held
 * in the shared Control, and the LayoutDistribute methods then size those pools, snapping widths
 * to step rules within each child's min and max. LayoutAssignBounds finally walks the children in
 * order and places header, body and footer rectangles along X.
 */
using System;
using System.Collections;
using Xceed.Utils.Collections;

namespace Xceed.Reporting.Paper
{
	internal class HorizontalLayouter : GroupLayouter, IHorizontalLayouter
	{
		/// <summary>
		/// Orders layoutables by ascending minimum width, and breaks ties by descending maximum
		/// width. For example, minimum widths 20 and 30 put the 20 first, while equal minimums with
		/// maximums 50 and 80 put the 80 first. Both arguments must be ILayoutable.
		/// </summary>
		protected class MinMaxAscendingComparer : IComparer
		{
			public int Compare( object x, object y )
			{
				ILayoutable layoutable1 = (ILayoutable)x;
				ILayoutable layoutable2 = (ILayoutable)y;
				AreaResults results1 = layoutable1.Results;
				AreaResults results2 = layoutable2.Results;
				MinMax minMax1 = results1.MinMax;
				MinMax minMax2 = results2.MinMax;
				double delta = minMax1.MinSize.Width - minMax2.MinSize.Width;

				if( delta == 0 )
					delta = minMax2.MaxSize.Width - minMax1.MaxSize.Width;

				int compareInt;

				// Only the sign of delta is returned, so fractional width differences still map to
				// -1, 0 or 1.
				if( delta > 0 )
					compareInt = 1;
				else if( delta < 0 )
					compareInt = -1;
				else
					compareInt = 0;

				return compareInt;
			}
		}

		/// <summary>
		/// One shared instance used by the distribution methods to sort their pools; the comparer
		/// holds no state.
		/// </summary>
		protected static MinMaxAscendingComparer MinMaxAscendingOrder = new MinMaxAscendingComparer();

		public override Axis ToAxis()
		{
			return Axis.Horizontal;
		}

		/// <summary>
		/// Runs only when the requested axis includes Horizontal. It performs triage and
		/// distribution against bounds at the origin sized to the maximum constraints, and discards
		/// both the result and the needed space, so only the effects on the children's results
		/// remain.
		/// </summary>
		protected override void ApplyAspect( object context,
			Axis axis,
			ILayoutable groupLayoutable,
			GroupArea groupArea,
			GroupAreaResults groupAreaResults,
			SizeLimits constraints, LayoutableCollection parentList )
		{
			if( ( axis & Axis.Horizontal ) != Axis.None )
			{
				Control control = new Control();
				SizeD neededSpace;
				RectangleD bounds = new RectangleD( PointD.Empty, constraints.MaxSize );

				this.PreLayout( control, groupLayoutable, groupArea, groupAreaResults, bounds, out neededSpace, parentList, context );
			}
		}

		/// <summary>
		/// Measures each child in the order LayoutableEnumerator yields them, adding widths and
		/// spacing into childrenSizeLimits and merging heights, while shrinking constraints by each
		/// child's minimum width. Returns the first child that does not fit, or null, with
		/// spaceNeeded holding the shortfall. count includes every enumerated child, even those not
		/// auto-laid-out. aspectAxis is read to decide whether widths are pinned, and on return it
		/// holds the union of the measured children's aspect axes.
		/// </summary>
		protected override ILayoutable AskChildrenSizeLimits( object context,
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
			// Kept unchanged, so that non-auto children are measured against the full constraints
			// and so that overflow handling can restore constraints from it.
			SizeLimits originalConstraints = new SizeLimits( constraints );
			ILayoutable noFit = null;
			ILayoutable firstLayoutable = null;

			spaceNeeded = Limits.EmptySize;

			IPositionedEnumerator spacingEnumerator = null;
			SizeD spacing = Limits.EmptySize;
			float spacingValue = 0f;
			float spacingPosition = 0f;
			bool widthLimitsGetFixed = false;
			SizeD realSpaceNeeded = Limits.EmptySize;
			SizeLimits realInnerSizeLimits = null;
			ILayoutable realCutoffPoint = null;

			this.SetupMergeableSizeLimits( childrenSizeLimits, spacingValue );

			SizeLimits innerSizeLimits = new SizeLimits();
			bool atLeastOneFit = false;
			bool aspectAxisSizeLimitsAreFixed = true;
			// spacing is still empty here, so this adds nothing; spacing only gets a width inside
			// the loop.
			constraints.MaxSize += spacing;

			Axis newAspectAxis = aspectAxis;

			bool fixWidth = ( ( newAspectAxis & Axis.Horizontal ) != Axis.None );

			newAspectAxis = Axis.None;

			// In this mode the loop does not stop at the first overflow. The state at that point
			// is saved once into the real* variables, and measuring continues over the remaining
			// children with restored constraints, so the height limits cover every child.
			bool dealWithRemovedChildren = groupArea.UseRemovedChildrenSizeLimits && ( !fixWidth || !constraints.IsWidthFixed() );
			count = 0;
			LayoutableEnumerator enumerator = new LayoutableEnumerator( layoutables, groupArea.Header, groupArea.Footer );

			enumerator.Reset();

			while( enumerator.MoveNext() )
			{
				ILayoutable layoutable = (ILayoutable)enumerator.Current;

				count++;

				Area area = layoutable.Area;
				AreaResults results = layoutable.Results;
				Layouter layouter = area.Layouter;

				// Children that are not auto-laid-out are measured against the original
				// constraints but add nothing to the combined limits or to the used width.
				if( !AreaLayouter.IsAutoLayout( area ) )
				{
					layouter.AskMinMax( context, layoutable, originalConstraints, parentList, out spaceNeeded );
					continue;
				}

				if( firstLayoutable == null )
					firstLayoutable = layoutable;

				spacingValue = this.GetSpacingValue( ref spacingEnumerator, ref spacingPosition, groupArea, groupAreaResults, enumerator.HeaderFooter, layoutable, enumerator.Header, enumerator.Footer );

				// A negative maximum means earlier children already used more than the available
				// space, and the overshoot becomes the needed space; e.g. a MaxSize.Width of -15
				// gives a spaceNeeded.Width of 15.
				if( ( constraints.MaxSize.Width < 0 ) || ( constraints.MaxSize.Height < 0 ) )
				{
					spaceNeeded.Width = -constraints.MaxSize.Width;
					spaceNeeded.Height = -constraints.MaxSize.Height;
					noFit = layoutable;

					if( !dealWithRemovedChildren )
						break;

					this.AskChildrenSizeLimitsResetControlVariables( ref widthLimitsGetFixed, ref realSpaceNeeded, ref spaceNeeded, ref realCutoffPoint, ref noFit, ref realInnerSizeLimits,
						childrenSizeLimits, constraints, originalConstraints );
				}

				// The spacing before this child is taken from the remaining width, and the minimum
				// is then clamped so that min never exceeds max.
				spacing.Width = spacingValue;
				constraints.MaxSize.Width -= spacing.Width;

				if( constraints.MinSize.Width > constraints.MaxSize.Width )
					constraints.MinSize.Width = constraints.MaxSize.Width;

				if( constraints.MaxSize.Width < 0 )
				{
					spaceNeeded.Width = -constraints.MaxSize.Width;
					spaceNeeded.Height = -constraints.MaxSize.Height;
					noFit = layoutable;

					if( !dealWithRemovedChildren )
						break;

					this.AskChildrenSizeLimitsResetControlVariables( ref widthLimitsGetFixed, ref realSpaceNeeded, ref spaceNeeded, ref realCutoffPoint, ref noFit, ref realInnerSizeLimits,
						childrenSizeLimits, constraints, originalConstraints );
				}

				// A weighted child met before any overflow means the total width can stretch, so
				// the FixedWidth pinning after the loop is skipped.
				if( !widthLimitsGetFixed && ( area.HorizontalWeight > 0 ) )
					aspectAxisSizeLimitsAreFixed = false;

				innerSizeLimits.CopyFrom( constraints );

				// When the caller fixes the horizontal aspect and the width is already fixed, the
				// child is measured at its current bounds width.
				if( fixWidth && constraints.IsWidthFixed() )
					innerSizeLimits.FixedWidth = results.Bounds.Width;

				bool fits = layouter.AskMinMax( context, layoutable, innerSizeLimits, parentList, out spaceNeeded );

				MinMax minmax = results.MinMax;

				// This runs whether or not the child fits, so later children see the width left
				// after this child's minimum.
				this.ApplySizeLimitsOnConstraints( constraints, minmax );

				if( fits )
				{
					childrenSizeLimits.Add( spacing );
					this.MergeSizeLimits( childrenSizeLimits, minmax );
					atLeastOneFit = true;
					newAspectAxis |= results.AspectAxis;
				}
				else
				{
					// In removed-children mode, a child that does not fit is still merged into the
					// limits once the snapshot is taken, so the combined limits keep accumulating.
					noFit = layoutable;

					if( !dealWithRemovedChildren )
						break;

					this.AskChildrenSizeLimitsResetControlVariables( ref widthLimitsGetFixed, ref realSpaceNeeded, ref spaceNeeded, ref realCutoffPoint, ref noFit, ref realInnerSizeLimits,
						childrenSizeLimits, constraints, originalConstraints );

					childrenSizeLimits.Add( spacing );
					this.MergeSizeLimits( childrenSizeLimits, minmax );
					atLeastOneFit = true;
					newAspectAxis |= results.AspectAxis;
				}

				// A positive shortfall reported by the child is treated like an overflow, even
				// when AskMinMax returned true.
				if( spaceNeeded.Width > 0 || spaceNeeded.Height > 0 )
				{
					if( !dealWithRemovedChildren )
						break;

					this.AskChildrenSizeLimitsResetControlVariables( ref widthLimitsGetFixed, ref realSpaceNeeded, ref spaceNeeded, ref realCutoffPoint, ref noFit, ref realInnerSizeLimits,
						childrenSizeLimits, constraints, originalConstraints );
				}
			}

			// With no weighted children the row cannot grow, so its width is pinned to the summed
			// minimums.
			if( atLeastOneFit && aspectAxisSizeLimitsAreFixed )
				childrenSizeLimits.FixedWidth = childrenSizeLimits.MinSize.Width;

			groupAreaResults.RemovedChildrenSizeLimitsUsed = widthLimitsGetFixed;

			// The width limits, the shortfall and the cutoff come back from the snapshot taken at
			// the first overflow, with the height limits merged over all children folded in. The
			// result is rechecked against the original constraints; if it still does not fit, the
			// first auto-laid-out child is reported as the cutoff, and the height shortfall keeps
			// the larger of the two values.
			if( widthLimitsGetFixed )
			{
				this.MergeSecondaryAxisSizeLimits( realInnerSizeLimits, childrenSizeLimits );
				childrenSizeLimits.CopyFrom( realInnerSizeLimits );
				spaceNeeded = realSpaceNeeded;
				noFit = realCutoffPoint;

				bool fit = childrenSizeLimits.DoesFit( originalConstraints, out realSpaceNeeded );

				if( !fit )
					noFit = firstLayoutable;

				spaceNeeded.Height = ( realSpaceNeeded.Height > spaceNeeded.Height ) ? realSpaceNeeded.Height : spaceNeeded.Height;
			}

			aspectAxis = newAspectAxis;

			return noFit;
		}

		/// <summary>
		/// Called at each overflow in removed-children mode. Only the first call saves the current
		/// shortfall, cutoff and children limits. Every call clears the shortfall and cutoff and
		/// restores constraints from the originals, so the next child is measured against the full
		/// space.
		/// </summary>
		private void AskChildrenSizeLimitsResetControlVariables( ref bool inRemovedChildren, ref SizeD realSpaceNeeded, ref SizeD spaceNeeded,
			ref ILayoutable realCutoffPoint, ref ILayoutable cutoffPoint,
			ref SizeLimits realInnerSizeLimits, SizeLimits innerSizeLimits, SizeLimits constraints, SizeLimits originalConstraints )
		{ 
			if( !inRemovedChildren )
			{
				// The snapshot object is created on first use.
				if( (MinMax)realInnerSizeLimits == null )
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
		/// Removes a child's minimum width from the remaining constraints; e.g. max 100, min 80 and
		/// a child minimum of 30 leave max 70, with min clamped to 70.
		/// </summary>
		protected override void ApplySizeLimitsOnConstraints( SizeLimits constraints, MinMax minmax )
		{
			constraints.MaxSize.Width -= minmax.MinSize.Width;

			if( constraints.MinSize.Width > constraints.MaxSize.Width )
				constraints.MinSize.Width = constraints.MaxSize.Width;
		}

		/// <summary>
		/// Prepares limits as the starting point for MergeSizeLimits: the width fields are offset
		/// by the negated initial spacing, and the height minimum and default are zeroed before
		/// merging begins. Callers in this class pass 0.
		/// </summary>
		protected void SetupMergeableSizeLimits( SizeLimits sizeLimits, float initialSpacing )
		{
			sizeLimits.Add( -initialSpacing, 0, -initialSpacing, double.PositiveInfinity, -initialSpacing, 0 );
			sizeLimits.MinSize.Height = 0;
			sizeLimits.DefaultSize.Height = 0;
		}

		/// <summary>
		/// Widths add up along the row; e.g. children with minimum widths 40 and 60 give a minimum
		/// of 100. Heights are combined through the base merge helpers instead.
		/// </summary>
		protected override void MergeSizeLimits( MinMax target, MinMax source )
		{
			target.MinSize.Width += source.MinSize.Width;
			target.DefaultSize.Width += source.DefaultSize.Width;
			target.MaxSize.Width += source.MaxSize.Width;
			target.MinSize.Height = this.MergeMin( target.MinSize.Height, source.MinSize.Height );
			target.MaxSize.Height = this.MergeMax( target.MaxSize.Height, source.MaxSize.Height );
			target.DefaultSize.Height = this.MergeDefault( target.DefaultSize.Height, source.DefaultSize.Height );
		}

		/// <summary>
		/// Merges only the height fields and leaves widths untouched, for the cases where widths
		/// are handled separately.
		/// </summary>
		protected void MergeSecondaryAxisSizeLimits( MinMax target, MinMax source )
		{
			target.MinSize.Height = this.MergeMin( target.MinSize.Height, source.MinSize.Height );
			target.MaxSize.Height = this.MergeMax( target.MaxSize.Height, source.MaxSize.Height );
			target.DefaultSize.Height = this.MergeDefault( target.DefaultSize.Height, source.DefaultSize.Height );
		}

		protected override IPositionedEnumerator GetPositionedSpacing( GroupArea groupArea, GroupAreaResults groupAreaResults )
		{
			return GetPositionedSpacing( groupArea.HorizontalSpacing, groupAreaResults.SpacingPosition );
		}

		/// <summary>
		/// A missing spacing list falls back to one built from 8, the same value
		/// GetDefaultSpacingValue returns.
		/// </summary>
		protected override IPositionedEnumerator GetPositionedSpacing( SpacingList spacing, IListPosition position )
		{
			if( spacing == null )
				spacing = (SpacingList)8f;

			IPositionedEnumerator spacingEnumerator = spacing.GetEnumerator( position );

			return spacingEnumerator;
		}

		protected override float GetHeaderSpacingValue( GroupArea groupArea )
		{
			return groupArea.HeaderHorizontalSpacing;
		}

		protected override float GetFooterSpacingValue( GroupArea groupArea )
		{
			return groupArea.FooterHorizontalSpacing;
		}

		protected override float GetDefaultSpacingValue()
		{
			return 8f;
		}

		/// <summary>
		/// Repeats triage, distribution and placement until placement finishes without removing
		/// children, reusing the same Control on each attempt. layout is false when triage or
		/// distribution fails or placement does not fit, and the keep-together step can still
		/// change it afterwards.
		/// </summary>
		protected override bool LayoutAreas( object context,
			ILayoutable groupLayoutable,
			GroupArea groupArea,
			GroupAreaResults groupAreaResults,
			LayoutableCollection parentList,
			RectangleD physicalBounds,
			RectangleD bounds,
			out SizeD neededSpace )
		{
			bool layout;
			bool tryAgain;
			bool cutOff;

			Control control = new Control();
			SizeLimits constraints = groupAreaResults.SizeLimits;

			do
			{
				tryAgain = false;

				layout = this.PreLayout( control, groupLayoutable, groupArea, groupAreaResults, bounds, out neededSpace, parentList, context );

				if( layout == false )
					break;

				cutOff = false;
				layout = this.LayoutAssignBounds( control, groupLayoutable, groupArea, ref cutOff, ref neededSpace, parentList, context );
				tryAgain = layout && cutOff;

				// When the group's size is not imposed by its area, the limits gathered during
				// placement become the group's limits for the next attempt.
				if( tryAgain && !groupAreaResults.AreaUsedAsConstraints )
				{
					control.LayoutSizeLimits.ValidateIntegrity();
					groupAreaResults.SizeLimits.CopyFrom( control.LayoutSizeLimits );
				}
			}
			while( tryAgain );

			// A keep-together group that still lacks space defers to PostKeepTogetherResults, and
			// layout becomes the negation of its answer.
			if( groupAreaResults.KeepTogether )
			{
				if( neededSpace.Width > 0 || neededSpace.Height > 0 )
					layout = !groupAreaResults.PostKeepTogetherResults( groupLayoutable, groupAreaResults.KeepTogether, null, (System.Drawing.SizeF)neededSpace, LayoutPhase.Layout, parentList, context );
			}

			return layout;
		}

		/// <summary>
		/// Triage runs first and decides which children get fixed widths and which join a
		/// distribution pool; distribution runs only if triage succeeded.
		/// </summary>
		protected bool PreLayout( Control control, ILayoutable layoutable, GroupArea groupArea, GroupAreaResults groupAreaResults, RectangleD bounds, out SizeD neededSpace, LayoutableCollection parentList, object context )
		{
			neededSpace = Limits.EmptySize;
			bool triage = this.LayoutTriage( control, layoutable, bounds, false, false, ref neededSpace, parentList, context );

			if( triage )
				triage = LayoutDistributeSpace( control, layoutable, groupArea, groupAreaResults );

			return triage;
		}

		/// <summary>
		/// Starts a layout pass: the horizontal distributable space becomes the working space, and
		/// the placement limits begin from the group's current limits.
		/// </summary>
		protected override void InitializeLayoutControlVariables( Control control )
		{
			control.DistributableSpace = control.HorizontalDistributableSpace;
			control.LayoutSizeLimits.CopyFrom( control.GroupResults.SizeLimits );
			this.SetupMergeableSizeLimits( control.LayoutSizeLimits, 0 );
		}

		/// <summary>
		/// Decides how one child gets its width. The child fits when the remaining width covers its
		/// minimum width and the remaining height is either invalid or covers its minimum height. A
		/// fitting child uses its minimum width plus spacing from remainingSpace and then falls
		/// into one of three cases. A child that does not fit raises neededSpace instead.
		/// </summary>
		protected override bool LayoutTriageCore( ILayoutable layoutable,
			float spacing,
			bool useMin,
			ref SizeD remainingSpace,
			Control c,
			ref SizeD neededSpace,
			LayoutableCollection parentList,
			object context )
		{
			bool fit = true;

			GroupAreaResults groupResults = (GroupAreaResults)c.GroupResults;
			Area area = layoutable.Area;
			Layouter layouter = area.Layouter;
			AreaResults results = layoutable.Results;
			MinMax minmax = results.MinMax;
			SizeD size = results.Bounds.Size;

			size.Width = 0;
			// Spacing is charged to the distributable space whether or not the child fits.
			c.DistributableSpace -= spacing;

			if( remainingSpace.Width >= minmax.MinSize.Width
				&& ( Limits.IsSizeInvalid( remainingSpace.Height ) || ( remainingSpace.Height >= minmax.MinSize.Height ) ) )
			{
				fit = true;

				if( remainingSpace.Width >= minmax.MinSize.Width )
				{
					if( Limits.IsSizeInvalid( remainingSpace.Height ) || ( remainingSpace.Height >= minmax.MinSize.Height ) )
					{
						remainingSpace.Width -= minmax.MinSize.Width + spacing;

						// Fixed-width children, unweighted children, and all children when useMin
						// is set take exactly their minimum, which is removed from the
						// distributable space.
						if( minmax.IsWidthFixed() || area.HorizontalWeight <= 0 || useMin )
						{
							size.Width += minmax.MinSize.Width;
							c.DistributableSpace -= size.Width;
						}
						else if( area.UseDefaultWidth )
						{
							// A child that uses its default width gets NaN for now and joins the
							// default pool. The pool's default total, weight range, total weight
							// and minimum total are gathered for LayoutDistributeDefaultSpace.
							size.Width = double.NaN;
							results.Adjustment = 0;
							results.RemainingSpace = double.NaN;
							c.DefaultDistributableSpace += minmax.DefaultSize.Width;
							c.DefaultMinWeight = System.Math.Min( c.DefaultMinWeight, area.HorizontalWeight );
							c.DefaultMaxWeight = System.Math.Max( c.DefaultMaxWeight, area.HorizontalWeight );
							c.DefaultTotalWeight += area.HorizontalWeight;
							c.DefaultTotalMin += results.MinMax.MinSize.Width;
							c.DefaultsToDistribute.Add( layoutable );
						}
						else
						{
							// The other weighted children join the weighted pool, with the same
							// statistics gathered for the weighted distribution.
							results.RemainingSpace = double.NaN;
							c.MinWeight = System.Math.Min( c.MinWeight, area.HorizontalWeight );
							c.MaxWeight = System.Math.Max( c.MaxWeight, area.HorizontalWeight );
							c.TotalWeight += area.HorizontalWeight;
							c.TotalMin += results.MinMax.MinSize.Width;
							c.LayoutablesToDistribute.Add( layoutable );
						}

						// Height stays NaN until LayoutAssignBounds fills it in from the available
						// inner height.
						size.Height = double.NaN;
						results.Bounds.Size = size;

						this.MergeSecondaryAxisSizeLimits( c.LayoutSizeLimits, minmax );
					}
					else
						fit = false;
				}
				else
					fit = false;
			}
			else
				fit = false;

			if( !fit )
			{
				// E.g. a remaining width of 50 and a minimum width of 70 give a needed width of
				// 20, unless an earlier child already needed more.
				neededSpace.Width = System.Math.Max( minmax.MinSize.Width - remainingSpace.Width, neededSpace.Width );

				if( Limits.IsSizeValid( remainingSpace.Height ) )
					neededSpace.Height = System.Math.Max( minmax.MinSize.Height - remainingSpace.Height, neededSpace.Height );
			}

			return fit;
		}

		/// <summary>
		/// Shrinks default-width children to absorb spaceToClip, with each child starting from its
		/// default width. Each pass visits children from the largest minimum down, takes an
		/// adjustment from ApplyWeightOnSpace, snaps the result with the child's step rules between
		/// its min and max width, and stores the width, adjustment and snap remainder. Returns the
		/// negated sum of the adjustments; unassignedSpace is that sum minus spaceToClip.
		/// </summary>
		protected override double LayoutDistributeDefaultSpace( LayoutableCollection layoutables,
			double space,
			double spaceToClip,
			double weight,
			double inverseWeight,
			out double unassignedSpace )
		{
			LayoutableCollection toMin = new LayoutableCollection();
			LayoutableCollection toMax = new LayoutableCollection();

			InsertionSort.Sort( layoutables, MinMaxAscendingOrder );
			// The loop works on the negated clip amount, so space stays negative while there is
			// still something to clip.
			space = -spaceToClip;

			double subtotalDistributed = 0;
			double oldSpace, subtotalClipped;
			double fullInverseWeight;
			int count;

			do
			{
				oldSpace = space;
				fullInverseWeight = inverseWeight;
				subtotalClipped = 0;
				count = layoutables.Count;
				for( int index = count - 1; index >= 0; index-- )
				{
					ILayoutable layoutable = layoutables[ index ];
					Area area = layoutable.Area;
					AreaResults results = layoutable.Results;
					MinMax minmax = results.MinMax;
					double minSize = minmax.MinSize.Width;
					double maxSize = minmax.MaxSize.Width;
					double defaultSize = minmax.DefaultSize.Width;

					// The child's weight here is the total minus its own, so a heavier child gets
					// a smaller weight. When this child holds all the weight the difference is 0,
					// and the full weight is used.
					double usedWeight = weight - area.HorizontalWeight;
					double adjustment = results.Bounds.Width;

					if( usedWeight == 0 )
						usedWeight = weight;

					adjustment = this.ApplyWeightOnSpace( usedWeight, fullInverseWeight, space );

					double dist = defaultSize + adjustment;
					double size = defaultSize;
					double newOffset = area.HorizontalStepRules.Snap( ref size, adjustment, out results.NegativeDelta, out results.PositiveDelta, minSize, maxSize );

					adjustment = size - defaultSize;
					results.RemainingSpace = newOffset;

					// Clamped at its minimum: the child leaves the pool, its adjustment is taken
					// out of space and its weight out of the inverse total. Setting index to -1
					// ends this pass, so the next pass redistributes without this child.
					if( ( dist < minSize ) && ( size == minSize ) )
					{
						subtotalDistributed += adjustment;
						results.RemainingSpace = dist - size;
						layoutables.RemoveAt( index );
						toMin.Add( layoutable );
						space -= adjustment;
						inverseWeight -= usedWeight;
						index = -1;
					}
					else if( ( dist > maxSize ) && ( size == maxSize ) )
					{
						// Clamped at its maximum: the child is parked in toMax, and every child
						// parked at its minimum is put back with its adjustment and weight
						// restored, because the shares they came from no longer hold.
						subtotalDistributed -= adjustment;
						results.RemainingSpace = dist - size;
						layoutables.RemoveAt( index );
						count--;
						toMax.Add( layoutable );

						for( index = toMin.Count - 1; index >= 0; index-- )
						{
							layoutable = toMin[ index ];
							space -= layoutable.Results.Adjustment;
							subtotalDistributed += layoutable.Results.Adjustment;
							inverseWeight += layoutable.Area.HorizontalWeight;
							layoutables.Insert( count, layoutable );
						}

						toMin.Clear();
						space -= adjustment;
						inverseWeight -= usedWeight;
						index = -1;
					}

					results.Bounds.Width = size;
					results.Adjustment = adjustment;
					subtotalClipped += adjustment;
				}

				// Once nothing is left to clip, the children parked at their maximum rejoin the
				// list with their adjustments restored.
				if( space > -GroupLayouter.Zero )
				{
					for( int index = toMax.Count - 1; index >= 0; index-- )
					{
						ILayoutable layoutable = toMax[ index ];
						space -= layoutable.Results.Adjustment;
						subtotalDistributed += layoutable.Results.Adjustment;
						inverseWeight += layoutable.Area.HorizontalWeight;
						layoutables.Add( layoutable );
					}

					toMax.Clear();
				}
			}
			while( ( space <= -GroupLayouter.Zero ) && ( oldSpace != space ) );

			// Passes stop when the clip is used up or a pass leaves space unchanged; the two
			// subtotals are then combined and negated into the distributed amount.
			subtotalDistributed = -( subtotalDistributed + subtotalClipped );

			unassignedSpace = subtotalDistributed - spaceToClip;

			return subtotalDistributed;
		}

		/// <summary>
		/// Shares space among weighted children. Each child's share comes from ApplyWeightOnSpace
		/// with its own weight against the pool total, and is snapped with the child's step rules
		/// between its min and max width and stored as its width. Children clamped at min or max
		/// are taken out and the rest redistributed, as in LayoutDistributeDefaultSpace. Returns
		/// true when at least GroupLayouter.Zero of space is left; unassignedSpace is the original
		/// space minus what was assigned.
		/// </summary>
		protected override bool LayoutDistributeWeightedSpace( LayoutableCollection layoutables,
			double space,
			double weight,
			bool distributeClippedSpace,
			out double unassignedSpace )
		{
			bool result;
			LayoutableCollection toMin = new LayoutableCollection();
			LayoutableCollection toMax = new LayoutableCollection();

			InsertionSort.Sort( layoutables, MinMaxAscendingOrder );

			double originalSpace = space;
			double oldSpace;
			double usedWeight = weight;
			double subtotal = 0;
			double subtotalAdjustment;
			double subtotalDistributed;
			int count;

			do
			{
				oldSpace = space;
				usedWeight = weight;
				subtotalDistributed = 0;
				count = layoutables.Count;
				for( int index = count - 1; index >= 0; index-- )
				{
					ILayoutable layoutable = layoutables[ index ];
					Area area = layoutable.Area;
					AreaResults results = layoutable.Results;
					MinMax minmax = results.MinMax;
					double minSize = minmax.MinSize.Width;
					double maxSize = minmax.MaxSize.Width;
					double layoutableUsedWeight = area.HorizontalWeight;
					double adjustment = results.Bounds.Width;

					// sizeWithAdj keeps the unsnapped share, so clamping can be detected by
					// comparing it with the snapped width.
					double sizeWithAdj = adjustment = this.ApplyWeightOnSpace( layoutableUsedWeight, usedWeight, space );

					double adjustedSize = area.HorizontalStepRules.Snap( ref adjustment, out results.NegativeDelta, out results.PositiveDelta, minSize, maxSize );

					results.RemainingSpace = adjustedSize;

					// E.g. if a share of 10 for a child with minimum 25 comes back from Snap as
					// 25, the child leaves the pass, 25 is charged to space, and its weight leaves
					// the total.
					if( ( sizeWithAdj < minSize ) && ( adjustment == minSize ) )
					{
						subtotal += adjustment;
						results.RemainingSpace = sizeWithAdj - adjustment;
						layoutables.RemoveAt( index );
						toMin.Add( layoutable );
						space -= adjustment;
						weight -= layoutableUsedWeight;

						index = -1;
					}
					else if( ( sizeWithAdj > maxSize ) && ( adjustment == maxSize ) )
					{
						// Clamped at maximum: any children parked at their minimum are restored,
						// and their widths go back into space before the next pass.
						subtotal += adjustment;
						results.RemainingSpace = sizeWithAdj - adjustment;
						layoutables.RemoveAt( index );
						count--;
						toMax.Add( layoutable );

						for( index = toMin.Count - 1; index >= 0; index-- )
						{
							layoutable = toMin[ index ];
							space += layoutable.Results.Bounds.Width;
							subtotal -= layoutable.Results.Bounds.Width;
							weight += layoutable.Area.HorizontalWeight;
							layoutables.Insert( count, layoutable );
						}

						toMin.Clear();
						space -= adjustment;
						weight -= layoutableUsedWeight;
						index = -1;
					}

					results.Bounds.Width = adjustment;

					subtotalDistributed += adjustment;
				}

				// When space runs short, the children held at their maximum rejoin the list and
				// their widths go back into space.
				if( space < GroupLayouter.Zero )
				{
					for( int index = toMax.Count - 1; index >= 0; index-- )
					{
						ILayoutable layoutable = toMax[ index ];
						space += layoutable.Results.Bounds.Width;
						subtotal -= layoutable.Results.Bounds.Width;
						weight += layoutable.Area.HorizontalWeight;
						layoutables.Add( layoutable );
					}

					toMax.Clear();
				}
			}
			while( ( space >= GroupLayouter.Zero ) && ( oldSpace != space ) );

			result = ( space >= GroupLayouter.Zero );

			subtotalDistributed = subtotal + subtotalDistributed;

			unassignedSpace = originalSpace - subtotalDistributed;

			return result;
		}

		/// <summary>
		/// Spreads leftover space, positive to grow widths or negative to shrink them, one
		/// step-rule increment at a time. Children are sorted by remainder delta. Each child that
		/// can still move toward its max or min width is moved by its positive or negative delta,
		/// and the remainder is reduced by the same amount. Returns the space still unassigned; a
		/// space of 0 returns at once.
		/// </summary>
		protected override double LayoutDistributeRemainingSpace( LayoutableCollection layoutables,
			double space,
			bool distributeAllSpace )
		{
			if( space == 0 )
				return space;

			int hard = layoutables.Count;
			double unassigned = space;

			do
			{
				// Shrinking and growing walk the remainder deltas in opposite orders.
				if( space < 0 )
					InsertionSort.Sort( layoutables, GroupLayouter.RemainderDeltaAscendingOrder );
				else
					InsertionSort.Sort( layoutables, GroupLayouter.RemainderDeltaDescendingOrder );

				for( int index = 0; index < hard; index++ )
				{
					ILayoutable layoutable = layoutables[ index ];
					Area area = layoutable.Area;
					AreaResults results = layoutable.Results;
					MinMax minmax = results.MinMax;
					double negativeDelta = results.NegativeDelta, positiveDelta = results.PositiveDelta;
					double testingDelta;
					double size = results.Bounds.Width;

					if( ( ( space < 0 ) && ( size > minmax.MinSize.Width ) ) || ( ( space > 0 ) && ( size < minmax.MaxSize.Width ) ) )
					{
						bool inWeight;

						if( space < 0 )
						{
							// unassigned has reached or crossed zero, so nothing is left to give;
							// clearing the flag also ends the outer loop.
							if( unassigned >= 0 )
							{
								distributeAllSpace = false;
								break;
							}

							testingDelta = negativeDelta;
							// A step counts as within the remainder when it does not overshoot it;
							// e.g. an unassigned of -5 with a negative delta of -2 allows the step
							// and leaves -3.
							inWeight = unassigned <= testingDelta;
						}
						else
						{
							if( unassigned <= 0 )
							{
								distributeAllSpace = false;
								break;
							}

							testingDelta = positiveDelta;
							inWeight = unassigned >= testingDelta;
						}

						// A step that would overshoot is taken only when all space must be
						// distributed.
						if( !inWeight && !distributeAllSpace )
							break;

						size += testingDelta;
						unassigned -= testingDelta;

						if( distributeAllSpace )
						{
							// After a step taken while distributing all space, the width is
							// re-snapped to refresh the deltas, and any non-zero snap offset
							// throws InvalidOperationException.
							double newOffset = area.HorizontalStepRules.Snap( ref size, out negativeDelta, out positiveDelta, minmax.MinSize.Width, minmax.MaxSize.Width );

							if( newOffset != 0 )
								throw new InvalidOperationException();

							results.RemainingSpace = newOffset;
							results.NegativeDelta = negativeDelta;
							results.PositiveDelta = positiveDelta;
						}

						// The width is stored through a float cast.
						results.Bounds.Width = (float)size;
					}
				}
			}
			while( distributeAllSpace );

			return unassigned;
		}


		/// <summary>
		/// Walks the children in order, moving a point along X by each child's width and spacing,
		/// and lays each child out in its rectangle. The local rightToLeft is the negation of
		/// groupArea.RightToLeft. When it is true, placement starts at the left inner edge and
		/// moves right; otherwise it starts at the right inner edge and moves left. Returns false
		/// when a child fails and no cut-off removal happens.
		/// </summary>
		protected virtual bool LayoutAssignBounds( Control control, ILayoutable groupLayoutable, GroupArea groupArea, ref bool cutOff, ref SizeD neededSpace, LayoutableCollection parentList, object context )
		{
			bool fit;
			Layouter layouter;
			Area area;
			AreaResults results;
			SizeLimits innerSizeLimits;
			float spacing;
			PointD point;
			RectangleD innerBounds;
			RectangleD areaBounds;
			IPositionedEnumerator spacingEnumerator = null;
			float spacingValue = 0;
			float spacingPosition = 0f;

			// The incoming cutOff decides whether children may be removed on failure; it is reset
			// so the caller learns whether a removal happened.
			bool cutOffCopy = cutOff;
			cutOff = false;
			bool rightToLeft = !groupArea.RightToLeft;

			point = PointD.Empty;
			innerBounds = Limits.EmptyBounds;

			innerBounds.Y = control.Rectangle.Top + control.Margins.Top;

			// spacing is 0, so the offsets below reduce to the inner edges.
			spacing = 0;

			if( rightToLeft )
			{
				innerBounds.X = control.Rectangle.Left + control.Margins.Left - spacing;
				point.X = control.Rectangle.Left + control.Margins.Left - spacing;
				point.Y = control.Rectangle.Top + control.Margins.Top;
			}
			else
			{
				innerBounds.X = control.Rectangle.Right - control.Margins.Right + spacing;
				point.X = control.Rectangle.Right - control.Margins.Right + spacing;
				point.Y = control.Rectangle.Top + control.Margins.Top;
			}

			// Only the inner height is kept; it becomes the height of children whose height is
			// still unresolved.
			double limitY = ( new SizeD( control.Rectangle.Width - ( control.Margins.Left + control.Margins.Right ),
								control.Rectangle.Height - ( control.Margins.Top + control.Margins.Bottom ) ) ).Height;

			fit = true;

			ILayoutable layoutable;
			LayoutableEnumerator enumerator = new LayoutableEnumerator( control.Layoutables, control.Header, control.Footer );

			enumerator.Reset();

			while( enumerator.MoveNext() )
			{
				layoutable = (ILayoutable)enumerator.Current;
				area = layoutable.Area;
				results = layoutable.Results;
				innerSizeLimits = results.SizeLimits;
				layouter = area.Layouter;
				bool fixedHeightProposed;

				areaBounds = results.Bounds;

				// Children that are not auto-laid-out get the whole control rectangle and do not
				// move the point.
				if( !AreaLayouter.IsAutoLayout( area, results, out fixedHeightProposed ) )
				{
					innerBounds = control.Rectangle;
					layouter.Layout( context, layoutable, parentList, innerBounds );
					continue;
				}

				spacingValue = this.GetSpacingValue( ref spacingEnumerator, ref spacingPosition, groupArea, control.GroupResults, enumerator.HeaderFooter, layoutable, enumerator.Header, enumerator.Footer );

				// No spacing is put before the footer.
				if( enumerator.HeaderFooter && ( layoutable == enumerator.Footer ) )
					spacingValue = 0;

				// When moving leftward, spacing is negated so that adding it moves the point left.
				if( !rightToLeft )
					spacingValue = -spacingValue;

				// An unresolved height takes the inner height, snapped to the vertical step rules
				// between the child's min and max height when the area asks for it and rules
				// exist.
				if( Limits.IsSizeInvalid( areaBounds.Height ) )
				{
					double height = limitY;
					StepRuleCollection stepRules = area.VerticalStepRules;

					if( area.UseStepRuleOnSecondaryAxis && ( stepRules.Count > 0 ) )
						stepRules.Snap( ref height, innerSizeLimits.MinSize.Height, innerSizeLimits.MaxSize.Height );

					areaBounds.Height = height;
				}

				innerBounds.Width = areaBounds.Width;
				innerBounds.Height = areaBounds.Height;

				point.X += spacingValue;

				if( layoutable != enumerator.Footer ) //If is not the footer, set the new starting point
				{
					innerBounds.Location = point;

					// When moving leftward the point is the child's right edge, so the rectangle
					// starts one width to its left.
					if( !rightToLeft )
						innerBounds.X -= innerBounds.Width;
				}
				else
				{
					// The footer is pinned to the far edge instead: flush with the right inner
					// edge when moving right, or at the left inner edge when moving left. The
					// point is not moved past it.
					if( rightToLeft )
					{
						innerBounds.X = control.Rectangle.Right - control.Margins.Right + spacingValue;
						innerBounds.X -= innerBounds.Width;
					}
					else
					{
						innerBounds.X = control.Rectangle.Left + control.Margins.Left - spacingValue;
					}
				}

				// A proposed fixed height replaces the computed placement with the whole control
				// rectangle.
				if( fixedHeightProposed )
					innerBounds = control.Rectangle;

				if( !layouter.Layout( context, layoutable, area, innerSizeLimits, parentList, innerBounds, out areaBounds ) )
				{
					// With cut-off enabled, the failing child is passed to
					// RemoveLayoutablesFromGroup and cutOff tells the caller to retry; otherwise
					// the layout fails.
					if( cutOffCopy )
					{
						fit = RemoveLayoutablesFromGroup( layoutable, -1, control.GroupResults.KeepTogether, control.GroupResults.AreaUsedAsConstraints,
							ref control.NeededSpace, control.GroupArea, control.GroupResults, ref control.Header, ref control.Footer, control.GroupResults.MinMax, LayoutPhase.Layout, parentList, context );
						cutOff = true;
					}
					else
					{
						fit = false;
					}

					// The largest shortfall over all children is kept.
					neededSpace.Width = System.Math.Max( results.NeededSpace.Width, neededSpace.Width );
					neededSpace.Height = System.Math.Max( results.NeededSpace.Height, neededSpace.Height );

					break;
				}

				if( results.NeededSpace.Width > 0 || results.NeededSpace.Height > 0 )
				{
					neededSpace.Width = System.Math.Max( results.NeededSpace.Width, neededSpace.Width );
					neededSpace.Height = System.Math.Max( results.NeededSpace.Height, neededSpace.Height );
				}

				// Placement limits gather spacing plus each child's limits, and LayoutAreas may
				// copy them into the group's limits before a retry.
				control.LayoutSizeLimits.Add( spacingValue, 0 );
				this.MergeSizeLimits( control.LayoutSizeLimits, innerSizeLimits );

				if( rightToLeft )
				{
					if( layoutable != enumerator.Footer )
						point.X += innerBounds.Width;
				}
				else
				{
					if( layoutable != enumerator.Footer )
						point.X -= innerBounds.Width;
				}
			}

			return fit;
		}
	}
}
