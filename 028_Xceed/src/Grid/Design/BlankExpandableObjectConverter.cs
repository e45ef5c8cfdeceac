using System;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;
using System.Drawing.Design;
using System.ComponentModel.Design;

namespace Xceed.Grid.Design
{
	/// <summary>
	/// Expandable object converter that displays an empty string as the value text.
	/// </summary>
	internal class BlankExpandableObjectConverter : ExpandableObjectConverter
	{
    /// <summary>
    /// Exclusive standard values stop the property grid from accepting typed text for the value.
    /// </summary>
    public override bool GetStandardValuesSupported( ITypeDescriptorContext context )
    {
      return true;
    }

    public override bool GetStandardValuesExclusive( ITypeDescriptorContext context )
    {
      return true;
    }

    public override object ConvertTo( ITypeDescriptorContext context, 
      System.Globalization.CultureInfo culture, object value,
      Type destinationType )
    {
      // With a context, the text is blank. Without one, conversion falls through to the base
      // converter.
      if( destinationType == typeof( System.String ) && context != null )
      {
        return string.Empty;
      }
      // Always call base, even if you can't convert.
      return base.ConvertTo( context, culture, value, destinationType );
    }

	}
}
