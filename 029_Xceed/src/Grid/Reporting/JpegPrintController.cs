/*
 * A print controller that saves each printed page as a numbered JPEG file instead of sending it to
 * a printer. OnStartPage gives the print document a Graphics that records into an in-memory
 * metafile the size of the page. OnEndPage plays that metafile back onto a bitmap scaled by the
 * resolution factor, saves the bitmap, and releases the metafile and its Graphics. OnStartPrint
 * disposes any metafile or Graphics still held from an earlier page.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;

namespace Xceed.Grid.Reporting
{
  internal class JpegPrintController : PrintController
  {
    #region Constructors

    public JpegPrintController( string fileName, int resolution )
    {
      if( fileName == null )
        throw new ArgumentNullException( "fileName" );

      if( fileName.Length == 0 )
        throw new ArgumentException( "The file name cannot be empty.", "fileName" );

      // The resolution is an integer scale factor from 1 to 3, multiplying both the pixel size and
      // the DPI of each saved page.
      if( resolution < 1 || resolution > 3 )
        throw new ArgumentException( "The resolution must be between 1 and 3.", "resolution" );

      // For "C:\out\report.jpg" this stores "C:\out\report" and ".jpg", so that a page number can
      // be inserted between them later.
      m_fileNameWithoutExtension = Path.Combine( Path.GetDirectoryName( fileName ), Path.GetFileNameWithoutExtension( fileName ) );
      m_fileExtension = Path.GetExtension( fileName );

      if( m_fileExtension.Length > 0 && !m_fileExtension.StartsWith( "." ) )
        m_fileExtension = "." + m_fileExtension;

      m_resolution = resolution;
    }

    #endregion

    #region PrintController Overrides

    public override void OnStartPrint( PrintDocument document, PrintEventArgs e )
    {
      if( m_currentGraphics != null)
      {
        m_currentGraphics.Dispose();
        m_currentGraphics = null;
      }
 
      if( m_currentMetafile != null)
      {
        m_currentMetafile.Dispose();
        m_currentMetafile = null;
      }

      base.OnStartPrint(document, e);
    }

    public override Graphics OnStartPage( PrintDocument document, PrintPageEventArgs e )
    {
      // The 1x1 bitmap only provides a device context to use as the metafile's reference device,
      // and that context is released before returning.
      using( var bitmap = new Bitmap( 1, 1 ) )
      {
        using( var internalGraphics = Graphics.FromImage( bitmap ) )
        {
          IntPtr hdc = internalGraphics.GetHdc();

          try
          {
            m_currentMetafile = new Metafile( hdc, e.PageBounds, MetafileFrameUnit.Pixel,
              EmfType.EmfPlusOnly );

            m_currentGraphics = Graphics.FromImage( m_currentMetafile );
            // The page is filled with white first, so areas the document leaves blank are not
            // transparent when the image is flattened to JPEG.
            m_currentGraphics.FillRectangle( Brushes.White, e.PageBounds );
          }
          finally
          {
            internalGraphics.ReleaseHdc( hdc );
          }
        }
      }

      return m_currentGraphics;
    }

    public override void OnEndPage( PrintDocument document, PrintPageEventArgs e )
    {
      if( m_currentGraphics != null )
      {
        m_currentGraphics.Dispose();
        m_currentGraphics = null;
      }

      if( m_currentMetafile != null )
      {
        // For an 850x1100 page at resolution 2, the bitmap is 1700x2200 pixels tagged at 200 DPI,
        // and the metafile is stretched to fill it.
        Bitmap bitmap = new Bitmap( e.PageBounds.Width * m_resolution, e.PageBounds.Height * m_resolution );
        bitmap.SetResolution( 100 * m_resolution, 100 * m_resolution );

        Graphics currentGraphics = Graphics.FromImage( bitmap );

        try
        {
          currentGraphics.DrawImage( m_currentMetafile, new Rectangle(
            Point.Empty, bitmap.Size ) );
        }
        finally
        {
          if( currentGraphics != null )
            currentGraphics.Dispose();
        }
        m_currentMetafile.Dispose();
        m_currentMetafile = null;

        // The counter is pre-incremented, so the first page becomes "C:\out\report_001.jpg", then
        // "_002", and so on; past 999 the number simply gets wider.
        string fileName = string.Format( "{0}_{1:000}{2}",
          m_fileNameWithoutExtension, ++m_currentPage, m_fileExtension );

        bitmap.Save( fileName, ImageFormat.Jpeg );
        bitmap.Dispose();
      }

      base.OnEndPage(document, e);
    }
    #endregion

    #region Fields

    private Image m_currentMetafile;
    private Graphics m_currentGraphics;

    private string m_fileNameWithoutExtension;
    private string m_fileExtension;
    private int m_resolution;

    private int m_currentPage;

    #endregion
  }
}
