/*
 * Holds the resolution for an image export, plus a flag that records whether a caller explicitly
 * chose one.
 */
using System.Windows.Forms;

namespace Xceed.Grid.Reporting
{
  public class ImageExportSettings : ExportSettings
  {
    public ImageExportSettings()
    {
    }

    #region Resolution Property

    public ImageExportResolution Resolution
    {
      get
      {
        return m_resolution;
      }
      // Any assignment, even of the default Fine, marks the resolution as defined.
      set
      {
        m_resolution = value;
        m_isResolutionDefined = true;
      }
    }

    public bool IsResolutionDefined
    {
      get
      {
        return m_isResolutionDefined;
      }
    }

    public void ResetResolution()
    {
      m_resolution = ImageExportResolution.Fine;
      m_isResolutionDefined = false;
    }

    private bool m_isResolutionDefined = false;
    private ImageExportResolution m_resolution = ImageExportResolution.Fine;

    #endregion
  }
}
