/*
 * A report that carries a PropertyManager alongside its page and is drawn by
 * InternalReportRenderer, as named in its DefaultRenderer attribute.
 */
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;

namespace Xceed.Grid.Reporting
{
  [DefaultRenderer( typeof( InternalReportRenderer ) )]
  internal class InternalReport : Report
  {
    public InternalReport( PropertyManager properties, Page page )
      : base( page )
    {
      m_properties = properties;
    }

    public PropertyManager Properties
    {
      get
      {
        return m_properties;
      }
    }

    private PropertyManager m_properties;
  }
}
