/*
 * Lets the designer serializer recreate a ComboBoxItem by calling its object-array constructor;
 * other conversions fall back to ExpandableObjectConverter, which shows the item's properties as
 * expandable in a property grid.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Globalization;
using System.Reflection;

namespace Xceed.Editors.Design
{
	public class ComboBoxItemConverter : ExpandableObjectConverter
	{
		public ComboBoxItemConverter()
		{
		}

		public override bool CanConvertTo( ITypeDescriptorContext context, Type destinationType )
		{
			if ( destinationType == typeof( InstanceDescriptor ) )
			{
				return true;
			}
			return base.CanConvertTo( context, destinationType );
		}

		public override object ConvertTo( ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType )
		{
			if( destinationType == typeof( InstanceDescriptor ) )
			{
				ComboBoxItem item = ( value as ComboBoxItem );
				ConstructorInfo ci = typeof( ComboBoxItem ).GetConstructor( new Type[] { typeof( object[] ) } );
				// The Values array is wrapped as the single constructor argument, so values {"a",
				// 1} yield the arguments {{"a", 1}}.
				object[] objects = new object[] { ( object[] )item.Values };
				return new InstanceDescriptor( ci, objects );
			}
			return base.ConvertTo( context, culture, value, destinationType );
		}
	}
}
