/*
 * Holds the settings of a header or footer section: three positioned elements, background color
 * and image, top and bottom border lines, font, foreground color, a format provider and height
 * limits. Nested objects are created lazily by their public getters, while the Is...Defined
 * properties and Reset methods report and clear whether one exists. Parallel Xml-prefixed
 * properties carry the values for XmlSerializer and return null for unset values so they are left
 * out. Each scalar setter ignores an equal value and otherwise raises a matching ...Changed event;
 * the Reset methods write fields directly and raise none. MinHeight and MaxHeight adjust each
 * other to stay consistent, and the ICustomTypeDescriptor members hand queries to TypeDescriptor,
 * wrapping each property descriptor in an EndUserPropertyDescriptor.
 */
using System;
using System.IO;
using System.Xml.Serialization;
using Xceed.Grid;
using Xceed.Utils.XmlSerialization;
using System.Drawing.Design;
using System.ComponentModel;
using Xceed.Grid.Reporting.Design;

namespace Xceed.Grid.Reporting
{
  /// <summary>
  /// Implementing ICustomTypeDescriptor makes TypeDescriptor-based tools, such as a property grid,
  /// ask this object for its properties, so they receive the wrapped descriptors built by the
  /// GetProperties methods at the end of the class.
  /// </summary>
  public class HeaderFooter : ICustomTypeDescriptor
  {
    /// <summary>
    /// Leaves all three elements null, so every Is...ElementDefined is false until an element is
    /// read or assigned; XmlSerializer also needs a public parameterless constructor to rebuild
    /// instances.
    /// </summary>
    public HeaderFooter()
    {
    }

    /// <summary>
    /// Stores the given elements by reference; a null argument is allowed and simply leaves that
    /// position undefined, so its getter later creates a fresh default element.
    /// </summary>
    public HeaderFooter( HeaderFooterElement leftElement, HeaderFooterElement centerElement, HeaderFooterElement rightElement )
    {
      m_left = leftElement;
      m_center = centerElement;
      m_right = rightElement;
    }

    [DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
    [Category( "Appearance" )]
    [Description( "The left element of the header or footer section." )]
    [EndUserBrowsable( false )]
    [TypeConverter( "Xceed.Grid.Design.BlankExpandableObjectConverter,Xceed.Grid.Design,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6" )]
    [XmlIgnore]
    public HeaderFooterElement LeftElement
    {
      // Reading this getter has a side effect: the first read creates a default element, and from
      // then on IsLeftElementDefined is true. Designer Content serialization reads it, which is
      // enough to create it.
      get
      {
        if( m_left == null )
        {
          m_left = new HeaderFooterElement();
        }

        return m_left;
      }
    }

    [Browsable( false )]
    public bool IsLeftElementDefined
    {
      get
      {
        // Checks the field rather than the getter, so asking never creates the element; this is
        // how callers tell a never-touched position from one that exists.
        return ( m_left != null );
      }
    }

    /// <summary>
    /// After a reset the next read of LeftElement creates a new default element; any code still
    /// holding the old reference keeps editing an object this instance no longer uses.
    /// </summary>
    public void ResetLeftElement()
    {
      m_left = null;
    }

    /// <summary>
    /// Serialization twin of LeftElement, which is get-only and marked XmlIgnore, so XmlSerializer
    /// reads and writes the left element only through this property.
    /// </summary>
    [Browsable( false )]
    [XmlElement( "LeftElement" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public HeaderFooterElement XmlLeftElement
    {
      get
      {
        // Returning null instead of calling LeftElement keeps serialization from creating an
        // element as a side effect, and XmlSerializer omits a null element that is not marked
        // nullable.
        if( !IsLeftElementDefined )
          return null;

        return LeftElement;
      }
      set
      {
        // Assigned straight to the field, so a deserialized null leaves the position undefined
        // rather than creating an element.
        m_left = value;
      }
    }

    [XmlIgnore]
    [Category( "Appearance" )]
    [Description( "The center element of the header or footer section." )]
    [EndUserBrowsable( false )]
    [TypeConverter( "Xceed.Grid.Design.BlankExpandableObjectConverter,Xceed.Grid.Design,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
    public HeaderFooterElement CenterElement
    {
      // Same lazy pattern as LeftElement: the first read creates and keeps a default element.
      get
      {
        if( m_center == null )
        {
          m_center = new HeaderFooterElement();
        }

        return m_center;
      }
    }

    [Browsable( false )]
    public bool IsCenterElementDefined
    {
      get
      {
        return ( m_center != null );
      }
    }

    public void ResetCenterElement()
    {
      m_center = null;
    }

    [XmlElement( "CenterElement" )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [Browsable( false )]
    public HeaderFooterElement XmlCenterElement
    {
      get
      {
        // As with the left element, an undefined center element is written as nothing and is not
        // created by serializing.
        if( !IsCenterElementDefined )
          return null;

        return CenterElement;
      }
      set
      {
        m_center = value;
      }
    }

    [DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
    [Category( "Appearance" )]
    [EndUserBrowsable( false )]
    [TypeConverter( "Xceed.Grid.Design.BlankExpandableObjectConverter,Xceed.Grid.Design,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6" )]
    [Description( "The right element of the header or footer section." )]
    [XmlIgnore]
    public HeaderFooterElement RightElement
    {
      // Same lazy pattern as LeftElement: the first read creates and keeps a default element.
      get
      {
        if( m_right == null )
        {
          m_right = new HeaderFooterElement();
        }

        return m_right;
      }
    }

    [Browsable( false )]
    public bool IsRightElementDefined
    {
      get
      {
        return ( m_right != null );
      }
    }

    public void ResetRightElement()
    {
      m_right = null;
    }

    [Browsable( false )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [XmlElement( "RightElement" )]
    public HeaderFooterElement XmlRightElement
    {
      get
      {
        // As with the left element, an undefined right element is written as nothing and is not
        // created by serializing.
        if( !IsRightElementDefined )
          return null;

        return RightElement;
      }
      set
      {
        m_right = value;
      }
    }
    /// <summary>
    /// Color.Empty is used as the unset marker for this color; ShouldSerializeBackColor and
    /// ResetBackColor both rely on it.
    /// </summary>
    [XmlIgnore]
    [Description( "The background color of the header or footer section." )]
    [EndUserDisplayName( "Background Color" )]
    [Localizable( true )]
    [CategoryAttribute( "Appearance" )]
    public System.Drawing.Color BackColor
    {
      get
      {
        return m_backColor;
      }
      set
      {
        // The equality guard keeps BackColorChanged from firing when the same color is assigned
        // again.
        if( m_backColor == value )
          return;

        m_backColor = value;
        OnBackColorChanged( System.EventArgs.Empty );
      }
    }
    /// <summary>
    /// Writes the field directly, so BackColorChanged is not raised when the color is cleared.
    /// </summary>
    public void ResetBackColor()
    {
      m_backColor = System.Drawing.Color.Empty;
    }
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeBackColor()
    {
      // Any non-Empty color counts as set, including a fully transparent color.
      return ( m_backColor != System.Drawing.Color.Empty );
    }
    [Description( "Raised when the value of the BackColor property is changed" )]
    [Category( "Property Changed" )]
    public event System.EventHandler BackColorChanged;

    protected virtual void OnBackColorChanged( System.EventArgs e )
    {
      if( BackColorChanged != null )
      {
        BackColorChanged( this, e );
      }
    }
    /// <summary>
    /// The getter always returns a wrapper, even for Color.Empty; XmlSerializer honors
    /// ShouldSerializeXmlBackColor, which decides whether the element is written.
    /// </summary>
    [XmlElement( "BackColor" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [Browsable( false )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public XmlColor XmlBackColor
    {
      get
      {
        return new XmlColor( this.BackColor );
      }
      set
      {
        // Goes through BackColor rather than the field, so deserialization raises BackColorChanged
        // when the value differs.
        this.BackColor = value.ToColor();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlBackColor()
    {
      return this.ShouldSerializeBackColor();
    }
    [DefaultValue( null )]
    [Category( "Appearance" )]
    [EndUserDisplayName( "Background Image" )]
    [XmlIgnore]
    [Localizable( true )]
    [Description( "The background image of the header or footer section." )]
    public System.Drawing.Image BackgroundImage
    {
      get
      {
        return m_backgroundImage;
      }
      // Image does not overload ==, so this compares references: assigning the same Image object
      // again raises no event, while an equal copy passes the guard.
      set
      {
        if( m_backgroundImage == value )
          return;

        // A null image skips validation and just clears the background image, raising the change
        // event if one was set.
        if( value != null )
        {
          try
          {
            // Trial save of the image in its own RawFormat into a throwaway memory stream; the
            // bytes are discarded, so this is only a check that the image can be encoded.
            using( MemoryStream stream = new MemoryStream() )
            {
              value.Save( stream, value.RawFormat );
            }
          }
          catch
          {
            // Any failure of the trial save is reported as an ArgumentException, and since this
            // happens before the assignment, the field keeps its old image and no event is raised.
            throw new ArgumentException( "BackgroundImage", "The image provided to BackgroundImage is not valid." );
          }
        }

        m_backgroundImage = value;
        OnBackgroundImageChanged( System.EventArgs.Empty );
      }
    }
    /// <summary>
    /// Only drops the reference without raising BackgroundImageChanged; the Image object itself is
    /// left as it is.
    /// </summary>
    public void ResetBackgroundImage()
    {
      m_backgroundImage = null;
    }
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeBackgroundImage()
    {
      return ( m_backgroundImage != null );
    }
    [Category( "Property Changed" )]
    [Description( "Raised when the value of the BackgroundImage property is changed" )]
    public event System.EventHandler BackgroundImageChanged;

    protected virtual void OnBackgroundImageChanged( System.EventArgs e )
    {
      if( BackgroundImageChanged != null )
      {
        BackgroundImageChanged( this, e );
      }
    }
    /// <summary>
    /// Marked IsNullable, so a null would be written as an explicit nil element;
    /// ShouldSerializeXmlBackgroundImage returns false exactly when the image is null, so in
    /// practice nothing is written then.
    /// </summary>
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    [XmlElement( "BackgroundImage", IsNullable = true )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    public XmlImage XmlBackgroundImage
    {
      get
      {
        if( this.BackgroundImage == null )
          return null;

        return new XmlImage( this.BackgroundImage );
      }
      set
      {
        // Null is mapped to null without calling ToImage; a non-null value goes through
        // BackgroundImage, so deserialized images are validated and raise the change event too.
        this.BackgroundImage = ( value == null ) ? null : value.ToImage();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlBackgroundImage()
    {
      return this.ShouldSerializeBackgroundImage();
    }
    [DefaultValue( typeof( System.Drawing.ContentAlignment ), "MiddleCenter" )]
    [EndUserDisplayName( "Background Image Alignment" )]
    [Category( "Appearance" )]
    [Localizable( true )]
    [Description( "The alignment of the header or footer section's background image." )]
    public System.Drawing.ContentAlignment BackgroundImageAlignment
    {
      // The field starts at MiddleCenter, matching the DefaultValue attribute, so designers treat
      // that value as not changed.
      get
      {
        return m_backgroundImageAlignment;
      }
      set
      {
        if( m_backgroundImageAlignment == value )
          return;

        m_backgroundImageAlignment = value;
        OnBackgroundImageAlignmentChanged( System.EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the BackgroundImageAlignment property is changed" )]
    public event System.EventHandler BackgroundImageAlignmentChanged;

    protected virtual void OnBackgroundImageAlignmentChanged( System.EventArgs e )
    {
      if( BackgroundImageAlignmentChanged != null )
      {
        BackgroundImageAlignmentChanged( this, e );
      }
    }
    [DefaultValue( typeof( ImageStyle ), "Stretch" )]
    [EndUserDisplayName( "Background Image Style" )]
    [Description( "The style of the header or footer section's background image." )]
    [Category( "Appearance" )]
    [Localizable( true )]
    public ImageStyle BackgroundImageStyle
    {
      // The field starts at Stretch, matching the DefaultValue attribute.
      get
      {
        return m_backgroundImageStyle;
      }
      set
      {
        if( m_backgroundImageStyle == value )
          return;

        m_backgroundImageStyle = value;
        OnBackgroundImageStyleChanged( System.EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the BackgroundImageStyle property is changed" )]
    public event System.EventHandler BackgroundImageStyleChanged;

    protected virtual void OnBackgroundImageStyleChanged( System.EventArgs e )
    {
      if( BackgroundImageStyleChanged != null )
      {
        BackgroundImageStyleChanged( this, e );
      }
    }

    [Description( "The report style of the header or footer's top border." )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
    [EndUserDisplayName( "Line Above" )]
    [XmlIgnore]
    [Category( "Appearance" )]
    [TypeConverter( typeof( Xceed.Grid.Reporting.Design.ReportLineConverter ) )]
    public ReportLine TopBorder
    {
      // Like the elements, the first read creates a ReportLine, so merely inspecting TopBorder
      // makes IsTopBorderDefined true.
      get
      {
        if( m_topBorder == null )
        {
          m_topBorder = new ReportLine();
        }

        return m_topBorder;
      }
    }
    [Browsable( false )]
    public bool IsTopBorderDefined
    {
      get
      {
        return ( m_topBorder != null );
      }
    }

    public void ResetTopBorder()
    {
      m_topBorder = null;
    }

    /// <summary>
    /// A border is worth writing only if it exists and at least one of its dash style, color or
    /// thickness is defined; for example, a ReportLine created just by reading TopBorder, with none
    /// of the three set, returns false and is left out.
    /// </summary>
    private bool ShouldSerializeTopBorder()
    {
      if( !IsTopBorderDefined )
        return false;

      ReportLine reportLine = TopBorder;

      return reportLine.IsDashStyleDefined || reportLine.IsForeColorDefined || reportLine.IsThicknessDefined;
    }

    [XmlElement( "TopBorder" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public ReportLine XmlTopBorder
    {
      get
      {
        // Returning null when nothing is defined keeps an empty, lazily created border out of the
        // XML.
        if( !ShouldSerializeTopBorder() )
          return null;

        return TopBorder;
      }
      set
      {
        // A null assignment resets the border to undefined instead of storing null through other
        // means, so the getter will recreate a default line later.
        if( value == null )
        {
          ResetTopBorder();
          return;
        }

        m_topBorder = value;
      }
    }
    [Description( "The report style of the header or footer's bottom border." )]
    [TypeConverter( typeof( Xceed.Grid.Reporting.Design.ReportLineConverter ) )]
    [Category( "Appearance" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
    [EndUserDisplayName( "Line Below" )]
    [XmlIgnore]
    public ReportLine BottomBorder
    {
      // Same lazy creation as TopBorder.
      get
      {
        if( m_bottomBorder == null )
        {
          m_bottomBorder = new ReportLine();
        }

        return m_bottomBorder;
      }
    }
    [Browsable( false )]
    public bool IsBottomBorderDefined
    {
      get
      {
        return ( m_bottomBorder != null );
      }
    }

    public void ResetBottomBorder()
    {
      m_bottomBorder = null;
    }

    /// <summary>
    /// Same rule as ShouldSerializeTopBorder: only an existing bottom line with a defined dash
    /// style, color or thickness is serialized.
    /// </summary>
    private bool ShouldSerializeBottomBorder()
    {
      if( !IsBottomBorderDefined )
        return false;

      ReportLine l = BottomBorder;

      return l.IsDashStyleDefined || l.IsForeColorDefined || l.IsThicknessDefined;
    }

    [XmlElement( "BottomBorder" )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    public ReportLine XmlBottomBorder
    {
      get
      {
        if( !ShouldSerializeBottomBorder() )
          return null;

        return BottomBorder;
      }
      set
      {
        // A null assignment resets the bottom border, leaving it undefined.
        if( value == null )
        {
          ResetBottomBorder();
          return;
        }

        m_bottomBorder = value;
      }
    }
    [Category( "Appearance" )]
    [Localizable( true )]
    [Description( "The header or footer section's font." )]
    [XmlIgnore]
    [DefaultValue( null )]
    [EndUserBrowsable( false )]
    public System.Drawing.Font Font
    {
      // Null means no font has been set for this section; ShouldSerializeFont and XmlFont treat
      // null as unset.
      get
      {
        return m_font;
      }
      set
      {
        if( m_font == value )
          return;

        m_font = value;
        OnFontChanged( System.EventArgs.Empty );
      }
    }


    public void ResetFont()
    {
      // Clears the font without raising FontChanged.
      m_font = null;
    }
    [Browsable( false )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public bool ShouldSerializeFont()
    {
      return ( m_font != null );
    }
    [Description( "Raised when the value of the Font property is changed" )]
    [Category( "Property Changed" )]
    public event System.EventHandler FontChanged;

    protected virtual void OnFontChanged( System.EventArgs e )
    {
      if( FontChanged != null )
      {
        FontChanged( this, e );
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [XmlElement( "Font", IsNullable = true )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [Browsable( false )]
    public XmlFont XmlFont
    {
      get
      {
        // A null font yields no wrapper, and ShouldSerializeXmlFont also returns false then, so no
        // Font element is written.
        if( this.Font == null )
          return null;

        return new XmlFont( this.Font );
      }
      set
      {
        // Null maps to null; a non-null value is converted and assigned through Font, so
        // FontChanged fires if the font differs.
        this.Font = ( value == null ) ? null : value.ToFont();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlFont()
    {
      return this.ShouldSerializeFont();
    }
    [EndUserBrowsable( false )]
    [XmlIgnore]
    [Description( "The foreground color of the header or footer section." )]
    [Category( "Appearance" )]
    [Localizable( true )]
    public System.Drawing.Color ForeColor
    {
      // Color.Empty is the unset marker here as well, as with BackColor.
      get
      {
        return m_foreColor;
      }
      set
      {
        if( m_foreColor == value )
          return;

        m_foreColor = value;
        OnForeColorChanged( System.EventArgs.Empty );
      }
    }
    public void ResetForeColor()
    {
      // Clears the color without raising ForeColorChanged.
      m_foreColor = System.Drawing.Color.Empty;
    }
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeForeColor()
    {
      return ( m_foreColor != System.Drawing.Color.Empty );
    }
    [Description( "Raised when the value of the ForeColor property is changed" )]
    [Category( "Property Changed" )]
    public event System.EventHandler ForeColorChanged;

    protected virtual void OnForeColorChanged( System.EventArgs e )
    {
      if( ForeColorChanged != null )
      {
        ForeColorChanged( this, e );
      }
    }
    [Browsable( false )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [XmlElement( "ForeColor" )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    public XmlColor XmlForeColor
    {
      get
      {
        // Like XmlBackColor, this always returns a wrapper; ShouldSerializeXmlForeColor decides
        // whether it is written.
        return new XmlColor( this.ForeColor );
      }
      set
      {
        // Assigned through ForeColor so deserialization raises ForeColorChanged on a real change.
        this.ForeColor = value.ToColor();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlForeColor()
    {
      return this.ShouldSerializeForeColor();
    }
    /// <summary>
    /// Hidden from the designer and ignored by XmlSerializer, with no Reset or ShouldSerialize
    /// method, so a format provider exists only at run time and is never saved.
    /// </summary>
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [XmlIgnore]
    [Browsable( false )]
    [DefaultValue( null )]
    public IFormatProvider FormatProvider
    {
      get
      {
        return m_formatProvider;
      }
      set
      {
        if( m_formatProvider == value )
          return;

        m_formatProvider = value;
        OnFormatProviderChanged( System.EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the FormatProvider property is changed." )]
    public event System.EventHandler FormatProviderChanged;

    protected virtual void OnFormatProviderChanged( System.EventArgs e )
    {
      if( FormatProviderChanged != null )
      {
        FormatProviderChanged( this, e );
      }
    }

    [EndUserDisplayName( "Preserve Image Aspect Ratio" )]
    [DefaultValue( true )]
    [Editor( "Xceed.Grid.Reporting.Design.UnitValueEditor, Xceed.Grid,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6", typeof( UITypeEditor ) )]
    [Category( "Appearance" )]
    [Description( "Indicates if the aspect ratio of the background image should be preserved." )]
    [Localizable( true )]
    public bool PreserveImageAspectRatio
    {
      // Defaults to true in both the field and the DefaultValue attribute.
      get
      {
        return m_preserveImageAspectRatio;
      }
      set
      {
        if( m_preserveImageAspectRatio == value )
          return;

        m_preserveImageAspectRatio = value;
        OnPreserveImageAspectRatioChanged( System.EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the PreserveImageAspectRatio property is changed." )]
    [Category( "Property Changed" )]
    public event System.EventHandler PreserveImageAspectRatioChanged;

    protected virtual void OnPreserveImageAspectRatioChanged( System.EventArgs e )
    {
      if( PreserveImageAspectRatioChanged != null )
      {
        PreserveImageAspectRatioChanged( this, e );
      }
    }
    [Category( "Appearance" )]
    [Description( "The minimum height of the header or footer section, in hundredths of an inch." )]
    [DefaultValue( 0 )]
    [Localizable( true )]
    [Editor( "Xceed.Grid.Reporting.Design.UnitValueEditor, Xceed.Grid,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6", typeof( UITypeEditor ) )]
    [EndUserDisplayName( "Minimum Allowed Height" )]
    public int MinHeight
    {
      // The height is an integer in hundredths of an inch, at least 0.
      get
      {
        return m_minHeight;
      }
      set
      {
        if( m_minHeight == value )
          return;

        // Negative values are rejected before any field changes, so a failed assignment leaves
        // both limits untouched.
        if( value < 0 )
          throw new ArgumentOutOfRangeException( "MinHeight", value, "MinHeight must be greater than or equal to zero." );

        m_minHeight = value;

        // A MaxHeight of -1 means no maximum and places no limit on MinHeight. Example: with
        // MinHeight 0 and MaxHeight 50, setting MinHeight to 80 raises MaxHeight to 80.
        if( ( m_maxHeight >= 0 ) && ( m_minHeight > m_maxHeight ) )
        {
          // Goes through the MaxHeight property, so MaxHeightChanged is raised before
          // MinHeightChanged; the nested setter sees 80 not below 80 and does not call back.
          this.MaxHeight = m_minHeight;
        }

        OnMinHeightChanged( System.EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the MinHeight property is changed." )]
    [Category( "Property Changed" )]
    public event System.EventHandler MinHeightChanged;

    protected virtual void OnMinHeightChanged( System.EventArgs e )
    {
      if( MinHeightChanged != null )
      {
        MinHeightChanged( this, e );
      }
    }
    [Category( "Appearance" )]
    [Description( "The maximum height of the header or footer section, in hundredths of an inch. A value of -1 indicates there is no maximum height." )]
    [EndUserDisplayName( "Maximum Allowed Height" )]
    [DefaultValue( -1 )]
    [Localizable( true )]
    [Editor( "Xceed.Grid.Reporting.Design.UnitValueEditor, Xceed.Grid,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6", typeof( UITypeEditor ) )]
    public int MaxHeight
    {
      // -1 stands for no maximum; any other value at or above 0 is an upper limit in hundredths of
      // an inch.
      get
      {
        return m_maxHeight;
      }
      set
      {
        if( m_maxHeight == value )
          return;

        if( m_maxHeight < -1 )
          throw new ArgumentOutOfRangeException( "MaxHeight", value, "MaxHeight must be greater than or equal to -1." );

        m_maxHeight = value;

        // Example: with MinHeight 40 and MaxHeight -1, setting MaxHeight to 25 lowers MinHeight to
        // 25. Setting it back to -1 leaves MinHeight alone because the first test fails.
        if( ( m_maxHeight >= 0 ) && ( m_maxHeight < m_minHeight ) )
        {
          // Goes through the MinHeight property, so MinHeightChanged is raised before
          // MaxHeightChanged; the nested setter finds 25 not above 25 and stops.
          this.MinHeight = m_maxHeight;
        }

        OnMaxHeightChanged( System.EventArgs.Empty );
      }
    }

    [Category( "Property Changed" )]
    [Description( "Raised when the value of the MaxHeight property is changed." )]
    public event System.EventHandler MaxHeightChanged;

    protected virtual void OnMaxHeightChanged( System.EventArgs e )
    {
      if( MaxHeightChanged != null )
      {
        MaxHeightChanged( this, e );
      }
    }
    [Description( "The vertical alignment of the header or footer section's content." )]
    [Localizable( true )]
    [DefaultValue( typeof( VerticalAlignment ), "Default" )]
    [EndUserDisplayName( "Vertical Alignment" )]
    [Category( "Appearance" )]
    public VerticalAlignment VerticalAlignment
    {
      // Starts at VerticalAlignment.Default, matching the DefaultValue attribute.
      get
      {
        return m_verticalAlignment;
      }
      set
      {
        if( m_verticalAlignment == value )
          return;

        m_verticalAlignment = value;
        OnVerticalAlignmentChanged( System.EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the VerticalAlignment property is changed" )]
    [Category( "Property Changed" )]
    public event System.EventHandler VerticalAlignmentChanged;

    protected virtual void OnVerticalAlignmentChanged( System.EventArgs e )
    {
      if( VerticalAlignmentChanged != null )
      {
        VerticalAlignmentChanged( this, e );
      }
    }
    #region Private fields

    /// <summary>
    /// A null element, border, font or image field means not defined; the public getters of the
    /// elements and borders fill their fields on first read.
    /// </summary>
    private HeaderFooterElement m_left = null;
    private HeaderFooterElement m_center = null;
    private HeaderFooterElement m_right = null;
    /// <summary>
    /// Color.Empty in either color field means unset and keeps it out of serialization.
    /// </summary>
    private System.Drawing.Color m_backColor = System.Drawing.Color.Empty;
    private System.Drawing.Image m_backgroundImage = null;
    private System.Drawing.ContentAlignment m_backgroundImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
    private Xceed.Grid.ImageStyle m_backgroundImageStyle = Xceed.Grid.ImageStyle.Stretch;
    private ReportLine m_topBorder = null;
    private ReportLine m_bottomBorder = null;
    private System.Drawing.Font m_font = null;
    private System.Drawing.Color m_foreColor = System.Drawing.Color.Empty;
    private System.IFormatProvider m_formatProvider = null;
    private bool m_preserveImageAspectRatio = true;
    private int m_minHeight = 0;
    /// <summary>
    /// -1 means no maximum; the starting pair 0 and -1 already satisfies the rule that a
    /// non-negative maximum is never below the minimum.
    /// </summary>
    private int m_maxHeight = -1;
    private Xceed.Grid.VerticalAlignment m_verticalAlignment = Xceed.Grid.VerticalAlignment.Default;
    #endregion
    #region ICustomTypeDescriptor Members
    /// <summary>
    /// Passing true as the last argument makes TypeDescriptor skip this object's own
    /// ICustomTypeDescriptor; without it each call would come back into these methods and recurse
    /// without end.
    /// </summary>
    TypeConverter ICustomTypeDescriptor.GetConverter()
    {
      return System.ComponentModel.TypeDescriptor.GetConverter( this, true );
    }

    EventDescriptorCollection ICustomTypeDescriptor.GetEvents( Attribute[] attributes )
    {
      return System.ComponentModel.TypeDescriptor.GetEvents( this, attributes, true );
    }

    EventDescriptorCollection ICustomTypeDescriptor.GetEvents()
    {
      return System.ComponentModel.TypeDescriptor.GetEvents( this, true );
    }

    string ICustomTypeDescriptor.GetComponentName()
    {
      return System.ComponentModel.TypeDescriptor.GetComponentName( this, true );
    }

    object ICustomTypeDescriptor.GetPropertyOwner( PropertyDescriptor pd )
    {
      // Every property descriptor, wrapped or not, is owned by this object itself.
      return this;
    }

    AttributeCollection ICustomTypeDescriptor.GetAttributes()
    {
      return System.ComponentModel.TypeDescriptor.GetAttributes( this, true );
    }

    PropertyDescriptorCollection ICustomTypeDescriptor.GetProperties( Attribute[] attributes )
    {
      // Reflection-based descriptors filtered by the given attributes; true again prevents
      // recursion into this method.
      PropertyDescriptorCollection pds = System.ComponentModel.TypeDescriptor.GetProperties( this, attributes, true );
      // Passing null creates an empty, writable collection, so the wrapped descriptors can be
      // added without changing the collection TypeDescriptor returned.
      PropertyDescriptorCollection endUserPds = new PropertyDescriptorCollection( null );

      foreach( PropertyDescriptor pd in pds )
      {
        // Every property is wrapped, including the hidden Xml-prefixed ones; the filtering by
        // attributes has already happened above.
        endUserPds.Add( new EndUserPropertyDescriptor( pd ) );
      }

      return endUserPds;
    }

    PropertyDescriptorCollection ICustomTypeDescriptor.GetProperties()
    {
      // Same wrapping as the filtered overload; callers may use either overload, so both must
      // build the collection the same way.
      PropertyDescriptorCollection pds = System.ComponentModel.TypeDescriptor.GetProperties( this, true );
      PropertyDescriptorCollection endUserPds = new PropertyDescriptorCollection( null );

      foreach( PropertyDescriptor pd in pds )
      {
        endUserPds.Add( new EndUserPropertyDescriptor( pd ) );
      }

      return endUserPds;
    }

    object ICustomTypeDescriptor.GetEditor( Type editorBaseType )
    {
      return System.ComponentModel.TypeDescriptor.GetEditor( this, editorBaseType, true );
    }

    PropertyDescriptor ICustomTypeDescriptor.GetDefaultProperty()
    {
      return System.ComponentModel.TypeDescriptor.GetDefaultProperty( this, true );
    }

    EventDescriptor ICustomTypeDescriptor.GetDefaultEvent()
    {
      return System.ComponentModel.TypeDescriptor.GetDefaultEvent( this, true );
    }

    string ICustomTypeDescriptor.GetClassName()
    {
      return System.ComponentModel.TypeDescriptor.GetClassName( this, true );
    }
    #endregion
	}
}
