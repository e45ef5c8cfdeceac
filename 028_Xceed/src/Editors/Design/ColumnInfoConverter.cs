/*
 * Type converter for ColumnInfo used by the designer. Through its base it shows an empty string as
 * the text of a column info in a property grid, while still letting it expand. It can turn a
 * ColumnInfo into an InstanceDescriptor naming the six-argument constructor, so the designer can
 * write it as a constructor call, and it rebuilds a ColumnInfo from a dictionary of property
 * values.
 */
using System;
using System.ComponentModel;
using System.Globalization;
using System.ComponentModel.Design.Serialization;
using Xceed.Grid.Design;
using System.Reflection;
using System.Collections;

namespace Xceed.Editors.Design
{
	/// <summary>
	/// Type converter that creates and serializes ColumnInfo instances.
	/// </summary>
	internal class ColumnInfoConverter : BlankExpandableObjectConverter
	{    
    /// <summary>
    /// Returning true makes the property grid rebuild the object through CreateInstance when one of
    /// its sub-properties changes, instead of setting it in place.
    /// </summary>
    public override bool GetCreateInstanceSupported( 
      ITypeDescriptorContext context )
    {
      return true;
    }


    public override bool CanConvertTo( ITypeDescriptorContext context, Type destinationType )
    {
      if( destinationType == typeof( InstanceDescriptor ) )
        return true;

      return base.CanConvertTo( context, destinationType );
    }

    public override object ConvertTo( ITypeDescriptorContext context, CultureInfo culture, 
      object value, Type destinationType )
    {
      if( destinationType == typeof( InstanceDescriptor ) )
      {
        ColumnInfo cInfo = (ColumnInfo)value;

        Type cType =  typeof( Xceed.Editors.ColumnInfo );
        // The argument types here and the value array below must stay in the same order as the
        // constructor's parameters.
        ConstructorInfo ci = cType.GetConstructor(
          new Type[] { 
            typeof( string ),
            typeof( Type ),
            typeof( int ),
            typeof( int ),
            typeof( Xceed.Editors.ColumnSortDirection ),
            typeof(bool) } );

        return new InstanceDescriptor(
          ci,
          new Object[]{
                        cInfo.Name,
                        cInfo.DataType,
                        cInfo.Width,
                        cInfo.SortIndex,
                        cInfo.SortDirection,
                        cInfo.Visible
                      } );
      }
      return base.ConvertTo( context, culture, value, destinationType );
    }

    public override object CreateInstance( ITypeDescriptorContext context, IDictionary propertyValues )
    {
      // The unboxing casts need Width, SortIndex, SortDirection and Visible present with exactly
      // those types, while Name and DataType become null if missing or of another type.
      return new Xceed.Editors.ColumnInfo(
                                           propertyValues[ "Name" ] as string,
                                           propertyValues[ "DataType" ] as Type,
                                           (int) propertyValues[ "Width" ],
                                           (int) propertyValues[ "SortIndex" ],
                                           (Xceed.Editors.ColumnSortDirection) 
                                           propertyValues[ "SortDirection" ],
                                           (bool) propertyValues[ "Visible" ]
                                         );
    }

	}
}
