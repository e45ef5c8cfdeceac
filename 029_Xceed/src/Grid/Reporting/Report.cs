/*
 * Turns a GridControl's rows into a paper-report layout and sends it to a printer, a preview
 * window or an export file. CreateReport builds a tree of layout elements: page header and footer
 * bands, fixed header rows, then either the root group's rows or a repeating list of groups built
 * through CreateGroup and PopulateGroup, and finally fixed footer rows. AddRowList attaches
 * per-row expressions that all share one repeat index. Style values start from the report style
 * sheet in a PropertyManager and are then overridden by the grid's own ReportStyle where it
 * defines them. Print, PrintPreview and Export set the progression and exporting flags before
 * building the document and clear them afterwards, while ReportRowProgression turns status and
 * page updates into throttled GenerateReportProgression events and an optional progress form that
 * is closed when printing ends.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xceed.Grid;
using Xceed.Grid.Collections;
using Xceed.Reporting.Paper;
using Xceed.Utils.License;

namespace Xceed.Grid.Reporting
{
  /// <summary>
  /// Report builder bound to one GridControl; it holds the style sheet plus the mutable progression
  /// state that one print or export run uses, so runs on the same instance must not overlap.
  /// </summary>
  [DefaultProperty( "PaperSize" )]
  [Description( "Allows for reports to be created from the data contained in a GridControl." )]
  [ToolboxItem( false )]
  [DefaultEvent( "PaperSizeChanged" )]
  public class Report
  {
    /// <summary>
    /// Uses a default style sheet, because the two-argument constructor replaces a null sheet with
    /// a new ReportStyleSheet.
    /// </summary>
    public Report( GridControl gridControl )
      : this( gridControl, null )
    {
    }

    /// <summary>
    /// The grid is required and is kept for every later CreateReport call; a null style sheet
    /// becomes a fresh default one, so ReportStyleSheet is never null afterwards.
    /// </summary>
    public Report( GridControl gridControl, ReportStyleSheet reportStyleSheet )
    {
      if( gridControl == null )
        throw new ArgumentNullException( "gridControl" );

      m_gridControl = gridControl;

      if( reportStyleSheet == null )
      {
        m_reportStyleSheet = new ReportStyleSheet();
      }
      else
      {
        m_reportStyleSheet = reportStyleSheet;
      }
    }

    public ReportStyleSheet ReportStyleSheet
    {
      get
      {
        return m_reportStyleSheet;
      }
      set
      {
        // Assigning the same instance returns early without raising ReportStyleSheetChanged.
        if( m_reportStyleSheet == value )
          return;

        // Null is replaced by a new default sheet, so the event still fires and the property keeps
        // its non-null rule.
        if( value == null )
        {
          m_reportStyleSheet = new ReportStyleSheet();
        }
        else
        {
          m_reportStyleSheet = value;
        }

        this.OnReportStyleSheetChanged( EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the ReportStyleSheet property is changed." )]
    [Category( "Property Changed" )]
    public event EventHandler ReportStyleSheetChanged;
    protected virtual void OnReportStyleSheetChanged( EventArgs e )
    {
      if( this.ReportStyleSheetChanged != null )
      {
        this.ReportStyleSheetChanged( this, e );
      }
    }

    public event GenerateReportProgressionEventHandler GenerateReportProgression;
    /// <summary>
    /// When the dialog flag is on, the progress form is created lazily on the first event of a run
    /// and reused after that. Its SetProgressInfo result becomes the initial Cancel value, and
    /// subscribers run afterwards, so they see that value and can overwrite it.
    /// </summary>
    protected virtual void OnGenerateReportProgression( GenerateReportProgressionEventArgs e )
    {
      if( m_showProgressionDialog && ( m_progressionForm == null ) )
      {
        m_progressionForm = new GenerateReportProgressionForm();
        m_progressionForm.Show();
      }

      if( m_progressionForm != null )
        e.Cancel = m_progressionForm.SetProgressInfo( e );

      if( this.GenerateReportProgression != null )
        this.GenerateReportProgression( this, e );
    }

    /// <summary>
    /// Checks the grid license for FeatureID.Xcc102 before building anything, then wraps a freshly
    /// built report tree in a print document, so each call builds a new layout from the grid's
    /// current state.
    /// </summary>
    public PrintDocument CreatePrintDocument()
    {
      m_gridControl.VerifyLicense( FeatureID.Xcc102 );

      return new Xceed.Reporting.Paper.Print.Document( this.CreateReport() );
    }

    /// <summary>
    /// Shows the standard print dialog and prints only when the user confirms. The finally block
    /// clears the dialog flag even on failure, so a later preview or export does not show a
    /// progress form by accident.
    /// </summary>
    public void Print( bool showProgressionDialog )
    {
      try
      {
        // Clears counters and the progress form reference so this run's first progression report
        // picks its mode again.
        this.ResetReportProgression();
        m_showProgressionDialog = showProgressionDialog;

        using( PrintDialog dialog = new PrintDialog() )
        {
          using( PrintDocument document = this.CreatePrintDocument() )
          {
            // StandardPrintController prints without the framework's built-in status window;
            // progress is reported through this class's own form and event instead.
            document.PrintController = new StandardPrintController();

            PrinterSettings printerSettings = document.PrinterSettings;
            // Starts the page range at MinimumPage but never below 1, e.g. a MinimumPage of 0
            // gives FromPage 1, and ends it at MaximumPage.
            printerSettings.FromPage = ( printerSettings.MinimumPage < 1 ) ? 1 : printerSettings.MinimumPage;
            printerSettings.ToPage = printerSettings.MaximumPage;

            dialog.Document = document;
            dialog.AllowSelection = false;
            dialog.AllowSomePages = true;

            if( dialog.ShowDialog() == DialogResult.OK )
            {

              // The EndPrint handler is attached only when printing actually starts; it closes the
              // progress form once the job finishes.
              dialog.Document.EndPrint += new PrintEventHandler( this.Document_EndPrint );
              dialog.Document.Print();
            }
          }
        }
      }
      finally
      {
        m_showProgressionDialog = false;
      }
    }

    /// <summary>
    /// Prints straight to the given printer without a dialog; printerSettings must not be null
    /// because it is cloned at once.
    /// </summary>
    public void Print( PrinterSettings printerSettings, bool showProgressionDialog )
    {
      try
      {
        this.ResetReportProgression();
        m_showProgressionDialog = showProgressionDialog;

        using( PrintDocument document = this.CreatePrintDocument() )
        {
          document.PrintController = new StandardPrintController();

          // The document gets its own clones of the printer and page settings, so changes made
          // during printing do not touch the caller's objects.
          document.PrinterSettings = (PrinterSettings)printerSettings.Clone();
          document.DefaultPageSettings = (PageSettings)printerSettings.DefaultPageSettings.Clone();
          document.EndPrint += new PrintEventHandler( this.Document_EndPrint );

          document.Print();
        }
      }
      finally
      {
        m_showProgressionDialog = false;
      }
    }

    /// <summary>
    /// Shows the print dialog first, then opens a maximized preview of the same document if the
    /// user confirms. The progress dialog is always off here, and progression counters are not
    /// reset.
    /// </summary>
    public void PrintPreview()
    {
      m_showProgressionDialog = false;

      using( PrintDialog dialog = new PrintDialog() )
      {
        using( PrintDocument document = this.CreatePrintDocument() )
        {
          document.PrintController = new StandardPrintController();

          PrinterSettings printerSettings = document.PrinterSettings;
          printerSettings.FromPage = ( printerSettings.MinimumPage < 1 ) ? 1 : printerSettings.MinimumPage;
          printerSettings.ToPage = printerSettings.MaximumPage;

          dialog.Document = document;
          dialog.AllowSelection = false;
          dialog.AllowSomePages = true;

          if( dialog.ShowDialog() == DialogResult.OK )
          {
            using( PrintPreviewDialog previewDialog = new PrintPreviewDialog() )
            {
              previewDialog.Document = document;
              previewDialog.WindowState = FormWindowState.Maximized;
              previewDialog.ShowDialog();
            }
          }
        }
      }
    }

    /// <summary>
    /// Previews with the given settings without any dialog; unlike the parameterless overload, the
    /// preview window keeps its default size.
    /// </summary>
    public void PrintPreview( PrinterSettings printerSettings )
    {
      m_showProgressionDialog = false;

      using( PrintDocument document = this.CreatePrintDocument() )
      {
        document.PrintController = new StandardPrintController();

        document.PrinterSettings = (PrinterSettings)printerSettings.Clone();
        document.DefaultPageSettings = (PageSettings)printerSettings.DefaultPageSettings.Clone();

        using( PrintPreviewDialog previewDialog = new PrintPreviewDialog() )
        {
          previewDialog.Document = document;
          previewDialog.ShowDialog();
        }
      }
    }

    /// <summary>
    /// Same as the full overload with no export settings, so only the format's defaults apply.
    /// </summary>
    public void Export( String fileName, ExportFormat format, bool overwrite, bool showProgressionDialog )
    {
      this.Export( fileName, format, overwrite, showProgressionDialog, null );
    }

    /// <summary>
    /// Writes the report to fileName in the chosen format. The exportSettings values are applied
    /// only when their Is...Defined flags are set, and format-specific settings are used only when
    /// the object is the matching subclass.
    /// </summary>
    public void Export( String fileName, ExportFormat format,
      bool overwrite, bool showProgressionDialog, ExportSettings exportSettings )
    {
      // Null and empty names are rejected before any flag is changed, so the finally block never
      // runs for bad input.
      if( fileName == null )
        throw new ArgumentNullException( "fileName" );

      if( fileName.Length == 0 )
        throw new ArgumentException( "A filename must be specified.", "fileName" );

      try
      {
        // m_exporting makes ReportRowProgression report the Printing status as Exporting during
        // this run.
        m_exporting = true;
        this.ResetReportProgression();
        m_showProgressionDialog = showProgressionDialog;

        PrintDocument document = null;

        switch( format )
        {
          case ExportFormat.Html:
            {
              document = new Xceed.Reporting.Paper.Print.HTML4ExportPrintDocument( this.CreateReport(), fileName );
              break;
            }
          // PDF options apply only when exportSettings is a PdfExportSettings; compression and
          // password are each set only if explicitly defined.
          case ExportFormat.Pdf:
            {
              Xceed.Reporting.Paper.Print.PdfExportPrintDocument pdfExportDoc
                = new Xceed.Reporting.Paper.Print.PdfExportPrintDocument( this.CreateReport(), fileName );

              document = pdfExportDoc;
              PdfExportSettings pdfExportSettings = exportSettings as PdfExportSettings;
              if( pdfExportSettings != null )
              {
                if( pdfExportSettings.IsUseCompressionDefined )
                  pdfExportDoc.UseCompression = pdfExportSettings.UseCompression;

                if( pdfExportSettings.IsEncryptionPasswordDefined )
                  pdfExportDoc.EncryptionPassword = pdfExportSettings.EncryptionPassword;
              }
              break;
            }
          // JPEG and TIFF go through the normal print document; the controller writes images to
          // fileName at the resolution cast to int, and Normal is used when no ImageExportSettings
          // is given.
          case ExportFormat.Jpeg:
            {
              document = this.CreatePrintDocument();

              ImageExportSettings imageExportSettings = exportSettings as ImageExportSettings;
              ImageExportResolution resolution = ( imageExportSettings != null ) ? imageExportSettings.Resolution : ImageExportResolution.Normal;
              document.PrintController = new JpegPrintController( fileName, (int)resolution );
              break;
            }
          case ExportFormat.Tiff:
            {
              document = this.CreatePrintDocument();

              ImageExportSettings imageExportSettings = exportSettings as ImageExportSettings;
              ImageExportResolution resolution = ( imageExportSettings != null ) ? imageExportSettings.Resolution : ImageExportResolution.Normal;
              document.PrintController = new TiffPrintController( fileName, (int)resolution );
              break;
            }
        }

        // Page settings are applied after the document exists, so they work the same for every
        // format; margins, paper size and orientation change DefaultPageSettings only.
        if( exportSettings != null )
        {
          if( exportSettings.IsLandscapeDefined )
          {
            document.DefaultPageSettings.Landscape = exportSettings.Landscape;
          }

          if( exportSettings.IsMarginsDefined )
          {
            document.DefaultPageSettings.Margins = exportSettings.Margins;
          }

          if( exportSettings.IsPaperSizeDefined )
          {
            document.DefaultPageSettings.PaperSize = exportSettings.PaperSize;
          }

          if( exportSettings.IsTitleDefined )
          {
            document.DocumentName = exportSettings.Title;
          }
        }

        // Only export document types (the HTML and PDF cases) carry the Generator, Author,
        // Description and Keywords metadata; the image formats skip this block.
        Xceed.Reporting.Paper.Print.ExportPrintDocument exportDocument = document as Xceed.Reporting.Paper.Print.ExportPrintDocument;
        if( exportDocument != null )
        {
          exportDocument.Generator = "Xceed Grid for .NET 3.0";

          if( exportSettings != null )
          {
            if( exportSettings.IsAuthorDefined )
            {
              exportDocument.Author = exportSettings.Author;
            }

            if( exportSettings.IsDescriptionDefined )
            {
              exportDocument.Description = exportSettings.Description;
            }

            if( exportSettings.IsKeywordsDefined )
            {
              exportDocument.Keywords = exportSettings.Keywords;
            }
          }
        }

        document.EndPrint += new PrintEventHandler( this.Document_EndPrint );
        document.Print();
      }
      finally
      {
        m_exporting = false;
        m_showProgressionDialog = false;
      }
    }

    /// <summary>
    /// Turns a status plus page number into at most one progression event and returns the resulting
    /// Cancel flag; false means continue. Only calls that change status, page or a row multiple of
    /// RowProgressionIncrement raise an event.
    /// </summary>
    internal bool ReportRowProgression( GenerateReportStatus status,
      int pageNumber, bool isPageInfinite )
    {
      GenerateReportProgressionEventArgs e = null;

      // A value of 0 marks the first report of a run (as set by ResetReportProgression), and the
      // counting mode is fixed then: infinite pages count rows, other reports count pages.
      if( m_reportProgressionValue == 0 )
      {
        m_progressionValueType = isPageInfinite ?
          ProgressionValueType.RowNumber : ProgressionValueType.PageNumber;
      }

      // The first call always counts as a status change, so the initial event is never skipped.
      bool isStatusChanged = ( m_currentStatus != status )
        || ( m_reportProgressionValue == 0 );

      m_currentStatus = status;

      GenerateReportStatus currentStatus = ( ( m_currentStatus == GenerateReportStatus.Printing ) && m_exporting ) ?
        GenerateReportStatus.Exporting : m_currentStatus;

      // Page mode: with the status steady at Printing, calls with pages 1,1,2 raise events only
      // for page 1 and page 2.
      if( m_progressionValueType == ProgressionValueType.PageNumber )
      {
        if( isStatusChanged || ( m_reportProgressionValue != pageNumber ) )
        {
          m_reportProgressionValue = pageNumber;
          e = new GenerateReportProgressionEventArgs( currentStatus,
            m_reportProgressionValue, ProgressionValueType.PageNumber );
        }
      }
      else
      {
        // Row mode restarts the count on each status change; e.g. a steady status raises events at
        // rows 1 (status change), 25, 50 and so on.
        if( isStatusChanged )
          m_reportProgressionValue = 0;

        m_reportProgressionValue++;

        if( isStatusChanged
          || ( m_reportProgressionValue % Report.RowProgressionIncrement == 0 ) )
        {
          e = new GenerateReportProgressionEventArgs( currentStatus,
            m_reportProgressionValue, ProgressionValueType.RowNumber );
        }
      }

      if( e != null )
      {
        this.OnGenerateReportProgression( e );
        return e.Cancel;
      }

      return false;
    }

    /// <summary>
    /// Builds the layout tree in a fixed order: page header, style overrides, optional auto-fit,
    /// page background, fixed header rows, grid body, fixed footer rows, page footer. Elements are
    /// appended to topMostGroup in that order, so it is also the vertical order in the output.
    /// </summary>
    private Xceed.Reporting.Paper.Report CreateReport()
    {
      ReportStyleSheet styleSheet = this.ReportStyleSheet;
      // Style sheet values form the base property tables; the grid's ReportStyle below overwrites
      // them table by table.
      PropertyManager properties = new PropertyManager( styleSheet.Grid );

      // The top-level vertical group holds every row list and the page wraps it; the returned
      // InternalReport carries both the properties and the page.
      Xceed.Reporting.Paper.Group topMostGroup = new VerticalGroup();

      Xceed.Reporting.Paper.Page reportPage = new Xceed.Reporting.Paper.Page( topMostGroup );

      InternalReport report = new InternalReport( properties, reportPage );

      topMostGroup.Spacing = 0f;

      Xceed.Reporting.Paper.Group headerGroup = this.CreateHeaderFooter( styleSheet.PageHeader );
      if( headerGroup != null )
        reportPage.Borders.AddVerticalHeader( headerGroup );

      // Body-row values come from the whole grid report style, and each special row kind (header,
      // footer, group manager, column manager, summary) is updated only when the grid defines it.
      GridControlReportStyle gridReportStyle = m_gridControl.IsReportStyleDefined ? m_gridControl.ReportStyle : null;
      if( gridReportStyle != null )
      {
        PropertyManager.UpdatePropertyTable( properties.BodyRow, gridReportStyle );

        if( gridReportStyle.IsHeaderRowDefined )
        {
          PropertyManager.UpdatePropertyTable( properties.HeaderRow, gridReportStyle.HeaderRow );
        }

        if( gridReportStyle.IsFooterRowDefined )
        {
          PropertyManager.UpdatePropertyTable( properties.FooterRow, gridReportStyle.FooterRow );
        }

        if( gridReportStyle.IsGroupManagerRowDefined )
        {
          PropertyManager.UpdatePropertyTable( properties.GroupManagerRow, gridReportStyle.GroupManagerRow );
        }

        if( gridReportStyle.IsColumnManagerRowDefined )
        {
          PropertyManager.UpdatePropertyTable( properties.ColumnManagerRow, gridReportStyle.ColumnManagerRow );
        }

        if( gridReportStyle.IsSummaryRowDefined )
        {
          PropertyManager.UpdatePropertyTable( properties.SummaryRow, gridReportStyle.SummaryRow );
        }
      }

      // With RowLayout.SameAsGrid, AutoFit is switched on and an AutoFitHandler hooks renderer
      // creation of the top group, so it runs when the layout is rendered rather than now.
      object rowLayout = properties.GetValue( RowLocation.Body, PropertyManager.RowLayout );
      if( ( rowLayout != null ) && ( (RowLayout)rowLayout == RowLayout.SameAsGrid ) )
      {
        properties.AutoFit = true;

        AutoFitHandler autoFitHandler = new AutoFitHandler( m_gridControl, properties );
        topMostGroup.CreatingElementRenderer += new ElementRendererEventHandler( autoFitHandler.CreatingElementRenderer );
      }

      // ApplyGridBackground calls RemoveNonAmbientProperties on the body table; the fixed header
      // and footer clones below are taken after that and start from the reduced set.
      ApplyGridBackground( reportPage.Borders, properties );

      // Fixed header rows use their own clone, so the FixedHeaderRow overrides placed in its
      // BodyRow table (style sheet first, then the grid's) do not leak into the main properties.
      PropertyManager fixedHeaderProperties = properties.Clone();
      if( styleSheet.Grid.IsFixedHeaderRowDefined )
      {
        PropertyManager.UpdatePropertyTable( fixedHeaderProperties.BodyRow, styleSheet.Grid.FixedHeaderRow );
      }

      if( ( gridReportStyle != null ) && gridReportStyle.IsFixedHeaderRowDefined )
      {
        PropertyManager.UpdatePropertyTable( fixedHeaderProperties.BodyRow, gridReportStyle.FixedHeaderRow );
      }

      // Fixed rows are never indented; AddRowList adds nothing when the list is empty.
      this.AddRowList( topMostGroup, m_gridControl.FixedHeaderRows,
        RowLocation.FixedHeader, fixedHeaderProperties, false );

      if( m_gridControl.Groups.Count == 0 )
      {
        //root group does not appear in group manager and so properties for
        //group manager rows should be applied directly on top-most groups
        PopulateGroup( m_gridControl.DataRowTemplate.ParentGroup,
          topMostGroup.Elements, properties );
      }
      else
      {
        // When the grid is grouped, one repeating list covers the parent of the first group, and
        // its subgroups are expanded by CreateGroup.
        Xceed.Reporting.Paper.RepeatElement groupList = CreateGroup(
          m_gridControl.Groups[ 0 ].ParentGroup, properties );

        // Each time a renderer is created for the group list, its GroupListExpression is reset, so
        // every rendering pass starts from the list's first group.
        groupList.CreatingElementRenderer += new ElementRendererEventHandler( this.groupListCreator_CreatingElementRenderer );

        topMostGroup.Elements.Add( groupList );
      }

      PropertyManager fixedFooterProperties = properties.Clone();
      if( styleSheet.Grid.IsFixedFooterRowDefined )
      {
        PropertyManager.UpdatePropertyTable( fixedFooterProperties.BodyRow, styleSheet.Grid.FixedFooterRow );
      }

      if( ( gridReportStyle != null ) && gridReportStyle.IsFixedFooterRowDefined )
      {
        PropertyManager.UpdatePropertyTable( fixedFooterProperties.BodyRow, gridReportStyle.FixedFooterRow );
      }

      this.AddRowList( topMostGroup, m_gridControl.FixedFooterRows,
        RowLocation.FixedFooter, fixedFooterProperties, false );


      // The footer band reuses the header variable; a null result means no footer is added to the
      // page.
      headerGroup = this.CreateHeaderFooter( styleSheet.PageFooter );
      if( headerGroup != null )
        reportPage.Borders.AddVerticalFooter( headerGroup );

      return report;
    }

    /// <summary>
    /// Returns a horizontal band for a page header or footer, or null when nothing would show.
    /// Background image and fill are added as layers, top and bottom borders only when defined and
    /// not None, and MinHeight and MaxHeight are copied when in range (MaxHeight from 0 up).
    /// </summary>
    private Xceed.Reporting.Paper.Group CreateHeaderFooter( HeaderFooter headerFooter )
    {
      // Early exit: no element defined, no background image and no minimum height means there is
      // nothing to draw.
      if( !( headerFooter.IsLeftElementDefined || headerFooter.IsCenterElementDefined || headerFooter.IsRightElementDefined )
        && ( headerFooter.BackgroundImage == null )
        && ( headerFooter.MinHeight == 0 ) )
      {
        return null;
      }

      Xceed.Reporting.Paper.Group headerFooterGroup = new HorizontalGroup();

      if( headerFooter.BackgroundImage != null )
      {
        headerFooterGroup.Borders.Add( CreateImageLayer( headerFooter.BackgroundImage,
          headerFooter.BackgroundImageStyle, headerFooter.BackgroundImageAlignment,
          headerFooter.MaxHeight, headerFooter.PreserveImageAspectRatio ) );
      }

      if( headerFooter.BackColor.A > 0 )
      {
        headerFooterGroup.Borders.AddLayer( new Fill( headerFooter.BackColor ) );
      }

      if( headerFooter.IsTopBorderDefined
        && ( headerFooter.TopBorder.Thickness != ReportLineThickness.None ) )
      {
        headerFooterGroup.Borders.AddTopBorder(
          RowBordersExpression.GetGridLine( headerFooter.TopBorder ), 0f, true );
      }

      if( headerFooter.IsBottomBorderDefined
        && ( headerFooter.BottomBorder.Thickness != ReportLineThickness.None ) )
      {
        headerFooterGroup.Borders.AddBottomBorder(
          RowBordersExpression.GetGridLine( headerFooter.BottomBorder ), 0f, true );
      }

      if( headerFooter.MinHeight > 0 )
      {
        headerFooterGroup.MinHeight = headerFooter.MinHeight;
      }

      if( headerFooter.MaxHeight >= 0 )
      {
        headerFooterGroup.MaxHeight = headerFooter.MaxHeight;
      }

      // An element counts only if it has an image or non-empty TextFormat; a defined but empty
      // element is ignored.
      bool hasLeftElementDefined = headerFooter.IsLeftElementDefined;
      if( hasLeftElementDefined )
      {
        HeaderFooterElement element = headerFooter.LeftElement;
        hasLeftElementDefined = ( ( element.Image != null ) || ( element.TextFormat.Length > 0 ) );
      }

      bool hasCenterElementDefined = headerFooter.IsCenterElementDefined;
      if( hasCenterElementDefined )
      {
        HeaderFooterElement element = headerFooter.CenterElement;
        hasCenterElementDefined = ( ( element.Image != null ) || ( element.TextFormat.Length > 0 ) );
      }

      bool hasRightElementDefined = headerFooter.IsRightElementDefined;
      if( hasRightElementDefined )
      {
        HeaderFooterElement element = headerFooter.RightElement;
        hasRightElementDefined = ( ( element.Image != null ) || ( element.TextFormat.Length > 0 ) );
      }

      //horizontal alignment is not necessary if there are only single elements
      if( !hasLeftElementDefined )
      {
        hasLeftElementDefined = hasCenterElementDefined && hasRightElementDefined;
      }
      if( !hasRightElementDefined )
      {
        hasRightElementDefined = hasCenterElementDefined && hasLeftElementDefined;
      }

      // The column count is passed to every element's width expression, e.g. 3 when all three
      // slots are used.
      int columns = ( hasLeftElementDefined ? 1 : 0 ) + ( hasCenterElementDefined ? 1 : 0 )
        + ( hasRightElementDefined ? 1 : 0 );

      if( hasLeftElementDefined )
        headerFooterGroup.Elements.Add( this.CreateHeaderFooterElement( headerFooter, headerFooter.LeftElement, HorizontalAlignment.Left, columns ) );

      if( hasCenterElementDefined )
        headerFooterGroup.Elements.Add( this.CreateHeaderFooterElement( headerFooter, headerFooter.CenterElement, HorizontalAlignment.Center, columns ) );

      if( hasRightElementDefined )
        headerFooterGroup.Elements.Add( this.CreateHeaderFooterElement( headerFooter, headerFooter.RightElement, HorizontalAlignment.Right, columns ) );

      // A band with only a minimum height still needs content, so a spacer of that height is added
      // to make the band occupy space.
      if( ( headerFooter.MinHeight > 0 ) && ( columns == 0 ) )
      {
        Spacer spacer = new Spacer();
        spacer.Height = headerFooter.MinHeight;
        headerFooterGroup.Elements.Add( spacer );
      }

      // Borders or a fill without any element or background image are dropped here, even though
      // the first check let them through.
      if( ( headerFooterGroup.Elements.Count <= 0 ) && ( headerFooter.BackgroundImage == null ) )
        return null;

      return headerFooterGroup;
    }

    /// <summary>
    /// Builds one aligned label for a header or footer slot. Text, format provider, vertical
    /// alignment, font and color each fall back from the element to the HeaderFooter when the
    /// element leaves them unset; a null element throws.
    /// </summary>
    private Xceed.Reporting.Paper.Element CreateHeaderFooterElement( HeaderFooter headerFooter,
      HeaderFooterElement element, HorizontalAlignment alignment, int elementCount )
    {
      if( element == null )
        throw new ArgumentNullException( "element" );

      Xceed.Reporting.Paper.Label label = new MultiLineLabel( "" );

      IFormatProvider formatProvider = ( element.FormatProvider == null ) ? headerFooter.FormatProvider : element.FormatProvider;
      // Date variables are expanded now by GetHeaderFooterText, so the date shown is the time the
      // report tree was built, not when each page prints.
      label.TextExpression = new HeaderFooterTextExpression( formatProvider, GetHeaderFooterText( formatProvider, element ) );

      label.FavorPhysicalHeight = true;
      // Text is word-wrapped, partial lines are clipped, and overflow ends with an ellipsis at a
      // word boundary.
      label.WidthExpression = new HeaderFooterElementWidthExpression( elementCount );
      label.ClipPartialLine = true;
      label.WordWrap = true;
      label.Trimming = StringTrimming.EllipsisWord;

      Xceed.Grid.VerticalAlignment currentVerticalAlignment = headerFooter.VerticalAlignment;

      // Default on the element means the HeaderFooter's vertical alignment applies.
      if( element.VerticalAlignment != Xceed.Grid.VerticalAlignment.Default )
      {
        currentVerticalAlignment = element.VerticalAlignment;
      }

      // The image is placed by combining the vertical and horizontal alignment, e.g. Middle with
      // Right gives MiddleRight; Default is treated like Top.
      if( element.Image != null )
      {
        ContentAlignment alignContent = ContentAlignment.TopLeft;
        switch( currentVerticalAlignment )
        {
          case Xceed.Grid.VerticalAlignment.Top:
          case Xceed.Grid.VerticalAlignment.Default:
            {
              switch( alignment )
              {
                case HorizontalAlignment.Left:
                  alignContent = ContentAlignment.TopLeft;
                  break;
                case HorizontalAlignment.Center:
                  alignContent = ContentAlignment.TopCenter;
                  break;
                case HorizontalAlignment.Right:
                  alignContent = ContentAlignment.TopRight;
                  break;
              }
              break;
            }
          case Xceed.Grid.VerticalAlignment.Middle:
            {
              switch( alignment )
              {
                case HorizontalAlignment.Left:
                  alignContent = ContentAlignment.MiddleLeft;
                  break;
                case HorizontalAlignment.Center:
                  alignContent = ContentAlignment.MiddleCenter;
                  break;
                case HorizontalAlignment.Right:
                  alignContent = ContentAlignment.MiddleRight;
                  break;
              }
              break;
            }
          case Xceed.Grid.VerticalAlignment.Bottom:
            {
              switch( alignment )
              {
                case HorizontalAlignment.Left:
                  alignContent = ContentAlignment.BottomLeft;
                  break;
                case HorizontalAlignment.Center:
                  alignContent = ContentAlignment.BottomCenter;
                  break;
                case HorizontalAlignment.Right:
                  alignContent = ContentAlignment.BottomRight;
                  break;
              }
              break;
            }
        }

        // Element images are capped by the band's MaxHeight when it is positive and never keep
        // their aspect ratio.
        label.Borders.Add( CreateImageLayer( element.Image, element.ImageStyle,
          alignContent, headerFooter.MaxHeight, false ) );
      }

      switch( alignment )
      {
        case HorizontalAlignment.Left:
          {
            label.HorizontalAlignment = StringAlignment.Near;
            break;
          }
        case HorizontalAlignment.Center:
          {
            label.HorizontalAlignment = StringAlignment.Center;
            break;
          }
        case HorizontalAlignment.Right:
          {
            label.HorizontalAlignment = StringAlignment.Far;
            break;
          }
      }

      switch( currentVerticalAlignment )
      {
        case Xceed.Grid.VerticalAlignment.Top:
        case Xceed.Grid.VerticalAlignment.Default:
          {
            label.VerticalAlignment = StringAlignment.Near;
            break;
          }
        case Xceed.Grid.VerticalAlignment.Middle:
          {
            label.VerticalAlignment = StringAlignment.Center;
            break;
          }
        case Xceed.Grid.VerticalAlignment.Bottom:
          {
            label.VerticalAlignment = StringAlignment.Far;
            break;
          }
      }

      // Font order: element font, then HeaderFooter font, then the shared DefaultFont.
      if( element.Font == null )
      {
        if( headerFooter.Font == null )
        {
          label.Font = DefaultFont;
        }
        else
        {
          label.Font = headerFooter.Font;
        }
      }
      else
      {
        label.Font = element.Font;
      }

      // An empty element color falls back to the HeaderFooter color only when that color is not
      // fully transparent; otherwise the label keeps its own default color.
      if( !element.ForeColor.IsEmpty )
      {
        label.Color = element.ForeColor;
      }
      else if( headerFooter.ForeColor.A > 0 )
      {
        label.Color = headerFooter.ForeColor;
      }

      return label;
    }

    /// <summary>
    /// Expands %Name% variables in TextFormat by scanning pairs of percent signs. Example: "Printed
    /// %DateTime% end" appends "Printed ", reads the variable "DateTime" between positions 9 and
    /// 17, appends today's date in short "d" form, then the rest " end".
    /// </summary>
    private string GetHeaderFooterText( IFormatProvider formatProvider, HeaderFooterElement element )
    {
      String format = element.TextFormat;

      StringBuilder result = new StringBuilder( format.Length );
      int i = 0;
      int index = format.IndexOf( '%' );

      while( index != -1 )
      {
        result.Append( format.Substring( i, index - i ) );
        i = ( index + 1 );
        index = format.IndexOf( '%', i );

        // An opening % with no closing % makes the format invalid and throws
        // GridInternalException.
        if( index == -1 )
          throw new GridInternalException( "The TextFormat property value of one of the HeaderFooter element is set to an unexpected value : " + format + "." );

        // Two adjacent percent signs are passed through as "%%" unchanged, not expanded.
        if( index == i )
        {
          result.Append( "%%" );
        }
        else
        {
          String variable = format.Substring( i, index - i );
          Match match = HeaderFooterTextExpression.VariableRegEx.Match( variable );

          if( match.Success )
          {
            // The function name is compared after upper-casing with the invariant culture, so
            // "datetime" and "DateTime" both match; a non-empty Format group becomes the .NET date
            // format string.
            string functionName = match.Result( "${FctName}" ).ToUpper( CultureInfo.InvariantCulture );
            string functionFormat = match.Result( "${Format}" );

            if( functionName == "DATETIME" )
            {
              // Without a format provider, the current culture's date format is used.
              if( formatProvider != null )
              {
                if( functionFormat.Length > 0 )
                {
                  result.AppendFormat( formatProvider, "{0:" + functionFormat + "}", DateTime.Now );
                }
                else
                {
                  result.AppendFormat( formatProvider, "{0:d}", DateTime.Now );
                }
              }
              else
              {
                if( functionFormat.Length > 0 )
                {
                  result.AppendFormat( CultureInfo.CurrentCulture.DateTimeFormat, "{0:" + functionFormat + "}", DateTime.Now );
                }
                else
                {
                  result.AppendFormat( CultureInfo.CurrentCulture.DateTimeFormat, "{0:d}", DateTime.Now );
                }
              }
            }
            else
            {
              // unknown or user values, leave recognizable as is
              result.Append( "%" + variable + "%" );
            }
          }
        }

        // Scanning continues after the closing percent sign; whatever follows the last pair is
        // appended as is.
        i = ( index + 1 );
        index = format.IndexOf( '%', i );
      }

      result.Append( format.Substring( i ) );

      return result.ToString();
    }

    /// <summary>
    /// Adds one repeating element that lays out every row of rowList; an empty list adds nothing.
    /// All expressions share one IndexForExpression, so during each repetition they all read the
    /// same row.
    /// </summary>
    internal void AddRowList( Xceed.Reporting.Paper.Group destGroup, IList rowList,
      RowLocation rowLocation, PropertyManager properties, bool shouldIndent )
    {
      if( rowList.Count == 0 )
        return;

      IndexForExpression indexForEx = new IndexForExpression( rowList.Count );

      // If there are row locations, where we can have a Detail(either in an embedded grid of groupby columns),
      bool hasRowsWithDetails = false;
      // Only body rows can carry detail grids, and the first row decides for the whole list, so
      // the list is assumed to contain DataRow objects with matching detail setups.
      if( rowLocation == RowLocation.Body )
        hasRowsWithDetails = ( ( (DataRow)rowList[ 0 ] ).DetailGrids.Count > 0 );

      if( hasRowsWithDetails )
      {
        // Every row has a ContentRow or DetailGrid element (so that we can only display it when not collapsed)
        Xceed.Reporting.Paper.Group rowsSequenceGroup = new VerticalGroup();
        rowsSequenceGroup.Spacing= 0f;
        // Each repetition is a vertical group whose elements (the row and its detail grids) come
        // from DetailGridCreatorExpression, which shares the group's visibility expression so
        // hidden rows drop their details as well.
        rowsSequenceGroup.VisibleExpression = new RowVisibleExpression( indexForEx, rowList, rowLocation, properties );
        rowsSequenceGroup.ElementsExpression = new DetailGridCreatorExpression( indexForEx, rowList, this, rowsSequenceGroup.VisibleExpression, properties );
        Xceed.Reporting.Paper.RepeatElement repeatElement = new Xceed.Reporting.Paper.RepeatElement( indexForEx, rowsSequenceGroup );
        repeatElement.Spacing = 0f;
        destGroup.Elements.Add( repeatElement );
      }
      else
      {
        // Plain rows use one ReportRow template whose content, repeat behavior, visibility,
        // borders and height limits are computed per index; only the borders use shouldIndent and
        // the row's visibility.
        ReportRow rowElement = new ReportRow( this );
        rowElement.ElementsExpression = new RowCreatorExpression( indexForEx, rowList, this, rowLocation, properties );
        rowElement.RepeatWithExpression = new RowRepeatWithExpression( indexForEx, rowList, rowLocation, properties, destGroup );
        rowElement.VisibleExpression = new RowVisibleExpression( indexForEx, rowList, rowLocation, properties );
        rowElement.BordersExpression = new RowBordersExpression( indexForEx, rowList, rowLocation, rowElement.VisibleExpression, properties, shouldIndent );
        rowElement.MaxHeightExpression = new RowMaxHeightExpression( indexForEx, rowList, rowLocation, properties );
        rowElement.MinHeightExpression = new RowMinHeightExpression( indexForEx, rowList, rowLocation, properties );

        Xceed.Reporting.Paper.RepeatElement repeatElement = new Xceed.Reporting.Paper.RepeatElement( indexForEx, rowElement );
        repeatElement.Spacing = 0f;
        destGroup.Elements.Add( repeatElement );
      }
    }

    /// <summary>
    /// Builds one repeating element with one entry per subgroup of gridGroup, reusing a single
    /// vertical template whose content, visibility, keep-together and borders are computed per
    /// index.
    /// </summary>
    internal Xceed.Reporting.Paper.RepeatElement CreateGroup( GroupBase gridGroup, PropertyManager properties )
    {
      ReadOnlyGroupList subGroups = gridGroup.Groups;

      IndexForExpression indexForEx = new IndexForExpression( subGroups.Count );

      Xceed.Reporting.Paper.Group groupHeaderRowsAndContent = new VerticalGroup();

      // Nested groups get the next level's properties; for a DetailGrid the grid itself is the
      // context, otherwise the group's parent grid.
      PropertyManager newProperties = properties.CreateNextGroupPropertyManager(
        ( gridGroup is DetailGrid ) ? (DetailGrid)gridGroup : gridGroup.ParentGrid );
      groupHeaderRowsAndContent.ElementsExpression = new GroupCreatorExpression( indexForEx, subGroups, this, newProperties );
      groupHeaderRowsAndContent.VisibleExpression = new GroupVisibleExp( indexForEx, subGroups, newProperties );
      groupHeaderRowsAndContent.KeepTogetherExpression = new GroupKeepTogetherExpression( indexForEx, subGroups, newProperties );
      groupHeaderRowsAndContent.BordersExpression = new GroupBordersExpression( indexForEx, subGroups, groupHeaderRowsAndContent.VisibleExpression, newProperties );
      groupHeaderRowsAndContent.Spacing = 0f;

      Xceed.Reporting.Paper.RepeatElement groupList = new Xceed.Reporting.Paper.RepeatElement( indexForEx );
      groupList.ElementExpression = new GroupListExpression( indexForEx, subGroups, groupHeaderRowsAndContent, newProperties );
      groupList.Spacing = 0f;

      return groupList;
    }

    /// <summary>
    /// Appends one vertical group to targetList holding, in order, the group's header rows, then
    /// either its subgroups or its sorted data rows, then its footer rows. Indentation applies only
    /// when gridGroup is a Group.
    /// </summary>
    internal void PopulateGroup( GroupBase gridGroup, Xceed.Reporting.Paper.ElementCollection targetList, PropertyManager properties )
    {
      int verticalSpacing = 0;

      Xceed.Reporting.Paper.Group rowElement = new VerticalGroup();

      targetList.Add( rowElement );

      bool shouldIndent = ( gridGroup is Group );

      rowElement.Spacing = verticalSpacing;

      if( gridGroup.HeaderRows.Count > 0 )
      {
        AddRowList( rowElement, gridGroup.HeaderRows, RowLocation.Header, properties, shouldIndent );
      }

      if( gridGroup.Groups.Count > 0 )
      {
        // Subgroups are shown unless Collapsed is set; the value is compared by reference with
        // PropertyManager.FalseValue, so only that exact object or null counts as not collapsed.
        object collapsed = properties.GetValue( RowLocation.Body, PropertyManager.Collapsed );

        if( ( collapsed == null ) || ( collapsed == PropertyManager.FalseValue ) )
        {
          Xceed.Reporting.Paper.RepeatElement groupElementsContainer = this.CreateGroup( gridGroup, properties );

          // The left margin comes from the body table when set, otherwise from
          // GroupReportStyleDefaults; a width of 0 or less adds no margin spacer.
          int marginWidth = GroupReportStyleDefaults.MarginWidth;
          if( properties.BodyRow.Contains( PropertyManager.MarginWidth ) )
          {
            marginWidth = (int)properties.BodyRow[ PropertyManager.MarginWidth ];
          }

          if( marginWidth > 0 )
          {
            Spacer spacer = new Spacer();
            spacer.Width = marginWidth;
            groupElementsContainer.Borders.Add( new LeftBorder( spacer, 0f ) );
          }

          rowElement.Elements.Add( groupElementsContainer );
        }
      }
      else
      {
        // A group with no subgroups lists its data rows in sorted order; a collapsed group with
        // subgroups shows neither subgroups nor data rows.
        this.AddRowList( rowElement, gridGroup.GetSortedDataRows( false ), RowLocation.Body, properties, shouldIndent );
      }

      if( gridGroup.FooterRows.Count > 0 )
      {
        AddRowList( rowElement, gridGroup.FooterRows, RowLocation.Footer, properties, shouldIndent );
      }
    }

    /// <summary>
    /// Adds the grid background image and then the background color as layers, using page
    /// background layers when given page borders and plain list entries otherwise. Image alignment
    /// and style fall back to GridReportStyleDefaults.
    /// </summary>
    internal static void ApplyGridBackground( IList borders, PropertyManager gridProperties )
    {
      object backgroundImage;
      backgroundImage = gridProperties.GetValue( RowLocation.Body, PropertyManager.BackgroundImage );

      Xceed.Reporting.Paper.PageBorderCollection pageBorders = borders as Xceed.Reporting.Paper.PageBorderCollection;

      if( backgroundImage != null )
      {
        System.Drawing.Image image = (System.Drawing.Image)backgroundImage;
        ContentAlignment imageAlignment = GridReportStyleDefaults.BackgroundImageAlignment;
        ImageStyle imageStyle = GridReportStyleDefaults.BackgroundImageStyle;

        backgroundImage = gridProperties.GetValue( RowLocation.Body, PropertyManager.BackgroundImageAlignment );
        if( backgroundImage != null )
        {
          imageAlignment = (ContentAlignment)backgroundImage;
        }

        backgroundImage = gridProperties.GetValue( RowLocation.Body, PropertyManager.BackgroundImageStyle );
        if( backgroundImage != null )
        {
          imageStyle = (ImageStyle)backgroundImage;
        }

        // A max height of -1 leaves the image uncapped, because CreateImageLayer applies only
        // positive limits.
        Xceed.Reporting.Paper.Layer imageBackgroundLayer = CreateImageLayer( image, imageStyle, imageAlignment, -1, false );

        if( pageBorders != null )
        {
          pageBorders.AddBackgroundLayer( imageBackgroundLayer );
        }
        else
        {
          borders.Add( imageBackgroundLayer );
        }
      }

      object backColorObj = gridProperties.GetValue( RowLocation.Body, PropertyManager.BackColor );

      if( backColorObj != null )
      {
        Xceed.Reporting.Paper.Layer layer = new Xceed.Reporting.Paper.Layer( new Xceed.Reporting.Paper.Fill( (Color)backColorObj ) );

        if( pageBorders != null )
        {
          pageBorders.AddBackgroundLayer( layer );
        }
        else
        {
          borders.Add( layer );
        }
      }

      // Removes the non-ambient body properties once the layers exist, so later users of this
      // PropertyManager work without them.
      gridProperties.RemoveNonAmbientProperties( RowLocation.Body );
    }

    /// <summary>
    /// Wraps an image in a layer sized by the style: Stretched flexes and may keep its aspect
    /// ratio, Tiled flexes and repeats from the given alignment, NotTiled stays fixed at that
    /// alignment. A max height is applied only when above zero.
    /// </summary>
    internal static Xceed.Reporting.Paper.Layer CreateImageLayer( System.Drawing.Image image,
      ImageStyle imageStyle, ContentAlignment imageAlignment, int maxHeight, bool preserveAspectRatio )
    {
      Xceed.Reporting.Paper.Image graphicsImage = new Xceed.Reporting.Paper.Image( image );

      switch( imageStyle )
      {
        case ImageStyle.Stretched:
          {
            graphicsImage.Sizing = ImageSizing.Flexible;
            if( maxHeight > 0 )
            {
              graphicsImage.MaxHeight = maxHeight;
            }
            graphicsImage.PreserveAspectRatio = preserveAspectRatio;
            break;
          }
        case ImageStyle.Tiled:
          {
            graphicsImage.Sizing = ImageSizing.Flexible;
            if( maxHeight > 0 )
            {
              graphicsImage.MaxHeight = maxHeight;
            }
            graphicsImage.AutoOffset = imageAlignment;
            graphicsImage.WrapMode = System.Drawing.Drawing2D.WrapMode.Tile;
            break;
          }
        case ImageStyle.NotTiled:
          {
            graphicsImage.Sizing = ImageSizing.Fixed;
            if( maxHeight > 0 )
            {
              graphicsImage.MaxHeight = maxHeight;
            }
            graphicsImage.AutoOffset = imageAlignment;
            break;
          }
      }

      graphicsImage.Weight = 0;//Layer elements must have a weight of 0 otherwise they cause unwanted layout behaviours.

      return new Xceed.Reporting.Paper.Layer( graphicsImage, true ); //Since layer 'CustomLayoutHandling' was set to true, element should behave as a none layer element regarding clipping and seperate page / other page content spanning
    }

    /// <summary>
    /// Widths and heights use the same factor, e.g. 12 pixels become 12 × 1.0416666 ≈ 12.5.
    /// </summary>
    internal static float ConvertWidth( int widthInPixel )
    {
      return widthInPixel * s_pixelToInchFactor;
    }

    internal static float ConvertHeight( int heightInPixel )
    {
      return heightInPixel * s_pixelToInchFactor;
    }

    /// <summary>
    /// Resetting the value to 0 makes the next ReportRowProgression call choose its counting mode
    /// again and report as a status change. The form reference is dropped so a new form is created
    /// when requested.
    /// </summary>
    private void ResetReportProgression()
    {
      m_reportProgressionValue = 0;
      m_currentStatus = GenerateReportStatus.Preparing;
      m_progressionValueType = ProgressionValueType.PageNumber;
      m_progressionForm = null;
    }

    private void ResetProgressionForm()
    {
      if( m_progressionForm != null )
      {
        m_progressionForm.Close();
        m_progressionForm = null;
      }
    }

    /// <summary>
    /// Runs at the end of a print or export job to close and forget the progress form.
    /// </summary>
    private void Document_EndPrint( object sender, PrintEventArgs e )
    {
      ResetProgressionForm();

    }

    /// <summary>
    /// The sender is the group list built in CreateReport, whose ElementExpression is a
    /// GroupListExpression.
    /// </summary>
    private void groupListCreator_CreatingElementRenderer( object sender, Xceed.Reporting.Paper.ElementRendererEventArgs eventArgs )
    {
      Xceed.Reporting.Paper.RepeatElement groupList = sender as Xceed.Reporting.Paper.RepeatElement;
      GroupListExpression groupListExpression = groupList.ElementExpression as GroupListExpression;
      groupListExpression.Reset();
    }

    /// <summary>
    /// Shared multiplier used by ConvertWidth and ConvertHeight.
    /// </summary>
    static private float s_pixelToInchFactor = 1.0416666f;

    // default font to be used in headers and footers
    static internal readonly Font DefaultFont = new Font( "Times New Roman", 9.0f );

    // used by PropertyManager to create PropertyTables
    // or to get default values when no GridReportStyle
    // has been defined or when PropertyTable is empty
    static internal readonly GroupReportStyle GroupReportStyleDefaults = new GroupReportStyle();
    /// <summary>
    /// Default row and grid styles serve as fallbacks, e.g. ApplyGridBackground reads image
    /// alignment and style from the grid defaults.
    /// </summary>
    static internal readonly RowReportStyle RowReportStyleDefaults = new RowReportStyle();
    static internal readonly GridReportStyle GridReportStyleDefaults = new GridReportStyle();

    private ReportStyleSheet m_reportStyleSheet;
    /// <summary>
    /// When true, OnGenerateReportProgression creates and drives a progress form; each entry point
    /// sets it and clears it again afterwards.
    /// </summary>
    private bool m_showProgressionDialog = false;
    private GridControl m_gridControl;
    /// <summary>
    /// In row-counting mode, an event is raised on every 25th row in addition to each status
    /// change.
    /// </summary>
    private const int RowProgressionIncrement = 25;
    /// <summary>
    /// Holds the last reported page number or the running row count, depending on
    /// m_progressionValueType; 0 means no report has been made in this run yet.
    /// </summary>
    private int m_reportProgressionValue;
    private GenerateReportStatus m_currentStatus;
    private ProgressionValueType m_progressionValueType = ProgressionValueType.PageNumber;
    private GenerateReportProgressionForm m_progressionForm;
    /// <summary>
    /// True only while Export runs, so that Printing is reported as Exporting.
    /// </summary>
    private bool m_exporting = false;
  }
}
