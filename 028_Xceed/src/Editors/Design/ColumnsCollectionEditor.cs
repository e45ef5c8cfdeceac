/*
 * Customizes the designer's collection editor for a WinComboBox's columns. Creating the form
 * strips the up, down, add and remove buttons and keeps the form's list box, which CreateInstance
 * later reads to learn the existing columns. A new column is either a generated unbound string
 * column or, when the drop-down grid has a data source, one picked from the source's unused
 * properties. SetItems rejects the edited list if two column names match after trimming.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design;
using Xceed.Editors;
using Xceed.Grid;
using System.Diagnostics;

namespace Xceed.Editors.Design
{
	public class ColumnsCollectionEditor : CollectionEditor
	{
		CollectionForm m_form = null;
		ListBox m_listBox = null;

		public ColumnsCollectionEditor( Type type ) : base( type ) {}

		protected override void DestroyInstance( object instance )
		{
			WinComboBox o = this.Context.Instance as WinComboBox;
			ColumnInfo c = instance as ColumnInfo;
			int index = o.Columns.IndexOf( c );

			base.DestroyInstance( instance );
		}

		public override object EditValue( ITypeDescriptorContext context, IServiceProvider provider, object value )
		{
			object data = base.EditValue( context, provider, value );

			return data;
		}

		protected override object[] GetItems( object editValue )
		{
			object[] data = base.GetItems( editValue );
			return data;
		}

		protected override object SetItems( object editValue, object[] value )
		{
			WinComboBox o = this.Context.Instance as WinComboBox;
			Debug.Assert( o != null );

			// Each item is compared only with those before it, because the inner loop stops at j
			// == i; for three items the pairs checked are (1,0), (2,0) and (2,1).
			for( int i = 0; i < value.Length; i++ )
			{
				ColumnInfo colInfo = value[i] as ColumnInfo;
				for( int j = 0; j < value.Length; j++ )
				{
					if( i == j )
					{
						break;
					}

					ColumnInfo cola = value[j] as ColumnInfo;
					if( cola.Name.Trim() == colInfo.Name.Trim() )
					{
						throw new InvalidOperationException( "Column names must be unique within the collection." + Environment.NewLine + cola.Name.Trim() );
					}
				}
			}
			
			return base.SetItems( editValue, value );
		}

		protected override CollectionEditor.CollectionForm CreateCollectionForm()
		{
			m_form = base.CreateCollectionForm();
			// Walks the form's direct child controls backwards so that removing one does not shift
			// the indices still to be visited.
			for( int i = m_form.Controls.Count - 1; i >= 0; i-- )
			{
				Control c = m_form.Controls[i];
				if( c is Button )
				{
					if( c.Name == "upButton" || c.Name == "downButton" || c.Name == "addButton" || c.Name == "removeButton" )
					{
						m_form.Controls.Remove( c );
					}
				}
				else if( c is ListBox )
				{
					m_listBox = c as ListBox;
				}
			}

			return m_form;
		}

		protected override object CreateInstance( Type type )
		{
			// ask the WinComboBox for the dropdown control
			WinComboBox o = this.Context.Instance as WinComboBox;
			object dataSource = o.DropDownControl.DataSource;

			// Each list box entry exposes its column through a property named Value; the collected
			// columns drive the name checks below.
			Object[] items = new object[m_listBox.Items.Count];
			int index=0;
			foreach( object item in m_listBox.Items )
			{
				PropertyDescriptor pddta = TypeDescriptor.GetProperties( item )["Value"];
				ColumnInfo column = pddta.GetValue( item ) as ColumnInfo;
				items[ index ] = column;
				index++;
			}
						
			// there is no data source, just add a new non-bound column
			if( dataSource == null )
			{
				ColumnInfo newCol = new ColumnInfo( this.CalculateColumnUniqueName( items ), typeof( string ) );
				(m_form as Control ).Invalidate( true );
				return newCol;
			}

			// there is a data source
			// retrieve the item properties
			GridControl grid = o.DropDownControl;
			CurrencyManager cm = grid.BindingContext[grid.DataSource, grid.DataMember] as CurrencyManager;
			if( cm == null )
			{
				throw new InvalidOperationException( "Impossible to bind the combobox to the specified data source and member." );
			}
			PropertyDescriptorCollection pdds = cm.GetItemProperties();

			BoundColumnAdditionSelector sel = new BoundColumnAdditionSelector();
			sel.Clear();
			foreach( PropertyDescriptor pdd in pdds )
			{
				bool found = false;
				// A property is offered only if no existing column has exactly its display name;
				// unlike SetItems, no trimming is done here.
				for( int i = 0; i < items.Length && !found; i++ )
				{
					ColumnInfo exCol = items[i] as ColumnInfo;
					if( exCol.Name == pdd.DisplayName )
					{
						found |= true;
					}
				}
				if( !found )
				{
					sel.Add( new PropertyDescriptorContainer( pdd ) );
				}
			}
			if( sel.ShowDialog() == DialogResult.OK )
			{
				ListBox.SelectedObjectCollection newCols = sel.SelectedItems;
				PropertyDescriptor chosen;
				// Only the first selected property becomes a column; with no selection or a
				// cancelled dialog the method returns null.
				if( newCols.Count > 0 )
				{
					chosen = ( ( PropertyDescriptorContainer )newCols[0] ).Descriptor;
					ColumnInfo chosenCol = new ColumnInfo( chosen.DisplayName, chosen.PropertyType );
					(m_form as Control ).Invalidate( true );
					return chosenCol;
				}
			}
			(m_form as Control ).Invalidate( true );
			return null;
		}

		/// <summary>
		/// Counts up from Column1 and restarts the scan after each hit, so order does not matter:
		/// with Column2 and Column1 present it tries Column1, then Column2, then returns Column3;
		/// with no items it returns Column1.
		/// </summary>
		private string CalculateColumnUniqueName( object[] items )
		{
			int waymore = 1;
			string tmp = "Column1";
			bool found = true;
			while( found )
			{
				found = false;
				tmp = "Column" + waymore;
				foreach( object o in items )
				{
					if( ( ( ColumnInfo ) o ).Name == tmp )
					{
						waymore++;
						found = true;
						break;
					}
				}
			}
			return tmp;
		}

	}
}
