/*
 * Describes one part of a printed header or footer: its font, colour, image, image style, vertical
 * alignment, format provider and a text template in which %DATETIME% and %PAGE% are meant to be
 * replaced at print time. Each setter returns early when the value is unchanged; otherwise it
 * stores the value and raises the matching Changed event through a protected virtual On method.
 * Font, ForeColor and Image are skipped by XML serialization and written instead through the
 * XmlFont, XmlColor and XmlImage wrapper properties, gated by ShouldSerialize methods. The
 * ICustomTypeDescriptor implementation wraps each reflected property in an
 * EndUserPropertyDescriptor before a property grid or designer sees it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.IO;
using System.Xml.Serialization;

using Xceed.Grid;
using Xceed.Utils.XmlSerialization;

namespace Xceed.Grid.Reporting
{
  public class HeaderFooterElement : ICustomTypeDescriptor
  {
    public HeaderFooterElement()
    {
    }

    #region Font Property

    [Category( "Appearance" )]
    [Description( "The font of this part of the header or footer." )]
    [Localizable( true )]
    [DefaultValue( null )]
    [XmlIgnore()]
    public Font Font
    {
      get
      {
        return m_font;
      }
      set
      {
        // Compares by reference, so assigning a different Font instance with identical settings
        // still stores it and raises FontChanged.
        if( object.ReferenceEquals( m_font, value ) )
          return;

        m_font = value;
        this.OnFontChanged( EventArgs.Empty );
      }
    }

    /// <summary>
    /// A null font means this element has no font of its own, and ShouldSerializeFont then returns
    /// false, so nothing is written.
    /// </summary>
    public void ResetFont()
    {
      m_font = null;
    }

    /// <summary>
    /// Font carries XmlIgnore, so XML serialization goes through this wrapper; IsNullable lets a
    /// missing font round-trip as a null element rather than being dropped.
    /// </summary>
    [XmlElement( "Font", IsNullable = true )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public XmlFont XmlFont
    {
      get
      {
        if( this.Font == null )
          return null;

        // A new wrapper is built on each read, so changing the returned object does not change
        // this element's font.
        return new XmlFont( this.Font );
      }
      set
      {
        // Goes through the Font setter, so loading from XML raises FontChanged just like a normal
        // assignment.
        this.Font = ( value == null ) ? null : value.ToFont();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeFont()
    {
      return ( m_font != null );
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlFont()
    {
      return this.ShouldSerializeFont();
    }

    [Description( "Raised when the value of the Font property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler FontChanged;

    /// <summary>
    /// Overrides should call the base method, otherwise FontChanged subscribers are not notified.
    /// </summary>
    protected virtual void OnFontChanged( EventArgs e )
    {
      if( this.FontChanged != null )
        this.FontChanged( this, e );
    }

    private Font m_font = null;

    #endregion

    #region ForeColor Property

    [Category( "Appearance" )]
    [Description( "The foreground color of this part of the header or footer." )]
    [Design.EndUserDisplayName( "Font Color" )]
    [Localizable( true )]
    [XmlIgnore()]
    public Color ForeColor
    {
      get
      {
        return m_foreColor;
      }
      set
      {
        if( m_foreColor == value )
          return;

        m_foreColor = value;
        this.OnForeColorChanged( EventArgs.Empty );
      }
    }

    public void ResetForeColor()
    {
      // Color.Empty is the unset state; after this, ShouldSerializeForeColor returns false.
      m_foreColor = Color.Empty;
    }

    [XmlElement( "ForeColor" )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public XmlColor XmlForeColor
    {
      get
      {
        // A wrapper is produced even for Color.Empty; whether it is written is decided by
        // ShouldSerializeXmlForeColor.
        return new XmlColor( this.ForeColor );
      }
      set
      {
        this.ForeColor = value.ToColor();
      }
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeForeColor()
    {
      return ( ( m_foreColor.IsEmpty == false ) );
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlForeColor()
    {
      return this.ShouldSerializeForeColor();
    }

    [Description( "Raised when the value of the ForeColor property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler ForeColorChanged;

    protected virtual void OnForeColorChanged( EventArgs e )
    {
      if( this.ForeColorChanged != null )
        this.ForeColorChanged( this, e );
    }

    private Color m_foreColor = Color.Empty;

    #endregion ForeColor Property

    #region FormatProvider Property

    /// <summary>
    /// Hidden from the property grid, designer code and XML, so a format provider can only be
    /// supplied in code and is never persisted.
    /// </summary>
    [DefaultValue( null )]
    [Browsable( false )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [XmlIgnore()]
    public IFormatProvider FormatProvider
    {
      get
      {
        return m_formatProvider;
      }
      set
      {
        if( object.ReferenceEquals( m_formatProvider, value ) )
          return;

        m_formatProvider = value;
        this.OnFormatProviderChanged( EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the FormatProvider property is changed." )]
    [Category( "Property Changed" )]
    public event EventHandler FormatProviderChanged;

    protected virtual void OnFormatProviderChanged( EventArgs e )
    {
      if( this.FormatProviderChanged != null )
        this.FormatProviderChanged( this, e );
    }

    private IFormatProvider m_formatProvider = null;

    #endregion

    #region Image Property

    [Category( "Appearance" )]
    [Description( "The image displayed in this part of the header or footer." )]
    [Localizable( true )]
    [DefaultValue( null )]
    [XmlIgnore()]
    public Image Image
    {
      get
      {
        return m_image;
      }
      set
      {
        if( object.ReferenceEquals( m_image, value ) )
          return;

        // Null is accepted and clears the image. A non-null image is test-saved into a throwaway
        // memory stream in its own RawFormat; if that throws for any reason, an ArgumentException
        // is raised instead, m_image keeps its old value and ImageChanged is not raised.
        if( value != null )
        {
          try
          {
            using( var ms = new MemoryStream() )
            {
              value.Save( ms, value.RawFormat );
            }
          }
          catch
          {
            throw new ArgumentException( "The image provided to BackgroundImage is not valid.",
              "BackgroundImage" );
          }
        }

        m_image = value;
        this.OnImageChanged( EventArgs.Empty );
      }
    }

    [XmlElement( "Image", IsNullable = true )]
    [DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public XmlImage XmlImage
    {
      get
      {
        if( this.Image == null )
          return null;

        // A new wrapper is built on each read, and null maps to a null element because of
        // IsNullable.
        return new XmlImage( this.Image );
      }
      set
      {
        this.Image = ( value == null ) ? null : value.ToImage();
      }
    }

    public void ResetImage()
    {
      m_image = null;
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeImage()
    {
      return ( m_image != null );
    }

    [EditorBrowsable( EditorBrowsableState.Never )]
    [Browsable( false )]
    public bool ShouldSerializeXmlImage()
    {
      return this.ShouldSerializeImage();
    }

    [Description( "Raised when the value of the Image property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler ImageChanged;

    protected virtual void OnImageChanged( EventArgs e )
    {
      if( this.ImageChanged != null )
        this.ImageChanged( this, e );
    }

    private Image m_image = null;

    #endregion

    #region ImageStyle Property

    /// <summary>
    /// Unlike Font and Image, this enum has no XmlIgnore and is serialized directly; the Stretch
    /// default here must match the field initializer for designer defaults to work.
    /// </summary>
    [Category( "Appearance" )]
    [DefaultValue( typeof( ImageStyle ), "Stretch" )]
    [Description( "Indicates the style with which the image is displayed." )]
    [Design.EndUserDisplayName( "Image Style" )]
    [Localizable( true )]
    public ImageStyle ImageStyle
    {
      get
      {
        return m_imageStyle;
      }
      set
      {
        if( m_imageStyle == value )
          return;

        m_imageStyle = value;
        this.OnImageStyleChanged( EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the ImageStyle property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler ImageStyleChanged;

    protected virtual void OnImageStyleChanged( EventArgs e )
    {
      if( this.ImageStyleChanged != null )
        this.ImageStyleChanged( this, e );
    }

    private ImageStyle m_imageStyle = ImageStyle.Stretch;

    #endregion

    #region TextFormat Property

    [Category( "Appearance" )]
    [DefaultValue( "" )]
    [Description( "A string used to dynamically create the header or footer element's text. Use %DATETIME% to print current date, %PAGE% to print page number." )]
    [Design.EndUserDisplayName( "Text" )]
    [Localizable( true )]
    public string TextFormat
    {
      get
      {
        return m_textFormat;
      }
      set
      {
        // Null is refused; use string.Empty, the initial value, to clear the text.
        if( value == null )
          throw new ArgumentNullException( "TextFormat" );

        // The percent check runs only after this early return, so reassigning the current value
        // always succeeds.
        if( m_textFormat == value )
          return;

        // check if the number of delimiting percent sign is even
        int instanceCount = 0;
        // Only the parity of percent signs is checked: "Page %PAGE%" has two and is accepted, "50%
        // done" has one and throws, and "%%" is accepted even though it names no token.
        char[] chars = value.ToCharArray();
        foreach( char item in chars )
        {
          if( item == '%' )
            instanceCount++;
        }
        if( ( instanceCount % 2 ) != 0 )
          throw new ArgumentException( @"The TextFormat property must contain an even number of percent (%) characters.", "TextFormat" );

        m_textFormat = value;
        this.OnTextFormatChanged( EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the TextFormat property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler TextFormatChanged;

    protected virtual void OnTextFormatChanged( EventArgs e )
    {
      if( this.TextFormatChanged != null )
        this.TextFormatChanged( this, e );
    }

    private string m_textFormat = string.Empty;

    #endregion

    #region VerticalAlignment Property

    [Category( "Appearance" )]
    [DefaultValue( typeof( VerticalAlignment ), "Default" )]
    [Description( "The vertical alignment of the content of this part of the header or footer." )]
    [Design.EndUserDisplayName( "Vertical Alignment" )]
    [Localizable( true )]
    public VerticalAlignment VerticalAlignment
    {
      get
      {
        return m_verticalAlignment;
      }
      set
      {
        if( m_verticalAlignment == value )
          return;

        m_verticalAlignment = value;
        this.OnVerticalAlignmentChanged( EventArgs.Empty );
      }
    }

    [Description( "Raised when the value of the VerticalAlignment property is changed" )]
    [Category( "Property Changed" )]
    public event EventHandler VerticalAlignmentChanged;

    protected virtual void OnVerticalAlignmentChanged( EventArgs e )
    {
      if( this.VerticalAlignmentChanged != null )
        this.VerticalAlignmentChanged( this, e );
    }

    private VerticalAlignment m_verticalAlignment = VerticalAlignment.Default;

    #endregion

    #region ICustomTypeDescriptor Members

    /// <summary>
    /// Each member passes true for noCustomTypeDesc, so TypeDescriptor reflects over the type
    /// instead of calling back into this implementation, which would otherwise recurse without end.
    /// </summary>
    TypeConverter ICustomTypeDescriptor.GetConverter()
    {
      return TypeDescriptor.GetConverter( this, true );
    }

    EventDescriptorCollection ICustomTypeDescriptor.GetEvents( Attribute[] attributes )
    {
      return TypeDescriptor.GetEvents( this, attributes, true );
    }

    EventDescriptorCollection ICustomTypeDescriptor.GetEvents()
    {
      return TypeDescriptor.GetEvents( this, true );
    }

    String ICustomTypeDescriptor.GetComponentName()
    {
      return TypeDescriptor.GetComponentName( this, true );
    }

    object ICustomTypeDescriptor.GetPropertyOwner( PropertyDescriptor pd )
    {
      // Property descriptors act on this instance directly, so it is its own owner.
      return this;
    }

    AttributeCollection ICustomTypeDescriptor.GetAttributes()
    {
      return TypeDescriptor.GetAttributes( this, true );
    }

    /// <summary>
    /// Attribute filtering happens on the reflected set first; each remaining descriptor is then
    /// wrapped in an EndUserPropertyDescriptor, keeping the same order.
    /// </summary>
    PropertyDescriptorCollection ICustomTypeDescriptor.GetProperties( Attribute[] attributes )
    {
      PropertyDescriptorCollection originalDescriptors = TypeDescriptor.GetProperties( this, attributes, true );
      PropertyDescriptorCollection enDescriptors = new PropertyDescriptorCollection( null );

      foreach( PropertyDescriptor descriptor in originalDescriptors )
        enDescriptors.Add( new Design.EndUserPropertyDescriptor( descriptor ) );

      return enDescriptors;
    }

    /// <summary>
    /// Keep this unfiltered overload wrapping descriptors the same way as the filtered one, or the
    /// two callers will see different properties.
    /// </summary>
    PropertyDescriptorCollection ICustomTypeDescriptor.GetProperties()
    {
      PropertyDescriptorCollection originalDescriptors = TypeDescriptor.GetProperties( this, true );
      PropertyDescriptorCollection enDescriptors = new PropertyDescriptorCollection( null );

      foreach( PropertyDescriptor descriptor in originalDescriptors )
        enDescriptors.Add( new Design.EndUserPropertyDescriptor( descriptor ) );

      return enDescriptors;
    }

    object ICustomTypeDescriptor.GetEditor( Type editorBaseType )
    {
      return TypeDescriptor.GetEditor( this, editorBaseType, true );
    }

    PropertyDescriptor ICustomTypeDescriptor.GetDefaultProperty()
    {
      return TypeDescriptor.GetDefaultProperty( this, true );
    }

    EventDescriptor ICustomTypeDescriptor.GetDefaultEvent()
    {
      return TypeDescriptor.GetDefaultEvent( this, true );
    }

    String ICustomTypeDescriptor.GetClassName()
    {
      return TypeDescriptor.GetClassName( this, true );
    }

    #endregion
  }
}
