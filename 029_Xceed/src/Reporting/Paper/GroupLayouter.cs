/*
 * Computes size limits for a group area and lays out its children on the report page, leaving the
 * axis-specific work to derived layouters. AskMinMax loops: it merges the group's own limits with
 * limits gathered from its children, and trims children past a cutoff point through
 * RemoveLayoutablesFromGroup, until the results object stops requesting another pass. Layout
 * places the group and then hands its children to LayoutAreas. LayoutTriage walks the header, the
 * footer and then the body children with LayoutableEnumerator, cutting off and restarting when a
 * child does not fit. LayoutDistributeSpace then shares out space using the totals gathered in a
 * Control. While a group's children are processed, the group sits at index 0 of parentList and is
 * removed again afterwards.
 */
using System;
using System.Collections;
using System.Drawing;
using Xceed.Reporting.Xml;

namespace Xceed.Reporting.Paper
{
   internal abstract class GroupLayouter : AreaLayouter, IGroupLayouter
   {
      #region Protected Class: Control

      /// <summary>
      /// Scratch state for one layout pass over a group. LayoutTriage rebuilds it with Reset at the
      /// start of every pass, and derived layouters fill the distribution fields that
      /// LayoutDistributeSpace reads afterwards.
      /// </summary>
      protected class Control
      {
         /// <summary>
         /// Group being laid out, its results and the layoutables list taken from those results;
         /// Header and Footer are set only while they are still members of that list.
         /// </summary>
         public GroupArea GroupArea;
         public GroupAreaResults GroupResults;
         public IList Layoutables;
         public ILayoutable Header;
         public ILayoutable Footer;

         /// <summary>
         /// Bounds handed to the pass and the group's margins; the two distributable-space fields
         /// below are computed from them.
         /// </summary>
         public RectangleD Rectangle;
         public MarginFrame Margins;
         public SizeLimits LayoutSizeLimits;
         public SizeD NeededSpace;
         public double UsableWidth;
         public double UsableHeight;

         /// <summary>
         /// Layoutables that share ordinary space, with their weight statistics in the MinWeight to
         /// TotalMin fields further down.
         /// </summary>
         public LayoutableCollection LayoutablesToDistribute;
         public double VerticalDistributableSpace;
         public double HorizontalDistributableSpace;
         public double DistributableSpace;

         /// <summary>
         /// The same kind of statistics for layoutables whose space comes from a default size. They
         /// are kept apart so LayoutDistributeSpace can clip default space before it shares out the
         /// rest.
         /// </summary>
         public double DefaultDistributableSpace;
         public double DefaultMinWeight;
         public double DefaultMaxWeight;
         public double DefaultTotalWeight;
         public double DefaultTotalInverseWeight;
         public double DefaultTotalMin;
         public LayoutableCollection DefaultsToDistribute;

         public double MinWeight;
         public double MaxWeight;
         public double TotalWeight;
         public double TotalInverseWeight;
         public double TotalMin;

         /// <summary>
         /// Builds an empty control; LayoutTriage calls the three-argument Reset before the control
         /// is used for a group.
         /// </summary>
         public Control()
         {
            this.Reset();
         }

         public Control(GroupArea groupArea, GroupAreaResults groupAreaResults, RectangleD bounds)
         {
            this.Reset(groupArea, groupAreaResults, bounds);
         }

         /// <summary>
         /// Clears every field except DefaultTotalInverseWeight and TotalInverseWeight, which
         /// LayoutTriage assigns only after its last pass.
         /// </summary>
         public void Reset()
         {
            this.GroupArea = null;
            this.GroupResults = null;
            this.Layoutables = null;
            this.Header = null;
            this.Footer = null;
            this.Rectangle = Limits.EmptyBounds;
            this.Margins = MarginFrame.Empty;
            this.LayoutSizeLimits = new SizeLimits();
            this.NeededSpace = Limits.EmptySize;
            this.UsableWidth = 0.0;
            this.UsableHeight = 0.0;

            this.LayoutablesToDistribute = new LayoutableCollection();
            this.VerticalDistributableSpace = 0.0;
            this.HorizontalDistributableSpace = 0.0;
            this.DistributableSpace = 0.0;

            this.DefaultDistributableSpace = 0.0;
            // Minimum weights start at Int32.MaxValue and maximum weights at zero, so the first
            // real weight compared against them replaces both.
            this.DefaultMinWeight = 2147483647;
            this.DefaultMaxWeight = 0.0;
            this.DefaultTotalWeight = 0.0;
            this.DefaultTotalMin = 0.0;
            this.DefaultsToDistribute = new LayoutableCollection();

            this.MinWeight = 2147483647;
            this.MaxWeight = 0.0;
            this.TotalWeight = 0.0;
            this.TotalMin = 0.0;
         }

         /// <summary>
         /// Prepares the control for a fresh pass over a group. The results object must not be
         /// null, because its Layoutables list is read at once.
         /// </summary>
         public void Reset(GroupArea groupArea, GroupAreaResults groupAreaResults, RectangleD bounds)
         {
            this.GroupArea = groupArea;
            this.GroupResults = groupAreaResults;
            // Stores the same list reference, not a copy, so removals made through the results'
            // list during a cutoff also show here.
            this.Layoutables = groupAreaResults.Layoutables;
            // A header or footer that an earlier pass cut from the list is dropped here, so the
            // enumerator does not yield it again on a retry.
            if ((this.Header = groupArea.Header) != null)
            {
               if (this.Layoutables.IndexOf(this.Header) < 0)
                  this.Header = null;
            }

            if ((this.Footer = groupArea.Footer) != null)
            {
               if (this.Layoutables.IndexOf(this.Footer) < 0)
                  this.Footer = null;
            }
            this.Rectangle = bounds;
            this.Margins = groupArea.MarginFrame;
            this.LayoutSizeLimits = new SizeLimits();
            this.NeededSpace = SizeD.Empty;
            this.UsableWidth = 0.0;
            this.UsableHeight = 0.0;

            this.LayoutablesToDistribute = new LayoutableCollection();
            // Space left inside the margins. Example: a width of 200 with left and right margins
            // of 10 and 15 gives 175.
            this.HorizontalDistributableSpace = this.Rectangle.Width - (this.Margins.Left + this.Margins.Right);
            this.VerticalDistributableSpace = this.Rectangle.Height - (this.Margins.Top + this.Margins.Bottom);
            this.DistributableSpace = 0.0;

            this.DefaultDistributableSpace = 0.0;
            this.DefaultMinWeight = 2147483647;
            this.DefaultMaxWeight = 0.0;
            this.DefaultTotalWeight = 0.0;
            this.DefaultTotalMin = 0.0;
            this.DefaultsToDistribute = new LayoutableCollection();

            this.MinWeight = 2147483647;
            this.MaxWeight = 0.0;
            this.TotalWeight = 0.0;
            this.TotalMin = 0.0;
         }
      }

      #endregion

      #region Public struct: LayoutableEnumerator

      /// <summary>
      /// Enumerates a group's layoutables with the header first, then the footer, then every other
      /// item in list order. The supplied header and footer are skipped when they appear in the
      /// body list.
      /// </summary>
      public struct LayoutableEnumerator : IEnumerator
      {
         /// <summary>
         /// SuppliedHeader and SuppliedFooter keep the originals for Reset and for skipping in the
         /// body. Header and Footer hold whichever of the two is still to be yielded, or is being
         /// yielded now.
         /// </summary>
         public ILayoutable SuppliedHeader;
         public ILayoutable SuppliedFooter;
         public IEnumerator Enumerator;
         /// <summary>
         /// True while the current item is the header or the footer. Callers such as
         /// GetSpacingValue read it to pick header or footer spacing.
         /// </summary>
         public bool HeaderFooter;

         public ILayoutable Header;
         public ILayoutable Footer;

         public LayoutableEnumerator(GroupArea groupArea, GroupAreaResults groupAreaResults)
            : this(groupAreaResults.Layoutables, groupArea.Header, groupArea.Footer)
         {
         }

         /// <summary>
         /// Header and Footer start null, so without a call to Reset only body items are yielded;
         /// LayoutTriage calls Reset right after construction.
         /// </summary>
         public LayoutableEnumerator(IEnumerable layoutables, ILayoutable header, ILayoutable footer)
         {
            this.SuppliedHeader = header;
            this.SuppliedFooter = footer;

            this.Enumerator = layoutables.GetEnumerator();
            this.Header = null;
            this.Footer = null;
            this.HeaderFooter = false;
         }

         /// <summary>
         /// Re-arms the header and footer and rewinds the body enumerator.
         /// </summary>
         public void Reset()
         {
            this.Header = this.SuppliedHeader;
            this.Footer = this.SuppliedFooter;

            this.Enumerator.Reset();
            this.HeaderFooter = false;
         }

         /// <summary>
         /// Trace with both header H and footer F: the first call flags HeaderFooter and yields H;
         /// the second clears H and yields F; the third clears F and falls through to the body
         /// enumerator. The body loop repeats while the body item is H or F, so neither is yielded
         /// twice.
         /// </summary>
         public bool MoveNext()
         {
            bool keepGoing;
            object obj;
            do
            {
               if (!this.HeaderFooter)
               {
                  // Entering the header/footer phase. The jump skips the clearing step below, so
                  // the first item yielded is the one not yet consumed.
                  if (this.Header != null || this.Footer != null)
                  {
                     this.HeaderFooter = true;
                     goto forcomparison;
                  }
               }

               // Consumes the item yielded by the previous call. HeaderFooter stays true only if a
               // footer is still waiting after the header.
               if (this.HeaderFooter)
               {
                  if (this.Header != null)
                  {
                     this.Header = null;
                     this.HeaderFooter = this.Footer != null;
                  }
                  else if (this.Footer != null)
                  {
                     this.Footer = null;
                     this.HeaderFooter = false;
                  }
               }

               forcomparison:

               keepGoing = this.HeaderFooter || this.Enumerator.MoveNext();
               if (!keepGoing || this.HeaderFooter)
                  break;

               obj = this.Enumerator.Current;
            } while (obj == this.SuppliedHeader || obj == this.SuppliedFooter);

            return keepGoing;
         }

         /// <summary>
         /// Yields the pending header, then the pending footer, and only after both are cleared the
         /// body enumerator's item, matching the order in MoveNext.
         /// </summary>
         public object Current
         {
            get
            {
               object returnValue;

               if (this.Header != null)
               {
                  returnValue = this.Header;
               }
               else if (this.Footer != null)
               {
                  returnValue = this.Footer;
               }
               else
               {
                  returnValue = this.Enumerator.Current;
               }

               return returnValue;
            }
         }
      }

      #endregion

      #region Protected Class:: RemainderDeltaDescendingComparer

      /// <summary>
      /// Sorts layoutables by remaining space from largest to smallest. On a tie, the one with the
      /// smaller PositiveDelta comes first.
      /// </summary>
      protected class RemainderDeltaDescendingComparer : IComparer
      {
         public int Compare( object x, object y )
         {
            int result;

            ILayoutable xLayoutable = (ILayoutable)x;
            ILayoutable yLayoutable = (ILayoutable)y;
            AreaResults xResults = xLayoutable.Results;
            AreaResults yResults = yLayoutable.Results;

            // Subtracts x from y so that a larger remaining space in x gives a negative result.
            // Example: x = 5 and y = 3 give -2, so x sorts first.
            double delta = yResults.RemainingSpace - xResults.RemainingSpace;
            if (delta == 0)
               delta = xResults.PositiveDelta - yResults.PositiveDelta;

            // Only the sign of the double difference is returned, which avoids the loss that
            // casting a fractional difference to int would cause.
            if (delta > 0)
               result = 1;
            else if (delta < 0)
               result = -1;
            else
               result = 0;

            return result;
         }
      }

      #endregion

      #region Protected Class:: RemainderDeltaAscendingComparer

      /// <summary>
      /// Sorts layoutables by remaining space from smallest to largest, with ties broken by
      /// ascending NegativeDelta.
      /// </summary>
      protected class RemainderDeltaAscendingComparer : IComparer
      {
         public int Compare( object x, object y )
         {
            int result;

            ILayoutable xLayoutable = (ILayoutable)x;
            ILayoutable yLayoutable = (ILayoutable)y;
            AreaResults xResults = xLayoutable.Results;
            AreaResults yResults = yLayoutable.Results;

            double delta = xResults.RemainingSpace - yResults.RemainingSpace;
            if (delta == 0)
               delta = xResults.NegativeDelta - yResults.NegativeDelta;

            if (delta > 0)
               result = 1;
            else if (delta < 0)
               result = -1;
            else
               result = 0;

            return result;
         }
      }

      #endregion

      /// <summary>
      /// Tolerance used in LayoutDistributeSpace: a shortfall counts only once it drops below
      /// -0.0001, so rounding noise is treated as zero.
      /// </summary>
      protected static readonly double Zero = -0.0001;

      /// <summary>
      /// Shared comparer instances; they hold no state.
      /// </summary>
      protected static RemainderDeltaDescendingComparer RemainderDeltaDescendingOrder = new RemainderDeltaDescendingComparer();
      protected static RemainderDeltaAscendingComparer RemainderDeltaAscendingOrder = new RemainderDeltaAscendingComparer();

      #region Overrided Methods

      /// <summary>
      /// Keeps a zero result from the base comparison. Otherwise it reports zero when both
      /// layouters implement IHorizontalLayouter, or both implement IVerticalLayouter, and -1 in
      /// every other case, so it never returns a positive value.
      /// </summary>
      public override int CompareTo( Layouter layouter )
      {
         if( base.CompareTo( layouter ) != 0 )
         {
            GroupLayouter group = this as GroupLayouter;
            if( group != null )
            {
               IHorizontalLayouter hgroup = group as IHorizontalLayouter;
               if( hgroup != null )
               {
                  IHorizontalLayouter hother = layouter as IHorizontalLayouter;
                  if( hother != null )
                     return 0;
               }

               IVerticalLayouter vgroup = group as IVerticalLayouter;
               if( vgroup != null )
               {
                  IVerticalLayouter vother = layouter as IVerticalLayouter;
                  if( vother != null )
                     return 0;
               }
            }

            return -1;
         }
         return 0;
      }

      /// <summary>
      /// Computes the group's size limits against the given constraints. Each trip round the loop
      /// rebuilds the limits from the area's own limits and its children's, and the loop ends when
      /// PostSizeLimitsResults returns false; the final fit and needed space are then read back
      /// from the results. parentList carries the enclosing layoutables.
      /// </summary>
      protected override bool AskMinMax( object context, ILayoutable layoutable, SizeLimits actualMinmax, SizeLimits constraints, LayoutableCollection parentList, out SizeD neededSpace )
      {
         bool fit;
         SizeLimits childrenSizeLimits = new SizeLimits();

         while( true )
         {
            MinMax effectiveMinmax = null;

            AreaResults results = layoutable.Results;

            Axis aspectAxis = results.AspectAxis;

            bool autoLayout = AreaLayouter.IsAutoLayout( layoutable );
            GroupArea groupArea = layoutable.Area as GroupArea;
            GroupAreaResults groupAreaResults = layoutable.Results as GroupAreaResults;

            // Shortcut: under fixed constraints with no aspect axis, the cached size limits are
            // reused when they fit with no extra space needed. The full child list is restored,
            // because an earlier pass may have trimmed it.
            if( constraints.IsFixed() && aspectAxis == Axis.None )
            {
               effectiveMinmax = results.SizeLimits;

               fit = effectiveMinmax.DoesFit( constraints, out neededSpace );
               if( fit && neededSpace.Width <= 0 && neededSpace.Height <= 0 )
               {
                  groupAreaResults.Layoutables = groupArea.Layoutables;
                  goto postsizelimitsresults;
               }
            }

            // Both flags depend on whether an earlier pass stored size limits from removed
            // children. Adding them back also requires fixed constraints.
            bool addBackRemovedChildrenSizeLimits = groupAreaResults != null
               && groupAreaResults.RemovedChildrenSizeLimitsUsed && constraints.IsFixed();
            bool useHeaderFooterSizeLimits = groupAreaResults != null && groupAreaResults.RemovedChildrenSizeLimitsUsed;

            SizeD removedChildrenSizeLimits;
            if( addBackRemovedChildrenSizeLimits || useHeaderFooterSizeLimits )
            {
               Axis axis = this.ToAxis();
               // Must be read before actualMinmax is cleared below. Only the minimum across this
               // layouter's axis is kept; for example, a vertical layouter turns a previous
               // minimum of 100 by 40 into 100 by 0.
               removedChildrenSizeLimits = actualMinmax.MinSize;

               if( ( axis & Axis.Horizontal ) != 0 )
                  removedChildrenSizeLimits.Width = 0.0;

               if( ( axis & Axis.Vertical ) != 0 )
                  removedChildrenSizeLimits.Height = 0.0;
            }
            else
            {
               removedChildrenSizeLimits = Limits.EmptySize;
            }

            childrenSizeLimits.Clear();
            actualMinmax.Clear();

            // The base query fills the area's own limits into childrenSizeLimits. Children are
            // measured later through AskChildrenSizeLimits.
            fit = this.AskMinMaxCore( context, layoutable, childrenSizeLimits, actualMinmax, constraints, parentList, out aspectAxis, out neededSpace );

            // Handles a failed fit or an area that is not a group. The results may ask for another
            // trip round the loop, or may revise the fit; only a fitting group continues past this
            // block.
            if( !fit || groupArea == null || groupAreaResults == null )
            {
               groupAreaResults.ResetGroupAreaResults();

               if( groupAreaResults.PostSizeLimitsResults( layoutable, childrenSizeLimits, fit, constraints, aspectAxis, neededSpace, autoLayout, parentList, context ) )
                  continue;

               fit = groupAreaResults.Fit;
               neededSpace = groupAreaResults.NeededSpace;

               if( !fit || groupArea == null || groupAreaResults == null )
                  return fit;
            }

            // With the Box interpretation, the area's own size limits serve as constraints for its
            // children, and the choice is also recorded on the results for LayoutTriage.
            bool sizeLimitsUsedAsConstraints = groupAreaResults.AreaUsedAsConstraints = ( groupArea.SizeLimitsInterpretation == SizeLimitsInterpretation.Box );

            // Re-checks the fit once the removed children's cross-axis minimum is added back. If
            // it no longer fits, the aspect is dropped, the full child list is restored and the
            // results are posted without measuring children.
            if( addBackRemovedChildrenSizeLimits && !sizeLimitsUsedAsConstraints )
            {
               effectiveMinmax = new MinMax( childrenSizeLimits );
               effectiveMinmax.MinSize.Width = this.MergeMin( effectiveMinmax.MinSize.Width, removedChildrenSizeLimits.Width );
               effectiveMinmax.MinSize.Height = this.MergeMin( effectiveMinmax.MinSize.Height, removedChildrenSizeLimits.Height );

               fit = effectiveMinmax.DoesFit( constraints, out neededSpace );
               if( !fit || neededSpace.Width > 0 || neededSpace.Height > 0 )
               {
                  aspectAxis = Axis.None;
                  groupAreaResults.Layoutables = groupArea.Layoutables;
                  goto postsizelimitsresults;
               }
            }

            bool keepTogether = groupArea.KeepTogether;

            SizeLimits mergingSizeLimits;
            SizeLimits layoutingSizeLimits;
            if( sizeLimitsUsedAsConstraints )
            {
               // Box case: effective limits start empty and are built from the children's limits,
               // while the area limits, completed from the constraints and clamped to them, become
               // the constraints passed to children.
               effectiveMinmax = new MinMax( Limits.EmptyMinMax );
               mergingSizeLimits = new SizeLimits( childrenSizeLimits );

               // Gaps and zeros are filled from the parent constraints, and the area limits from
               // infinite limits, unless the area treats a zero min/max as a box.
               if( groupArea.ZeroMinMaxIsBox == false )
               {
                  this.ReplaceInvalidAndZeroValues( mergingSizeLimits, constraints );
                  this.ReplaceInvalidAndZeroValues( childrenSizeLimits, (SizeLimits)Limits.InfiniteSizeLimits );
               }

               this.ApplyAreaConstraints( mergingSizeLimits, constraints );
               this.ValidateIntegrity( mergingSizeLimits, constraints );
               layoutingSizeLimits = new SizeLimits( mergingSizeLimits );

               // Masked only after layoutingSizeLimits has taken its copy, so the layout pass
               // keeps the full values.
               mergingSizeLimits.Mask( MinMax.Components.DefaultSize );
            }
            else
            {
               // This is the same object as childrenSizeLimits, not a copy, so any later change to
               // effectiveMinmax also changes childrenSizeLimits.
               effectiveMinmax = childrenSizeLimits;
               mergingSizeLimits = new SizeLimits( constraints );
               // Copied before the area limits are applied, so in this branch layout sees the raw
               // constraints unless fixed bounds override them below.
               layoutingSizeLimits = new SizeLimits( mergingSizeLimits );

               // The default interpretation lets the derived layouter apply the limits on its own
               // axis. Any other value uses the max-size-first rule, followed by a clamp of min
               // and default.
               if( groupArea.SizeLimitsInterpretation == default( SizeLimitsInterpretation ) )
               {
                  this.ApplySizeLimitsOnConstraints( mergingSizeLimits, effectiveMinmax );
               }
               else
               {
                  this.ApplyConstraintsWithMaxSizePriority( mergingSizeLimits, effectiveMinmax );
                  this.ValidateIntegrity( mergingSizeLimits, effectiveMinmax );
               }
            }

            // A manually placed area limits the maximum size by its fixed bounds. Where the
            // RelativeBounds flag for an axis is set, the fixed value is added to the current
            // maximum instead of replacing it.
            if( !autoLayout )
            {
               RectangleF fixedBounds = (RectangleF)groupArea.FixedBounds;
               RectangleFlags fixedBoundsFlags = groupArea.RelativeBounds;

               if( sizeLimitsUsedAsConstraints )
               {
                  mergingSizeLimits.CopyFrom( childrenSizeLimits );
               }

               // Example: a fixed width of 50 caps the maximum width at 50; with the Width flag
               // set and a current maximum of 200, the maximum becomes 250.
               if( !Limits.IsSizeInvalid( fixedBounds.Width ) )
               {
                  if( ( fixedBoundsFlags & RectangleFlags.Width ) == 0 )
                  {
                     mergingSizeLimits.MaxSize.Width = fixedBounds.Width;
                  }
                  else
                  {
                     mergingSizeLimits.MaxSize.Width += fixedBounds.Width;
                  }
               }

               if( !Limits.IsSizeInvalid( fixedBounds.Height ) )
               {
                  if( ( fixedBoundsFlags & RectangleFlags.Height ) == 0 )
                  {
                     mergingSizeLimits.MaxSize.Height = fixedBounds.Height;
                  }
                  else
                  {
                     mergingSizeLimits.MaxSize.Height += fixedBounds.Height;
                  }
               }

               layoutingSizeLimits.CopyFrom( mergingSizeLimits );
            }

            // Publishes this pass's limits and constraints before the children are measured, so
            // the children can see them.
            results.SizeLimits.CopyFrom( effectiveMinmax );
            results.Constraints.CopyFrom( mergingSizeLimits );
            // When both axes are fixed, the list already trimmed by an earlier pass is kept.
            // Otherwise the full list is restored so that children cut off earlier get another
            // chance.
            bool isFixedSize = mergingSizeLimits.IsWidthFixed() && mergingSizeLimits.IsHeightFixed();
            IList layoutables;
            if( isFixedSize )
            {
               layoutables = groupAreaResults.Layoutables;
            }
            else
            {
               layoutables = groupAreaResults.Layoutables = groupArea.Layoutables;
            }

            IDynamicList dynamicLayoutables = layoutables as IDynamicList;
            IEnumerable enumerableLayoutables;
            // A dynamic list supplies its own enumerable only when the full list is being measured
            // again.
            if( dynamicLayoutables != null && !isFixedSize )
               enumerableLayoutables = dynamicLayoutables.GetEnumerable();
            else
               enumerableLayoutables = layoutables;

            int cutoffPointIndex = -1;

            // The group stays at the head of parentList while its children are measured; it is
            // removed before either path out of this pass.
            parentList.Insert( 0, layoutable );

            Axis childrenAspectAxis;
            // Under a fixed size, the aspect axis found in the previous pass is applied again
            // before the children are measured; otherwise the children start with no aspect axis.
            if( isFixedSize )
            {
               childrenAspectAxis = groupAreaResults.AspectAxis;
               this.ApplyAspect( context, childrenAspectAxis, layoutable, groupArea, groupAreaResults, mergingSizeLimits, parentList );
            }
            else
            {
               childrenAspectAxis = Axis.None;
            }

            SizeLimits layoutablesSizeLimits = new SizeLimits();
            int childrenCount;
            // Returns the child at which measuring stopped, or null, plus the number of children
            // measured and the space still needed.
            ILayoutable cutoffPoint = this.AskChildrenSizeLimits( context, layoutable, groupArea, enumerableLayoutables, groupAreaResults, layoutablesSizeLimits, mergingSizeLimits, parentList, ref childrenAspectAxis, out childrenCount, out neededSpace );

            // Adds back the cross-axis minimum kept from earlier cutoffs, so trimming children
            // does not shrink the group below it.
            if( ( addBackRemovedChildrenSizeLimits && !sizeLimitsUsedAsConstraints ) || useHeaderFooterSizeLimits )
            {
               layoutablesSizeLimits.MinSize.Width = this.MergeMin( layoutablesSizeLimits.MinSize.Width, removedChildrenSizeLimits.Width );
               layoutablesSizeLimits.MinSize.Height = this.MergeMin( layoutablesSizeLimits.MinSize.Height, removedChildrenSizeLimits.Height );
            }

            // Constraints interpretation: the results are intersected. The larger minimum, the
            // smaller maximum and the larger default win. Any other interpretation combines them
            // through MinMax.Add.
            if( groupArea.SizeLimitsInterpretation == SizeLimitsInterpretation.Constraints )
            {
               MinMax target = effectiveMinmax;
               MinMax source = layoutablesSizeLimits;

               target.MinSize.Width = this.MergeMin( target.MinSize.Width, source.MinSize.Width );
               target.MaxSize.Width = this.MergeMax( target.MaxSize.Width, source.MaxSize.Width );
               target.DefaultSize.Width = this.MergeDefault( target.DefaultSize.Width, source.DefaultSize.Width );

               target.MinSize.Height = this.MergeMin( target.MinSize.Height, source.MinSize.Height );
               target.MaxSize.Height = this.MergeMax( target.MaxSize.Height, source.MaxSize.Height );
               target.DefaultSize.Height = this.MergeDefault( target.DefaultSize.Height, source.DefaultSize.Height );
            }
            else
            {
               effectiveMinmax.Add( layoutablesSizeLimits );
            }

            aspectAxis = aspectAxis | childrenAspectAxis;

            // Children left unmeasured without an explicit cutoff make the first of them the
            // cutoff. Example: 5 layoutables and a count of 3 give layoutables[3] at index 3.
            if( cutoffPoint == null && childrenCount < layoutables.Count )
            {
               cutoffPoint = (ILayoutable)layoutables[ childrenCount ];
               cutoffPointIndex = childrenCount;
            }

            parentList.RemoveAt( 0 );
            // Replaces invalid parts with the infinite limits before validating the merged limits.
            effectiveMinmax.ReplaceInvalidData( Limits.InfiniteSizeLimits );
            effectiveMinmax.ValidateIntegrity();

            // The results may change the cutoff, the needed space, keep-together or the fit, or
            // may ask for another trip round the loop; the values are read back from them below.
            if( groupAreaResults.PostChildrenMinMaxResults(
               layoutable,
               sizeLimitsUsedAsConstraints,
               autoLayout,
               cutoffPoint,
               neededSpace,
               keepTogether,
               childrenCount <= 0,
               effectiveMinmax,
               layoutingSizeLimits,
               parentList,
               context ) )
               continue;

            cutoffPoint = groupAreaResults.CutoffLayoutable;
            neededSpace = groupAreaResults.NeededSpace;
            keepTogether = groupAreaResults.KeepTogether;
            fit = groupAreaResults.Fit;

            // Children are trimmed only when the group still fits; the call itself may turn the
            // fit false, for keep-together or for a group left empty.
            if( fit )
            {
               ILayoutable header = groupArea.Header;
               ILayoutable footer = groupArea.Footer;
               fit = this.RemoveLayoutablesFromGroup(
                  cutoffPoint,
                  cutoffPointIndex,
                  keepTogether,
                  sizeLimitsUsedAsConstraints,
                  ref neededSpace,
                  groupArea,
                  groupAreaResults,
                  ref header,
                  ref footer,
                  effectiveMinmax,
                  LayoutPhase.AskSizeLimits,
                  parentList,
                  context );
            }

            // Box case: the children's limits become the result after their minimum is raised to
            // the merged minimum. Otherwise the merged limits are only checked so that min never
            // exceeds max.
            if( sizeLimitsUsedAsConstraints )
            {
               this.ApplyMinSizeConstraint( childrenSizeLimits, effectiveMinmax );
               effectiveMinmax = childrenSizeLimits;
               effectiveMinmax.ValidateIntegrity();
            }
            else
            {
               this.ValidateIntegrity( effectiveMinmax, constraints );
            }

postsizelimitsresults:;

            // A true return asks for the whole computation to run again with updated state.
            if( !results.PostSizeLimitsResults(
               layoutable,
               effectiveMinmax,
               fit,
               constraints,
               aspectAxis,
               neededSpace,
               autoLayout,
               parentList,
               context ) )
               break;
         }

         fit = results.Fit;
         neededSpace = results.NeededSpace;

         return fit;
      }

      /// <summary>
      /// Cuts the children from the cutoff point to the end out of the results' list, calls
      /// TriggerCutOff on each one removed, and returns whether the group still fits. The header
      /// and footer are passed by reference and come back null if they were removed.
      /// </summary>
      protected bool RemoveLayoutablesFromGroup(
         ILayoutable cutoffPoint,
         int cutoffPointIndex,
         bool keepTogether,
         bool useAreaAsConstraints,
         ref SizeD neededSpace,
         GroupArea group,
         GroupAreaResults results,
         ref ILayoutable header,
         ref ILayoutable footer,
         MinMax effectiveMinmax,
         LayoutPhase layoutPhase,
         LayoutableCollection parentList,
         object context )
      {
         bool fit = true;

         // Keep-together groups report no fit when anything is cut off or more space is needed;
         // the trimming below still runs.
         if( keepTogether )
         {
            if( cutoffPoint != null || neededSpace.Width > 0 || neededSpace.Height > 0 )
            {
               fit = false;
            }
         }

         if( cutoffPoint != null )
         {
            IList layoutables = results.Layoutables;

            // Box case: the group's own limits govern, so what the children still needed is
            // dropped once they are cut off.
            if( useAreaAsConstraints )
            {
               neededSpace = SizeD.Empty;
            }

            // Cutting at the header removes the footer too, and index 0 then removes every body
            // child. Cutting at the footer removes it and every body child, but keeps the header.
            if( cutoffPoint == header )
            {
               this.RemoveLayoutableFromGroup( layoutables, header, layoutPhase, parentList, context );
               header = null;
               this.RemoveLayoutableFromGroup( layoutables, footer, layoutPhase, parentList, context );
               footer = null;
               cutoffPointIndex = 0;
            }
            else if( cutoffPoint == footer )
            {
               this.RemoveLayoutableFromGroup( layoutables, footer, layoutPhase, parentList, context );
               footer = null;
               cutoffPointIndex = 0;
            }

            // A negative index means the caller did not know the position, so it is looked up in
            // the list.
            if( cutoffPointIndex < 0 )
            {
               cutoffPointIndex = layoutables.IndexOf( cutoffPoint );
            }

            // Removes from the end backwards so that the indices still to be visited stay valid.
            // Example: a cutoff at 2 in a list of 5 removes items 4, 3 and 2. A surviving header
            // or footer found in the range is left in place.
            for( int i = layoutables.Count - 1; i >= cutoffPointIndex; i-- )
            {
               ILayoutable layoutable = (ILayoutable)layoutables[ i ];
               if( layoutable != header && layoutable != footer )
               {
                  layoutables.RemoveAt( i );

                  AreaResults layoutableResults = layoutable.Results;
                  layoutableResults.TriggerCutOff( layoutable, layoutPhase, parentList, context );
               }
            }

            // A cut at the first position leaves no body children. The limits become infinite, the
            // group is marked childless and the fit fails.
            if( cutoffPointIndex <= 0 )
            {
               effectiveMinmax.CopyFrom( Limits.InfiniteSizeLimits );
               results.Childless = true;
               fit = false;
            }
         }

         return fit;
      }

      /// <summary>
      /// Does nothing for null. It removes the layoutable if it is in the list, and calls
      /// TriggerCutOff in either case.
      /// </summary>
      protected void RemoveLayoutableFromGroup( IList layoutables, ILayoutable layoutable, LayoutPhase layoutPhase, LayoutableCollection parentList, object context )
      {
         if( layoutable != null )
         {
            int layoutableIndex = layoutables.IndexOf( layoutable );
            if( layoutableIndex >= 0 )
            {
               layoutables.RemoveAt( layoutableIndex );
            }

            AreaResults layoutableResults = layoutable.Results;
            layoutableResults.TriggerCutOff( layoutable, layoutPhase, parentList, context );
         }
      }

      /// <summary>
      /// Returns the spacing to place before a layoutable. A header gets zero, but its own spacing
      /// is stored in initialSpacingValue for the first body child; a footer gets its own spacing.
      /// The positioned spacing enumerator is created on the first body child, which receives
      /// initialSpacingValue. Later children take successive enumerator values, then the default
      /// once the values run out.
      /// </summary>
      protected float GetSpacingValue( ref IPositionedEnumerator spacing, ref float initialSpacingValue, GroupArea groupArea, GroupAreaResults groupAreaResults, bool headerfooter, ILayoutable layoutable, ILayoutable header, ILayoutable footer )
      {
         float spacingValue = 0;

         if( headerfooter )
         {
            if( layoutable == header )
            {
               initialSpacingValue = this.GetHeaderSpacingValue( groupArea );
               spacingValue = 0;
            }
            else if( layoutable == footer )
            {
               spacingValue = this.GetFooterSpacingValue( groupArea );
            }
         }
         else if( spacing == null )
         {
            spacing = this.GetPositionedSpacing( groupArea, groupAreaResults );
            spacingValue = initialSpacingValue;
         }
         else if( spacing.MoveNext() == true )
         {
            spacingValue = (float)spacing.Current;
         }
         else
         {
            spacingValue = this.GetDefaultSpacingValue();
         }

         return spacingValue;
      }

      /// <summary>
      /// Axis found during layout, from group results, takes precedence over the axis declared on
      /// the area.
      /// </summary>
      protected Axis GetEffectiveAspectAxis( ILayoutable layoutable )
      {
         Area area = layoutable.Area;
         AreaResults areaResults = layoutable.Results;

         return this.GetEffectiveAspectAxis( area, areaResults );
      }

      protected Axis GetEffectiveAspectAxis( Area area, AreaResults areaResults )
      {
         GroupAreaResults groupAreaResults = areaResults as GroupAreaResults;
         if( groupAreaResults != null )
            return groupAreaResults.AspectAxis;

         return area.AspectAxis;
      }

      /// <summary>
      /// Fills each of the six components independently. A target that is invalid or zero takes the
      /// source value when the source is valid; for example, a min width of 0 and a source of 50
      /// give 50.
      /// </summary>
      protected void ReplaceInvalidAndZeroValues( MinMax target, SizeLimits source )
      {
         if( Limits.IsSizeInvalidOrZero( target.MinSize.Width ) && Limits.IsSizeValid( source.MinSize.Width ) )
            target.MinSize.Width = source.MinSize.Width;

         if( Limits.IsSizeInvalidOrZero( target.MinSize.Height ) && Limits.IsSizeValid( source.MinSize.Height ) )
            target.MinSize.Height = source.MinSize.Height;

         if( Limits.IsSizeInvalidOrZero( target.MaxSize.Width ) && Limits.IsSizeValid( source.MaxSize.Width ) )
            target.MaxSize.Width = source.MaxSize.Width;

         if( Limits.IsSizeInvalidOrZero( target.MaxSize.Height ) && Limits.IsSizeValid( source.MaxSize.Height ) )
            target.MaxSize.Height = source.MaxSize.Height;

         if( Limits.IsSizeInvalidOrZero( target.DefaultSize.Width ) && Limits.IsSizeValid( source.DefaultSize.Width ) )
            target.DefaultSize.Width = source.DefaultSize.Width;

         if( Limits.IsSizeInvalidOrZero( target.DefaultSize.Height ) && Limits.IsSizeValid( source.DefaultSize.Height ) )
            target.DefaultSize.Height = source.DefaultSize.Height;
      }

      /// <summary>
      /// Raises each valid minimum to the constraint's minimum when that is larger; for example, 30
      /// against 50 becomes 50. The adjusted size is then written back.
      /// </summary>
      protected void ApplyMinSizeConstraint( MinMax minmax, MinMax constraints )
      {
         SizeD value = minmax.MinSize;
         SizeD constraint = constraints.MinSize;

         if( Limits.IsSizeValid( value.Width ) && Limits.IsSizeValid( constraint.Width ) )
         {
            if( Limits.IsSizeInvalid( value.Width ) || constraint.Width > value.Width )
               value.Width = constraint.Width;
         }

         if( Limits.IsSizeValid( value.Height ) && Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height ) || constraint.Height > value.Height )
               value.Height = constraint.Height;
         }

         minmax.MinSize = value;
      }

      /// <summary>
      /// Narrows limits by constraints, giving precedence to the minimum. The min is raised first;
      /// the max is lowered to a smaller constraint only if that does not fall below the new min;
      /// the constraint's default is taken when it lies between min and max.
      /// </summary>
      protected void ApplyAreaConstraints( MinMax minmax, MinMax constraints )
      {
         this.ApplyMinSizeConstraint( minmax, constraints );

         SizeD value = minmax.MaxSize;
         SizeD constraint = constraints.MaxSize;

         // An invalid minimum counts as 0 in the checks below.
         double minWidth = minmax.MinSize.Width;
         if( Limits.IsSizeInvalid( minWidth ) )
            minWidth = 0;

         double minHeight = minmax.MinSize.Height;
         if( Limits.IsSizeInvalid( minHeight ) )
            minHeight = 0;

         if( Limits.IsSizeValid( value.Width ) && Limits.IsSizeValid( constraint.Width ) )
         {
            // Example: min 20, max 100, constraint max 10: 10 is below the min, so the max stays
            // 100.
            if( Limits.IsSizeInvalid( value.Width ) || constraint.Width < value.Width )
            {
               if( constraint.Width >= minWidth )
                  value.Width = constraint.Width;
            }
         }

         if( Limits.IsSizeValid( value.Height ) && Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height ) || constraint.Height < value.Height )
            {
               if( constraint.Height >= minHeight )
                  value.Height = constraint.Height;
            }
         }

         minmax.MaxSize = value;

         value = minmax.DefaultSize;
         constraint = constraints.DefaultSize;

         // A valid default from the constraint replaces an invalid default outright; a valid one
         // is replaced only when the constraint's default falls inside the new range.
         if( Limits.IsSizeValid( constraint.Width ) )
         {
            if( Limits.IsSizeInvalid( value.Width )
               || ( constraint.Width >= minWidth && constraint.Width <= minmax.MaxSize.Width ) )
            {
               value.Width = constraint.Width;
            }
         }

         if( Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height )
               || ( constraint.Height >= minHeight && constraint.Height <= minmax.MaxSize.Height ) )
            {
               value.Height = constraint.Height;
            }
         }

         minmax.DefaultSize = value;
      }

      /// <summary>
      /// Narrows limits giving precedence to the maximum. A larger constraint min is taken only if
      /// it stays below the current max, while a smaller constraint max always wins even when it
      /// falls below the min; the caller's ValidateIntegrity then lowers the min.
      /// </summary>
      protected void ApplyConstraintsWithMaxSizePriority( MinMax minmax, MinMax constraints )
      {
         SizeD value = minmax.MinSize;
         SizeD constraint = constraints.MinSize;

         if( Limits.IsSizeValid( value.Width ) && Limits.IsSizeValid( constraint.Width ) )
         {
            if( Limits.IsSizeInvalid( value.Width ) || constraint.Width > value.Width )
            {
               // Example: max 80 and constraint min 90: the min is left unchanged.
               if( constraint.Width < minmax.MaxSize.Width )
                  value.Width = constraint.Width;
            }
         }

         if( Limits.IsSizeValid( value.Height ) && Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height ) || constraint.Height > value.Height )
            {
               if( constraint.Height < minmax.MaxSize.Height )
                  value.Height = constraint.Height;
            }
         }

         minmax.MinSize = value;

         value = minmax.MaxSize;
         constraint = constraints.MaxSize;

         if( Limits.IsSizeValid( value.Width ) && Limits.IsSizeValid( constraint.Width ) )
         {
            if( Limits.IsSizeInvalid( value.Width ) || constraint.Width < value.Width )
            {
               value.Width = constraint.Width;
            }
         }

         if( Limits.IsSizeValid( value.Height ) && Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height ) || constraint.Height < value.Height )
            {
               value.Height = constraint.Height;
            }
         }

         minmax.MaxSize = value;

         value = minmax.DefaultSize;
         constraint = constraints.DefaultSize;

         if( Limits.IsSizeValid( constraint.Width ) )
         {
            if( Limits.IsSizeInvalid( value.Width )
               || ( constraint.Width >= minmax.MinSize.Width && constraint.Width <= minmax.MaxSize.Width ) )
            {
               value.Width = constraint.Width;
            }
         }

         if( Limits.IsSizeValid( constraint.Height ) )
         {
            if( Limits.IsSizeInvalid( value.Height )
               || ( constraint.Height >= minmax.MinSize.Height && constraint.Height <= minmax.MaxSize.Height ) )
            {
               value.Height = constraint.Height;
            }
         }

         minmax.DefaultSize = value;
      }

      /// <summary>
      /// Clamps the first argument only: the min is lowered to the max, then the default is raised
      /// to that min. Example: min 120, max 100, default 90 give min 100 and default 100; the
      /// default is not capped at the max.
      /// </summary>
      protected void ValidateIntegrity( MinMax sizeLimitsUsedAsConstraints, MinMax constraints )
      {
         double minSizeWidth = sizeLimitsUsedAsConstraints.MinSize.Width;
         double maxSizeWidth = sizeLimitsUsedAsConstraints.MaxSize.Width;

         if( minSizeWidth > maxSizeWidth )
         {
            sizeLimitsUsedAsConstraints.MinSize.Width = maxSizeWidth;
         }

         double minSizeHeight = sizeLimitsUsedAsConstraints.MinSize.Height;
         double maxSizeHeight = sizeLimitsUsedAsConstraints.MaxSize.Height;

         if( minSizeHeight > maxSizeHeight )
         {
            sizeLimitsUsedAsConstraints.MinSize.Height = maxSizeHeight;
         }

         double defaultSizeWidth = sizeLimitsUsedAsConstraints.DefaultSize.Width;
         minSizeWidth = sizeLimitsUsedAsConstraints.MinSize.Width;
         if( defaultSizeWidth < minSizeWidth )
         {
            sizeLimitsUsedAsConstraints.DefaultSize.Width = minSizeWidth;
         }

         double defaultSizeHeight = sizeLimitsUsedAsConstraints.DefaultSize.Height;
         minSizeHeight = sizeLimitsUsedAsConstraints.MinSize.Height;
         if( defaultSizeHeight < minSizeHeight )
         {
            sizeLimitsUsedAsConstraints.DefaultSize.Height = minSizeHeight;
         }
      }

      /// <summary>
      /// Places the area, and lays out a group's children inside the resulting bounds, repeating
      /// while PostLayoutResults asks for another try. The final fit comes from the results.
      /// </summary>
      public override bool Layout( object context, ILayoutable layoutable, Area area, MinMax minmax, LayoutableCollection parentList, RectangleD physicalBounds, out RectangleD bounds )
      {
         bool fit;

         AreaResults results = layoutable.Results;

         SizeD neededSpace;
         do
         {
            GroupArea groupArea = area as GroupArea;

            bool favourPhysicalWidth;
            bool favourPhysicalHeight;

            // This is a work around. If there is a header and/or footer, it
            // needs to have at least as much space as its size limits so that
            // it can layout properly.            
            bool issueWithHeaderFooterSpaceSpecification = groupArea != null && ( groupArea.Header != null || groupArea.Footer != null );

            favourPhysicalWidth = area.FavorPhysicalWidth || issueWithHeaderFooterSpaceSpecification;

            favourPhysicalHeight = area.FavorPhysicalHeight || issueWithHeaderFooterSpaceSpecification;

            // physicalBounds is passed by reference and may be updated; the updated value is what
            // LayoutAreas receives.
            fit = LayoutIntoArea( area, results, minmax, favourPhysicalWidth, favourPhysicalHeight, ref physicalBounds, out bounds, out neededSpace );

            if( groupArea != null && fit )
            {
               GroupAreaResults groupAreaResults = layoutable.Results as GroupAreaResults;

               if( groupAreaResults != null )
               {
                  // The group is at the head of parentList only while its children are laid out.
                  parentList.Insert( 0, layoutable );

                  fit = this.LayoutAreas( context, layoutable, groupArea, groupAreaResults, parentList, physicalBounds, bounds, out neededSpace );

                  parentList.RemoveAt( 0 );
               }
            }
         } while( results.PostLayoutResults( layoutable, bounds, fit, neededSpace, parentList, context ) );

         fit = results.Fit;
         return fit;
      }

      /// <summary>
      /// A merged minimum must meet both requirements, so the larger value wins; for example, 30
      /// and 50 give 50.
      /// </summary>
      protected double MergeMin( double target, double source )
      {
         double result = ( target > source ? target : source );

         return result;
      }

      /// <summary>
      /// A merged maximum must respect both caps, so the smaller value wins; for example, 200 and
      /// 120 give 120.
      /// </summary>
      protected double MergeMax( double target, double source )
      {
         double result = ( target < source ? target : source );

         return result;
      }

      /// <summary>
      /// Like a minimum, the larger default wins.
      /// </summary>
      protected double MergeDefault( double target, double source )
      {
         double result = ( target > source ? target : source );

         return result;
      }

      /// <summary>
      /// Adds the layoutable's axis to source with a bitwise OR, so the result covers every axis
      /// either one uses.
      /// </summary>
      protected Axis MergeAspectAxis( Axis source, ILayoutable layoutable )
      {
         Axis layoutableAspectAxis;

         AreaResults results = layoutable.Results;
         GroupAreaResults groupAreaResults = results as GroupAreaResults;
         if( groupAreaResults == null )
         {
            layoutableAspectAxis = layoutable.Area.AspectAxis;
         }
         else
         {
            layoutableAspectAxis = groupAreaResults.AspectAxis;
         }

         source = source | layoutableAspectAxis;

         return source;
      }

      /// <summary>If the method returns false, the control to layout the group and its content has to
      /// be cancelled.</summary>
      protected virtual bool LayoutTriage( GroupLayouter.Control control, ILayoutable groupLayoutable, RectangleD bounds, bool allowCutOff, bool allowRetries, ref SizeD neededSpace, LayoutableCollection parentList, object context )
      {
         // Runs LayoutTriageCore on each auto-layout child in header, footer, body order. On a
         // failure with cutoff allowed, the results may retry that child; otherwise the group is
         // trimmed from that child onward and the whole pass restarts with a fresh Control. When
         // cutoff is not allowed, the failure ends the walk.
         bool fit;

         GroupArea groupArea = groupLayoutable.Area as GroupArea;
         GroupAreaResults groupAreaResults = groupLayoutable.Results as GroupAreaResults;

         while( true )
         {
            // Each restart reads the list as trimmed so far, and derived layouters reinitialize
            // their totals through InitializeLayoutControlVariables.
            control.Reset( groupArea, groupAreaResults, bounds );

            this.InitializeLayoutControlVariables( control );

            fit = true;
            bool retry = false;
            IPositionedEnumerator spacing = null;
            float spacingValue = 0;
            float initialSpacingValue = 0;

            SizeD remainingSpace = new SizeD( control.Rectangle.Size );

            IList layoutables = control.Layoutables;

            int originalLayoutablesCount = layoutables.Count;

            bool useMin = false;

            LayoutableEnumerator enumerator = new LayoutableEnumerator( layoutables, control.Header, control.Footer );
            enumerator.Reset();

            while( enumerator.MoveNext() )
            {
               ILayoutable layoutable = (ILayoutable)enumerator.Current;
               AreaResults layoutableResults = layoutable.Results;

               // Children that are not auto-laid-out get no spacing and no triage.
               if( AreaLayouter.IsAutoLayout( layoutable ) )
               {
                  spacingValue =
                     this.GetSpacingValue(
                     ref spacing,
                     ref initialSpacingValue,
                     groupArea,
                     groupAreaResults,
                     enumerator.HeaderFooter,
                     layoutable,
                     enumerator.Header,
                     enumerator.Footer );

                  // A true return from PostLayoutResults repeats the triage for the same child.
                  while( this.LayoutTriageCore( layoutable, spacingValue, useMin, ref remainingSpace, control, ref neededSpace, parentList, context ) == false )
                  {
                     if( allowCutOff )
                     {
                        if( layoutableResults.PostLayoutResults( layoutable, Limits.InvalidBounds, false, neededSpace, parentList, context ) )
                           continue;

                        // Passing -1 makes the removal look the child up. Header and footer are
                        // passed by reference to the Control, so a removed one is not offered
                        // again on the next pass.
                        fit = this.RemoveLayoutablesFromGroup(
                           layoutable,
                           -1,
                           groupAreaResults.KeepTogether,
                           groupAreaResults.AreaUsedAsConstraints,
                           ref control.NeededSpace,
                           groupArea,
                           groupAreaResults,
                           ref control.Header,
                           ref control.Footer,
                           groupAreaResults.SizeLimits,
                           LayoutPhase.Layout,
                           parentList,
                           context );

                        retry = true;
                        goto forenumeration;
                     }
                     else
                     {
                        fit = false;
                        goto forenumeration;
                     }
                  }
               }
            }

// Leaves the loop unless a cutoff asked for a restart.
forenumeration:

            if( !retry )
               break;

            if( groupAreaResults.AreaUsedAsConstraints == false )
            {
               // The default size limits could have been modified by this point.
               control.GroupResults.SizeLimits.CopyFrom( control.LayoutSizeLimits );
            }
         }

         // Inverse weight is the total weight times one less than the count, once there are at
         // least three layoutables. Example: 4 defaults with a total weight of 6 give 18, while 2
         // defaults give 6.
         int distributedLayoutablesCount = control.DefaultsToDistribute.Count - 1;
         if( distributedLayoutablesCount > 1 )
            control.DefaultTotalInverseWeight = control.DefaultTotalWeight * distributedLayoutablesCount;
         else
            control.DefaultTotalInverseWeight = control.DefaultTotalWeight;

         distributedLayoutablesCount = control.LayoutablesToDistribute.Count - 1;
         if( distributedLayoutablesCount > 1 )
            control.TotalInverseWeight = control.TotalWeight * distributedLayoutablesCount;
         else
            control.TotalInverseWeight = control.TotalWeight;

         return fit;
      }

      /// <summary>If the method return false, the layout preparation of the group and its content has
      /// to be cancelled</summary>
      protected virtual bool LayoutDistributeSpace( GroupLayouter.Control control, ILayoutable layoutable, GroupArea groupArea, GroupAreaResults groupAreaResults )
      {
         // Nothing to share out, which counts as success.
         if( control.DefaultsToDistribute.IsEmpty && control.LayoutablesToDistribute.IsEmpty )
            return true;

         LayoutableCollection layoutables = new LayoutableCollection();
         double weightableSpace = 0.0;

         double defaultTotalMin = control.DefaultTotalMin;
         double defaultDistributableSpace = control.DefaultDistributableSpace;
         double totalMin = control.TotalMin;
         double distributableSpace = control.DistributableSpace;

         double clippedDefaultSpace = defaultDistributableSpace;
         double defaultSpace2ClipValue = 0.0;

         bool layoutableDefaultsFit = true;
         // Space left after the default sizes. Example: distributable 100, defaults 80, minimum
         // total 30: 20 - 30 is below Zero, so the defaults are clipped to 70, clipping 10 and
         // leaving 30. If the defaults' own minimum total exceeded 70, the method would return
         // false.
         double totalSpace = distributableSpace - defaultDistributableSpace;
         double excessSpace;
         excessSpace = totalSpace;

         if( ( totalSpace < Zero ) || ( ( excessSpace - totalMin ) < Zero ) )
         {
            clippedDefaultSpace = distributableSpace - totalMin;
            if( clippedDefaultSpace >= defaultTotalMin )
            {
               defaultSpace2ClipValue = defaultDistributableSpace - clippedDefaultSpace;
               excessSpace = distributableSpace - clippedDefaultSpace;
            }
            else
            {
               layoutableDefaultsFit = false;
            }
         }

         if( !layoutableDefaultsFit )
            goto end;

         // Defaults are shared first, with the clipped amount. Any space they leave unassigned is
         // added to the excess, and a negative remainder fails the distribution.
         if( control.DefaultsToDistribute.Count > 0 )
         {
            layoutables.AddRange( control.DefaultsToDistribute );
            this.LayoutDistributeDefaultSpace(
               layoutables,
               defaultDistributableSpace,
               defaultSpace2ClipValue,
               control.DefaultTotalWeight,
               control.DefaultTotalInverseWeight,
               out weightableSpace );

            weightableSpace = this.LayoutDistributeRemainingSpace( control.DefaultsToDistribute, weightableSpace, true );
            if( weightableSpace < 0.0 )
               return false;

            excessSpace += weightableSpace;
            layoutableDefaultsFit = true;
         }

         // The excess is then shared by weight among the ordinary layoutables, and any leftover
         // goes through LayoutDistributeRemainingSpace without being forced out in full.
         if( control.LayoutablesToDistribute.Count > 0 )
         {
            layoutables.Clear();
            layoutables.AddRange( control.LayoutablesToDistribute );

            layoutableDefaultsFit = this.LayoutDistributeWeightedSpace(
               layoutables,
               excessSpace,
               control.TotalWeight,
               false,
               out weightableSpace );
            if( layoutableDefaultsFit )
            {
               if( weightableSpace > 0.0 )
               {
                  layoutables = control.LayoutablesToDistribute;
                  excessSpace = this.LayoutDistributeRemainingSpace( control.LayoutablesToDistribute, weightableSpace, false );
               }
            }
         }

end:

         return layoutableDefaultsFit;
      }

      /// <summary>
      /// Scales space by weight over total weight; for example, weight 2 of 5 over 100 gives 40. A
      /// zero space with a positive total weight returns 0 without dividing.
      /// </summary>
      protected double ApplyWeightOnSpace( double weight, double totalWeight, double space )
      {
         double currentSpace;

         if( ( currentSpace = space ) != 0.0 || totalWeight <= 0.0 )
         {
            currentSpace = space * weight;
            currentSpace /= totalWeight;
         }

         return currentSpace;
      }

      #endregion

      #region Pure Virtual Methods

      /// <summary>
      /// Axis-specific steps that each derived layouter must supply. AskMinMax calls ApplyAspect,
      /// ApplySizeLimitsOnConstraints and AskChildrenSizeLimits; GetSpacingValue calls the spacing
      /// getters; Layout calls LayoutAreas.
      /// </summary>
      protected abstract void ApplyAspect( object context, Axis axis, ILayoutable groupLayoutable, GroupArea groupArea, GroupAreaResults groupAreaResults, SizeLimits constraints, LayoutableCollection parentList );
      protected abstract void ApplySizeLimitsOnConstraints( SizeLimits constraints, MinMax minmax );
      protected abstract ILayoutable AskChildrenSizeLimits( object context, ILayoutable groupLayoutable, GroupArea groupArea, IEnumerable layoutablesEnumerable, GroupAreaResults groupAreaResults, SizeLimits childrenSizeLimits, SizeLimits constraints, LayoutableCollection parentList, ref Axis aspectAxis, out int count, out SizeD spaceNeeded );
      protected abstract void MergeSizeLimits( MinMax target, MinMax source );
      protected abstract IPositionedEnumerator GetPositionedSpacing( GroupArea groupArea, GroupAreaResults groupAreaResults );
      protected abstract IPositionedEnumerator GetPositionedSpacing( SpacingList spacing, IListPosition position );
      protected abstract float GetHeaderSpacingValue( GroupArea groupArea );
      protected abstract float GetFooterSpacingValue( GroupArea groupArea );
      protected abstract float GetDefaultSpacingValue();
      protected abstract bool LayoutAreas( object context, ILayoutable groupLayoutable, GroupArea groupArea, GroupAreaResults groupAreaResults, LayoutableCollection parentList, RectangleD physicalBounds, RectangleD bounds, out SizeD neededSpace );

      /// <summary>
      /// Runs after every Control.Reset in LayoutTriage, so state set up here is set up again on
      /// each retry pass. The base does nothing.
      /// </summary>
      protected virtual void InitializeLayoutControlVariables( GroupLayouter.Control control )
      {
      }

      /// <summary>If the method returns false, the control to layout the group and its content has to
      /// be cancelled.</summary>
      protected virtual bool LayoutTriageCore( ILayoutable layoutable, float spacing, bool useMin, ref SizeD remainingSpace, GroupLayouter.Control c, ref SizeD neededSpace, LayoutableCollection parentList, object context )
      {
         // The base accepts every child, so LayoutTriage never cuts anything off unless a derived
         // layouter overrides this.
         return true;
      }

      /// <summary>
      /// The base assigns nothing, reports no unassigned space and returns zero.
      /// </summary>
      protected virtual double LayoutDistributeDefaultSpace(
         LayoutableCollection layoutables,
         double space,
         double spaceToClip,
         double weight,
         double inverseWeight,
         out double unassignedSpace )
      {
         unassignedSpace = 0.0;

         return 0.0;
      }

      /// <summary>
      /// The base returns false, so LayoutDistributeSpace fails whenever weighted layoutables are
      /// present and this is not overridden.
      /// </summary>
      protected virtual bool LayoutDistributeWeightedSpace(
         LayoutableCollection layoutables,
         double space,
         double weight,
         bool distributeClippedSpace,
         out double unassignedSpace )
      {
         unassignedSpace = 0.0;

         return false;
      }

      /// <summary>
      /// The base hands out nothing and returns zero.
      /// </summary>
      protected virtual double LayoutDistributeRemainingSpace(
         LayoutableCollection layoutables,
         double space,
         bool distributeAllSpace )
      {
         return 0.0;
      }

      #endregion
   }
}
