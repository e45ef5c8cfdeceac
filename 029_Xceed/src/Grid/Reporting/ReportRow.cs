/*
 * Defines a report row, a horizontal group marked KeepTogether, and its renderer, which reports
 * progress to the owning Report before each measuring, printing and exporting pass. Each pass
 * stores the Report's answer in the environment's Cancel flag, then hands the work to the base
 * group renderer. During measuring, a cancel also feeds double.MaxValue into the measured min/max.
 * The renderer keeps two border flags in its property table.
 */
using System;
using System.Data.SqlClient;
using System.Drawing.Design;
using System.Drawing.Printing;
using System.Drawing.Text;
using System.Windows.Forms;
using System.Xml.Serialization;

using Xceed.Grid;
using Xceed.Pdf;
using Xceed.UI.Drawing;

using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;

namespace Xceed.Grid.Reporting
{
  [DefaultRenderer( typeof( Xceed.Grid.Reporting.ReportRowRenderer ) )]
  internal class ReportRow : HorizontalGroup
  {
    /// <summary>
    /// Requires a non-null Report. The row keeps it so its renderer can call back into it to report
    /// progress.
    /// </summary>
    public ReportRow( Report report )
    {
      if( report == null )
        throw new ArgumentNullException( "report" );

      m_report = report;

      // Children are placed side by side with DefaultSpacing (4) between them.
      this.HorizontalSpacing = DefaultSpacing;
      this.KeepTogether = true;
      this.UseRemovedChildrenSizeLimits = true;
    }

    public Report Report
    {
      get
      {
        return m_report;
      }
    }

    internal static readonly int DefaultSpacing = 4;

    private Report m_report = null;
  }

  internal class ReportRowRenderer : GroupRenderer
  {
    public ReportRowRenderer( ReportRow row )
      : base( row )
    {
    }

    public ReportRow ReportRow
    {
      get
      {
        return (ReportRow)this.Element;
      }
    }

    /// <summary>
    /// Reads true when the flag was never set, because a missing key counts as empty. Otherwise the
    /// stored marker is compared by reference against the shared TrueValue.
    /// </summary>
    public bool IsTopBorderEmpty
    {
      get
      {
        if( !this.PropertyTable.Contains( ReportRowRenderer.IsTopBorderEmptyPropertyKey ) )
          return true;

        return( this.PropertyTable[ ReportRowRenderer.IsTopBorderEmptyPropertyKey ] ==
          PropertyManager.TrueValue );
      }
      set
      {
        this.PropertyTable[ ReportRowRenderer.IsTopBorderEmptyPropertyKey ] =
          value ? PropertyManager.TrueValue : PropertyManager.FalseValue;
      }
    }

    public bool IsBottomBorderEmpty
    {
      get
      {
        if( !this.PropertyTable.Contains( ReportRowRenderer.IsBottomBorderEmptyPropertyKey ) )
          return true;

        return( this.PropertyTable[ ReportRowRenderer.IsBottomBorderEmptyPropertyKey ] ==
          PropertyManager.TrueValue );
      }
      set
      {
        this.PropertyTable[ ReportRowRenderer.IsBottomBorderEmptyPropertyKey ] =
          value ? PropertyManager.TrueValue : PropertyManager.FalseValue;
      }
    }

    /// <summary>
    /// Progress is reported before the base measure runs. If the Report answers true, Add is called
    /// with double.MaxValue for both arguments after the base result is in place.
    /// </summary>
    public override void GetMinMax( MinMax minmax, MinMax constraints, LayoutableCollection parentList,
      object context )
    {
      Xceed.Reporting.Paper.Render.Environment environment = ( Xceed.Reporting.Paper.Render.Environment )context;

      environment.Cancel = this.ReportRow.Report.ReportRowProgression( GenerateReportStatus.Preparing,
        environment.PageNumber, environment.IsCurrentPageInfinite() );

      base.GetMinMax( minmax, constraints, parentList, context );

      if( environment.Cancel == true )
        minmax.Add( double.MaxValue, double.MaxValue );
    }

    public override bool Render( Xceed.Reporting.Paper.Render.Environment environment )
    {
      // Cancel is assigned before delegating, so the base render runs with the Report's latest
      // answer already in the environment.
      environment.Cancel = this.ReportRow.Report.ReportRowProgression( GenerateReportStatus.Printing,
        environment.PageNumber, environment.IsCurrentPageInfinite() );

      return base.Render( environment );
    }

    public override bool Export( Xceed.Reporting.Paper.Render.Exporter exporter,
      Xceed.Reporting.Paper.Render.Environment environment )
    {
      environment.Cancel = this.ReportRow.Report.ReportRowProgression( GenerateReportStatus.Exporting,
        environment.PageNumber, environment.IsCurrentPageInfinite() );

      return base.Export( exporter, environment );
    }

    /// <summary>
    /// Fresh object instances act as private keys, so they cannot collide with any other entry in
    /// the property table.
    /// </summary>
    private static readonly object IsTopBorderEmptyPropertyKey = new object();
    private static readonly object IsBottomBorderEmptyPropertyKey = new object();
  }
}
