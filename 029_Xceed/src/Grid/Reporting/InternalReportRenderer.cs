/*
 * Before each render is set up, puts the report's DataRowIndex back to 0 so that output starts
 * from the first data row.
 */
using System;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;
using Environment = Xceed.Reporting.Paper.Render.Environment;

namespace Xceed.Grid.Reporting
{
  internal class InternalReportRenderer : ReportRenderer
  {
    public InternalReportRenderer( InternalReport internalReport )
      : base( internalReport )
    {
    }

    public override bool SetupRender( Environment environment )
    {
      ( ( InternalReport )this.Report ).Properties.DataRowIndex = 0;
      return base.SetupRender( environment );
    }
  }
}
