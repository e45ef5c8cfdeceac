/*
 * Lets the property grid edit a group's GroupBy as a drop-down of the parent grid's column field
 * names. An empty value is shown as "(none)", and choosing "(none)" stores an empty string again.
 * Because the standard values are exclusive, only entries from that list can be chosen.
 */
using System;
using System.ComponentModel;
using System.Collections;
using System.Globalization;
using System.Drawing.Design;
using Microsoft.Win32;
using System.ComponentModel.Design;

using Xceed.Grid;
using Xceed.Grid.Design;

namespace Xceed.Grid.Design
{
  internal class GroupByConverter : TypeConverter
  {
    static readonly string None = "(none)";

    #region Methods

    public override bool CanConvertFrom(
      ITypeDescriptorContext context, Type sourceType )
    {
      if( sourceType == typeof( string ) )
        return true;

      return base.CanConvertFrom( context, sourceType );
    }

    public override bool CanConvertTo(
      ITypeDescriptorContext context, Type destinationType )
    {
      if( destinationType == typeof( string ) )
        return true;

      return base.CanConvertTo( context, destinationType );
    }

    public override object ConvertFrom(
      ITypeDescriptorContext context,
      CultureInfo culture, object value )
    {
      if( value is string )
      {
        // Only the exact "(none)" label maps to empty. Any other string, including one not in the
        // list, is returned unchanged.
        if( ( ( string )value ) == None )
          return string.Empty;
        else
          return value;
      }

      return base.ConvertFrom( context, culture, value );
    }

    public override object ConvertTo(
      ITypeDescriptorContext context,
      CultureInfo culture, object value, Type destinationType )
    {
      if( destinationType == typeof( string ) )
      {
        // An empty string is shown as the "(none)" label; any other string passes through
        // unchanged.
        if( ( ( string )value ) == string.Empty )
          return None;
        else
          return value;
      }

      return base.ConvertTo( context, culture, value, destinationType );
    }

    public override bool GetStandardValuesSupported(
      ITypeDescriptorContext context )
    {
      return true;
    }

    public override bool GetStandardValuesExclusive(
      ITypeDescriptorContext context )
    {
      return true;
    }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection
      GetStandardValues( ITypeDescriptorContext context )
    {
      // Without a context no list is offered, and null is returned.
      if( context != null )
        return new StandardValuesCollection( GetColumnNames( context ) );

      return null;
    }

    /// <summary>
    /// Builds the list only when the instance is a Group attached to a parent grid; otherwise the
    /// list holds just "(none)". "(none)" is added before the field names and sorted together with
    /// them, so duplicate field names stay duplicated.
    /// </summary>
    private string[] GetColumnNames( ITypeDescriptorContext context )
    {
      ArrayList columnList = new ArrayList();

      columnList.Add( None );

      if( ( context != null )
        && ( context.Instance is Group )
        && ( ( ( Group )context.Instance ).ParentGrid != null ) )
      {
        Group group = ( Group )context.Instance;

        foreach( Column column in group.ParentGrid.Columns )
        {
          columnList.Add( column.FieldName );
        }

        columnList.Sort();
      }

      return (string[])columnList.ToArray( typeof( string ) );
    }

    #endregion
  }
}
