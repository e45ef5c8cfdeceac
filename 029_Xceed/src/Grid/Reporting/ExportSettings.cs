using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Windows.Forms;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;


namespace Xceed.Grid.Reporting
{
  /// <summary>
  /// Represents all the settings that can be used when exporting a report to PDF.
  /// </summary>
  public class ExportSettings
  {
    /// <summary>
    /// Initializes a new instance of the <see cref="ExportSettings"/> class.
    /// </summary>
    public ExportSettings()
    {
    }

    /// <summary>
    /// Gets or sets a value indicating whether the page orientation is landscape when exporting to PDF.
    /// </summary>
    /// <value>The page orientation setting.</value>
    public bool Landscape
    {
      get
      {
        return m_landscape;
      }
      // Setting false still marks orientation as defined. This lets an explicit portrait be told
      // apart from an unset value.
      set
      {
        m_landscape = value;
        m_isLandscapeDefined = true;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the page orientation setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the page orientation setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsLandscapeDefined
    {
      get
      {
        return m_isLandscapeDefined;
      }
    }

    /// <summary>
    /// Resets the page orientation setting to its default value.
    /// </summary>
    public void ResetLandscape()
    {
      // Both fields must be cleared together, or IsLandscapeDefined would stay true after a reset.
      m_landscape = false;
      m_isLandscapeDefined = false;
    }

    /// <summary>
    /// Gets or sets the paper size setting when exporting to PDF.
    /// </summary>
    /// <value>The paper size setting.</value>
    public PaperSize PaperSize
    {
      get
      {
        return m_paperSize;
      }
      // For the reference-typed settings below, null means undefined. Assigning null is therefore
      // the same as calling the matching Reset method.
      set
      {
        m_paperSize = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the paper size setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the paper size setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsPaperSizeDefined
    {
      get
      {
        // Definedness is derived from the field, so there is no separate flag to keep in sync.
        return ( m_paperSize != null );
      }
    }

    /// <summary>
    /// Resets the paper size setting to its default value.
    /// </summary>
    public void ResetPaperSize()
    {
      m_paperSize = null;
    }

    /// <summary>
    /// Gets or sets the margins setting when exporting to PDF.
    /// </summary>
    /// <value>The margins setting.</value>
    public Margins Margins
    {
      get
      {
        return m_margins;
      }
      set
      {
        m_margins = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the margins setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the margins setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsMarginsDefined
    {
      get
      {
        return ( m_margins != null );
      }
    }

    /// <summary>
    /// Resets the margins setting to its default value.
    /// </summary>
    public void ResetMargins()
    {
      m_margins = null;
    }

    /// <summary>
    /// Gets or sets the title used when exporting to PDF.
    /// </summary>
    /// <value>The title.</value>
    public string Title
    {
      get
      {
        return m_title;
      }
      set
      {
        // An empty string counts as defined; only null means unset.
        m_title = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the title setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the title setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsTitleDefined
    {
      get
      {
        // Like the other string settings, this is defined for any non-null value, including an
        // empty string.
        return ( m_title != null );
      }
    }

    /// <summary>
    /// Resets the title setting to its default value.
    /// </summary>
    public void ResetTitle()
    {
      m_title = null;
    }

    /// <summary>
    /// Gets or sets the author used when exporting to PDF.
    /// </summary>
    /// <value>The author.</value>
    public string Author
    {
      get
      {
        return m_author;
      }
      set
      {
        m_author = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the author setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the author setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsAuthorDefined
    {
      get
      {
        return ( m_author != null );
      }
    }

    /// <summary>
    /// Resets the author setting to its default value.
    /// </summary>
    public void ResetAuthor()
    {
      m_author = null;
    }

    /// <summary>
    /// Gets or sets the description used when exporting to PDF.
    /// </summary>
    /// <value>The description.</value>
    public string Description
    {
      get
      {
        return m_description;
      }
      set
      {
        m_description = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the description setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the description setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsDescriptionDefined
    {
      get
      {
        return ( m_description != null );
      }
    }

    /// <summary>
    /// Resets the description setting to its default value.
    /// </summary>
    public void ResetDescription()
    {
      m_description = null;
    }

    /// <summary>
    /// Gets or sets the keyword list used to perform searches when exporting to PDF.
    /// </summary>
    /// <value>The keyword list.</value>
    public string Keywords
    {
      get
      {
        return m_keywords;
      }
      set
      {
        m_keywords = value;
      }
    }

    /// <summary>
    /// Gets a value indicating whether the keywords setting has been defined.
    /// </summary>
    /// <value>
    ///   <c>true</c> if the keywords setting has been defined; otherwise, <c>false</c>.
    /// </value>
    public bool IsKeywordsDefined
    {
      get
      {
        return ( m_keywords != null );
      }
    }

    /// <summary>
    /// Resets the keywords setting to its default value.
    /// </summary>
    public void ResetKeywords()
    {
      m_keywords = null;
    }

    private bool m_landscape;
    private bool m_isLandscapeDefined;
    private PaperSize m_paperSize;
    private Margins m_margins;
    private string m_title = null;
    private string m_author = null;
    private string m_description = null;
    private string m_keywords = null;
  }
}
