/*
 * A group layoutable that passes four layout notifications to Engine: inadequate size limits,
 * cut-off, partial children size limits and keep-together failure. Each arrives through an
 * explicit interface implementation that calls a protected virtual method, so a subclass can
 * intercept it before or instead of the Engine call. Every constructor turns KeepTogether off on
 * the group area.
 */
using Xceed.Utils.Collections;
using Xceed.Utils.Drawing;
using Xceed.Utils.Diagnostics;
using Xceed.Grid;

namespace Xceed.Reporting.Paper.Render
{
  internal class GenericReportingGroupLayoutable : GenericGroupLayoutable, AreaResults.IInadequateSizeLimitsPosted, AreaResults.ICutOff, GroupAreaResults.IPartialChildrenSizeLimitsPosted, GroupAreaResults.IKeepTogetherFailed
  {
    public GenericReportingGroupLayoutable()
    {
      this.Initialize();
    }

    public GenericReportingGroupLayoutable( GroupArea groupArea, GroupAreaResults groupAreaResults )
      : base( groupArea, groupAreaResults )
    {
      this.Initialize();
    }

    public GenericReportingGroupLayoutable( GroupAreaResults groupAreaResults )
      : base( groupAreaResults )
    {
      this.Initialize();
    }

    /// <summary>
    /// Runs after the base constructor and relies on GroupArea already being available;
    /// keep-together starts disabled for every instance.
    /// </summary>
    private void Initialize()
    {
      this.GroupArea.KeepTogether = false;
    }

    void AreaResults.IInadequateSizeLimitsPosted.OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
    {
      this.OnInadequateSizeLimitsPosted( sender, eventArgs );
    }

    protected virtual void OnInadequateSizeLimitsPosted( AreaResults sender, SizeLimitsPostedEventArgs eventArgs )
    {
      this.Engine.OnInadequateSizeLimitsPosted( this, sender, eventArgs );
    }

    void AreaResults.ICutOff.OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
    {
      this.OnCutOff( sender, eventArgs );
    }

    protected virtual void OnCutOff( AreaResults sender, LayoutEventArgs eventArgs )
    {
      this.Engine.OnCutOffFromPage( this, sender, eventArgs );
    }

    void GroupAreaResults.IPartialChildrenSizeLimitsPosted.OnPartialChildrenSizeLimitsPosted( GroupAreaResults sender, ChildrenSizeLimitsPostedEventArgs eventArgs )
    {
      this.OnPartialChildrenSizeLimitsPosted( sender, eventArgs );
    }

    /// <summary>
    /// Forwards with this layoutable as the first argument, the same pattern as the other three
    /// notifications.
    /// </summary>
    protected virtual void OnPartialChildrenSizeLimitsPosted( GroupAreaResults sender, ChildrenSizeLimitsPostedEventArgs eventArgs )
    {
      this.Engine.OnPartialChildrenSizeLimitsPosted( this, sender, eventArgs );
    }

    void GroupAreaResults.IKeepTogetherFailed.OnKeepTogetherFailed( GroupAreaResults sender, KeepTogetherEventArgs eventArgs )
    {
      this.OnKeepTogetherFailed( sender, eventArgs );
    }

    protected virtual void OnKeepTogetherFailed( GroupAreaResults sender, KeepTogetherEventArgs eventArgs )
    {
      // A keep-together failure reported by the group results is handed to Engine along with this
      // layoutable.
      this.Engine.OnKeepTogetherFailed( this, sender, eventArgs );
    }
  }
}
