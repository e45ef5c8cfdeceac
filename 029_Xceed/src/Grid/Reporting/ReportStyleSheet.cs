/*
 * Holds a report's visual style (page header, page footer and grid style) and moves it to and from
 * XML with XmlSerializer. None of the three style properties is ever null: assigning null stores a
 * fresh default, and a change event fires only when the reference actually changes. Load and Save
 * wrap serializer failures in GridException. Named stock style sheets are read from embedded XML
 * resources. All of them except Default are cached in static fields on first access, so repeated
 * calls share one instance, while Default and Empty build a new sheet each time.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Xml;
using System.Xml.Serialization;

using Xceed.Grid;

namespace Xceed.Grid.Reporting
{
  public class ReportStyleSheet
  {
    public ReportStyleSheet()
    {
    }

    [Category( "Appearance" )]
    [Description( "The page header of the report." )]
    public HeaderFooter PageHeader
    {
      get
      {
        return m_pageHeader;
      }
      set
      {
        // Assigning the same reference is ignored and raises no event. Assigning null stores a new
        // HeaderFooter and still raises the event if the old value was not null.
        if( m_pageHeader == value )
          return;

        m_pageHeader = ( value != null ) ? value : new HeaderFooter();

        this.OnPageHeaderChanged( EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the PageHeader property is changed")]
    public event EventHandler PageHeaderChanged;
    protected virtual void OnPageHeaderChanged( EventArgs e )
    {
      if( this.PageHeaderChanged != null )
        this.PageHeaderChanged( this, e );
    }

    public HeaderFooter PageFooter
    {
      get
      {
        return m_pageFooter;
      }
      set
      {
        if( m_pageFooter == value )
          return;

        m_pageFooter = ( value != null ) ? value : new HeaderFooter();

        this.OnPageFooterChanged( EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the PageFooter property is changed")]
    public event EventHandler PageFooterChanged;
    protected virtual void OnPageFooterChanged( EventArgs e )
    {
      if( this.PageFooterChanged != null )
        this.PageFooterChanged( this, e );
    }

    public GridControlReportStyle Grid
    {
      get
      {
        return m_grid;
      }
      set
      {
        if( m_grid == value )
          return;

        m_grid = ( value != null ) ? value : new GridControlReportStyle();

        this.OnGridChanged( EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the Grid property is changed")]
    public event EventHandler GridChanged;
    protected virtual void OnGridChanged( EventArgs e )
    {
      if( this.GridChanged != null )
        this.GridChanged( this, e );
    }

    /// <summary>
    /// Errors from opening the file, such as a missing file, happen before Load(Stream) is entered,
    /// so they are not wrapped in GridException.
    /// </summary>
    public static ReportStyleSheet Load( string fileName )
    {
      using( FileStream fileStream = new FileStream( fileName, FileMode.Open,
        FileAccess.Read, FileShare.Read ) )
      {
        return ReportStyleSheet.Load( fileStream );
      }
    }

    public static ReportStyleSheet Load( Stream stream )
    {
      // The null check sits outside the try block, so a null stream surfaces as
      // ArgumentNullException rather than GridException.
      if( stream == null )
        throw new ArgumentNullException( "stream" );

      try
      {
        XmlSerializer serializer = new XmlSerializer( typeof( ReportStyleSheet ) );

        XmlReaderSettings settings = new XmlReaderSettings();
        // DTD processing is prohibited and no resolver is set, so parsing does not fetch external
        // entities or documents.
        settings.DtdProcessing = DtdProcessing.Prohibit;
        settings.XmlResolver = null;

        using( XmlReader reader = XmlReader.Create( stream, settings ) )
        {
          // XmlSerializer builds the sheet through the public parameterless constructor and fills
          // only public read/write properties, so Name stays empty here.
          return ( ReportStyleSheet )serializer.Deserialize( reader );
        }
      }
      catch( Exception exception )
      {
        // Any deserialization failure, including malformed XML, is rethrown with the original
        // exception as the inner exception.
        throw new GridException("The report style sheet could not be loaded.", exception );
      }
    }

    public void Save( string fileName, bool replaceIfExists )
    {
      // With replaceIfExists false, FileMode.CreateNew makes the constructor throw if the file
      // already exists. With true, an existing file is truncated and overwritten.
      using( FileStream fileStream = new FileStream( fileName, replaceIfExists ? FileMode.Create :
        FileMode.CreateNew, FileAccess.Write, FileShare.Read ) )
      {
        this.Save( fileStream );
      }
    }

    public void Save( Stream stream )
    {
      if( stream == null )
        throw new ArgumentNullException( "stream" );

      try
      {
        XmlSerializer serializer = new XmlSerializer( typeof( ReportStyleSheet ) );

        // Name has no setter, so it is not written to the XML.
        serializer.Serialize( stream, this );
      }
      catch( Exception exception )
      {
        throw new GridException("The report style sheet could not be saved.", exception );
      }
    }

    private static ReportStyleSheet LoadStockStyleSheet( string name )
    {
      // The resource name is built from the display name: "Soft Gray" gives
      // "Xceed.Grid.Reporting.StyleSheets.Soft Gray.xml". If no such resource exists,
      // GetManifestResourceStream returns null and Load throws ArgumentNullException.
      using( Stream stream = StyleSheetType.Assembly.GetManifestResourceStream(
        "Xceed.Grid.Reporting.StyleSheets." + name + ".xml" ) )
      {
        return ReportStyleSheet.Load( stream );
      }
    }

    [BrowsableAttribute( false )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public static ReportStyleSheet[] StockStyleSheets
    {
      get
      {
        // The array is built once from the eight stock getters, which loads any sheet not yet
        // loaded. Callers receive the same array instance each time, and Default is not part of
        // it.
        if( _StockStyleSheets == null )
        {
          _StockStyleSheets = new ReportStyleSheet[]
          {
            Contemporary,
            CorporateAerated,
            CorporateCompact,
            CorporateConfidential,
            CorporateLined,
            SoftGray,
            SteelBlue,
            Typewriter
          };
        }

        return _StockStyleSheets;
      }
    }

    [BrowsableAttribute( false )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public string Name
    {
      get
      {
        return m_name;
      }
    }

    public static ReportStyleSheet Empty
    {
      get
      {
        return new ReportStyleSheet();
      }
    }

    public static ReportStyleSheet Default
    {
      get
      {
        // Unlike the other stock sheets, Default is not cached: each access reads and deserializes
        // the resource again and returns an independent instance.
        ReportStyleSheet styleSheet = LoadStockStyleSheet( "Default" );
        styleSheet.m_name = "Default";

        return styleSheet;
      }
    }

    public static ReportStyleSheet Contemporary
    {
      get
      {
        // Loaded on first access and then cached. The returned instance is shared, so changes made
        // to it are seen by every later caller of this property and of StockStyleSheets.
        if( _Contemporary == null )
        {
          _Contemporary = LoadStockStyleSheet( "Contemporary" );
          _Contemporary.m_name = "Contemporary";
        }

        return _Contemporary;
      }
    }

    public static ReportStyleSheet CorporateAerated
    {
      get
      {
        if( _CorporateAerated == null )
        {
          _CorporateAerated = LoadStockStyleSheet( "Corporate Aerated" );
          _CorporateAerated.m_name = "Corporate Aerated";
        }

        return _CorporateAerated;
      }
    }

    public static ReportStyleSheet CorporateCompact
    {
      get
      {
        if( _CorporateCompact == null )
        {
          _CorporateCompact = LoadStockStyleSheet( "Corporate Compact" );
          _CorporateCompact.m_name = "Corporate Compact";  
        }

        return _CorporateCompact;
      }
    }

    public static ReportStyleSheet CorporateConfidential
    {
      get
      {
        if( _CorporateConfidential == null )
        {
          _CorporateConfidential = LoadStockStyleSheet( "Corporate Confidential" );
          _CorporateConfidential.m_name = "Corporate Confidential";  
        }

        return _CorporateConfidential;
      }
    }

    public static ReportStyleSheet CorporateLined
    {
      get
      {
        if( _CorporateLined == null )
        {
          _CorporateLined = LoadStockStyleSheet( "Corporate Lined" );
          _CorporateLined.m_name = "Corporate Lined";
        }

        return _CorporateLined;
      }
    }

    public static ReportStyleSheet SoftGray
    {
      get
      {
        if( _SoftGray == null )
        {
          _SoftGray = LoadStockStyleSheet( "Soft Gray" );
          _SoftGray.m_name = "Soft Gray";
        }

        return _SoftGray;
      }
    }

    public static ReportStyleSheet SteelBlue
    {
      get
      {
        if( _SteelBlue == null )
        {
          _SteelBlue = LoadStockStyleSheet( "Steel Blue" );
          _SteelBlue.m_name = "Steel Blue";
        }

        return _SteelBlue;
      }
    }

    public static ReportStyleSheet Typewriter
    {
      get
      {
        if( _Typewriter == null )
        {
          _Typewriter = LoadStockStyleSheet( "Typewriter" );
          _Typewriter.m_name = "Typewriter";
        }

        return _Typewriter;
      }
    }

    /// <summary>
    /// Used to find the assembly that holds the embedded stock style sheet resources.
    /// </summary>
    internal static readonly Type StyleSheetType = typeof( ReportStyleSheet );

    /// <summary>
    /// These initializers give every new sheet a non-null header, footer and grid style, matching
    /// the setters' null handling.
    /// </summary>
    private HeaderFooter m_pageHeader = new HeaderFooter();
    private HeaderFooter m_pageFooter = new HeaderFooter();
    private GridControlReportStyle m_grid = new GridControlReportStyle();
    private string m_name = string.Empty;
    private static ReportStyleSheet[] _StockStyleSheets = null;
    private static ReportStyleSheet _Contemporary = null;
    private static ReportStyleSheet _CorporateAerated = null;
    private static ReportStyleSheet _CorporateCompact = null;
    private static ReportStyleSheet _CorporateConfidential = null;
    private static ReportStyleSheet _CorporateLined = null;
    private static ReportStyleSheet _SoftGray = null;
    private static ReportStyleSheet _SteelBlue = null;
    private static ReportStyleSheet _Typewriter = null;
  }
}
