/*
 * Copies a ColumnInfo's settings onto a grid column, creating a replacement column when the name
 * or data type differs.
 */
using Xceed.Grid;
using Xceed.Utils.Exceptions;
using Xceed.Editors;

namespace Xceed.Editors.Design
{
  internal abstract class ColumnConverter
  {
    public static Xceed.Grid.Column ColumnInfoToColumn( Xceed.Editors.ColumnInfo columnInfo, Xceed.Grid.Column column )
    {
      if( columnInfo.DataType != column.DataType 
        || column.FieldName != columnInfo.Name )
        column = new Xceed.Grid.Column( columnInfo.Name, columnInfo.DataType );

        column.SortDirection = columnInfo.SortDirection;
      column.Width = columnInfo.Width;
      
      // The column's Tag carries the design-time visibility as a bool, which ColumnPropertyGrid
      // casts back.
      column.Tag = columnInfo.GetDesignTimeVisibility();
      
      return column;
    }
  }
}
