using System;
using System.Drawing;
using System.Windows.Forms;

namespace Xceed.Utils.Windows
{
  /// <summary>
  /// XceedToolTip class
  /// </summary>
  internal class XceedToolTip : Xceed.Utils.Windows.FloatingWindow
  {
    private bool m_autoLocation = true;
    private string m_toolTipText = String.Empty;
    private int m_verticalMargin = 0;
    private const int Margin = 2;

    /// <summary>
    /// Creates a new instance of XceedToolTip class
    /// </summary>
    /// <param name="owner"> Parent form of the tooltip.</param>
    public XceedToolTip( Form owner )
      : base( owner )
    {
      this.BackColor = SystemColors.Info;
      this.ForeColor = SystemColors.InfoText;
    }

    /// <summary>
    /// Creates a new instance of XceedToolTip class
    /// </summary>
    /// <param name="verticalMargin">Vertical margin of the tool tip.</param>
    /// <param name="owner"> Parent form of the tooltip.</param>
    public XceedToolTip( int verticalMargin, Form owner )
      : this( owner )
    {
      m_verticalMargin = verticalMargin;
    }
    #region AutoLocation Property

    /// <summary>
    /// Gets/sets whether the tool tip replaces are location.
    /// </summary>
    public bool AutoLocation
    {
      get
      {
        return m_autoLocation;
      }
      set
      {
        m_autoLocation = value;
      }
    }

    #endregion

    #region Public methods
    /// <summary>
    /// Sets the tool tip text.
    /// </summary>
    /// <param name="toolTip"></param>
    public void SetToolTip( string toolTip )
    {
      // Null or empty text hides the window and resets the stored text. The next non-empty text
      // then counts as a change and is measured again.
      if( toolTip == null || toolTip == String.Empty )
      {
        HideWindow();
        m_toolTipText = String.Empty;
        return;
      }

      // The same text skips measuring and placing, so the tooltip does not follow the mouse while
      // its text is unchanged.
      if( toolTip != m_toolTipText )
      {
        m_toolTipText = toolTip;

        using( Graphics g = this.CreateGraphics() )
        {
          SizeF textSize = g.MeasureString( m_toolTipText, this.Font );
          // The size is the measured text plus Margin on each side. For example, 40.4 x 13 becomes
          // 44 x 17 after Convert.ToInt32 rounding.
          this.Width = Convert.ToInt32( textSize.Width ) + ( 2 * Margin );
          this.Height = Convert.ToInt32( textSize.Height ) + ( 2 * Margin );

          if( m_autoLocation == true )
          {
            // The window is centered horizontally on the cursor, and vertical margin pixels below
            // it.
            this.Top = Control.MousePosition.Y + m_verticalMargin;
            this.Left = Control.MousePosition.X - this.Width / 2;
          }

          // The screen is picked from the window's current location. Later steps clamp the window
          // inside that screen's working area.
          Rectangle screenBounds = Screen.FromPoint( this.Location ).WorkingArea;

          if( this.Right > screenBounds.Right )
            this.Left = screenBounds.Right - this.Width;

          if( this.Left < screenBounds.Left )
            this.Left = screenBounds.Left;

          // On overflow past the bottom, the window flips above the cursor. This uses the mouse
          // position even when AutoLocation is false.
          if( this.Bottom > screenBounds.Bottom )
            this.Top = Control.MousePosition.Y - this.Height - m_verticalMargin;

          // This clamp runs last, so on overflow the top edge stays on screen.
          if( this.Top < screenBounds.Top )
            this.Top = screenBounds.Top;
        }

        if( this.Visible == false )
          this.ShowWindow();

        this.Invalidate();
      }
    }
    #endregion

    #region Override Methods

    /// <summary>
    /// Event called when Paint is called.
    /// </summary>
    /// <param name="e">Event arguments.</param>
    protected override void OnPaint( PaintEventArgs e )
    {
      base.OnPaint( e );
      Rectangle rect = this.ClientRectangle;
      // Shrinking by one keeps the frame's right and bottom lines inside the client area.
      rect.Width -= 1;
      rect.Height -= 1;
      e.Graphics.DrawRectangle( SystemPens.WindowFrame, rect );
      e.Graphics.DrawString( m_toolTipText,
                                this.Font,
                                 SystemBrushes.FromSystemColor( SystemColors.InfoText ),
                                 Margin,
                                 Margin );
    }

    #endregion
  }
}
