/*
 * Property grid that edits a live column of the grid shown in a WinComboBox drop-down.
 * EditedColumn wraps a ColumnInfo, linked to its grid column, in a property bag, and the bag's set
 * handler pushes each edit back to that column. Changes to Name or DataType remove the column,
 * insert a rebuilt one at the same index and rewire its events to the ItemsSelector. WinComboBox,
 * GridControl and ItemsSelector must be assigned before a column is edited.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using Xceed.Utils.Exceptions;
using Xceed.Utils.Design;
using Xceed.Editors;
using Xceed.Grid;

namespace Xceed.Editors.Design
{
	/// <summary>
	/// Summary description for colpropGrid.
	/// </summary>
	internal class ColumnPropertyGrid : System.Windows.Forms.PropertyGrid
	{
    /// <summary>
    /// Depth of nested SuspendLayout calls made through this type; it never drops below zero.
    /// </summary>
    private int m_layoutSuspendCount = 0;
    private Xceed.Grid.GridControl m_gridControl = null;
    private Xceed.Editors.WinComboBox m_winComboBox = null;
    private Xceed.Editors.ColumnInfo m_columnInfo = null;
    private ItemsSelector m_itemsSelector = null;

		private System.ComponentModel.IContainer components;
    private System.Windows.Forms.ToolTip toolTip1;

		public ColumnPropertyGrid()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if ( components != null )
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

    public Xceed.Grid.GridControl GridControl
    {
      set
      {
        this.m_gridControl = value;
      }
    }

    public ItemsSelector ItemsSelector
    {
      get
      {
        return this.m_itemsSelector;
      }
      set
      {
        this.m_itemsSelector = value;
      }
    }

    public Xceed.Editors.WinComboBox WinComboBox
    {
      get
      {
        return this.m_winComboBox;
      }
      set
      {
        this.m_winComboBox = value;
      }
    }


    public Xceed.Editors.ColumnInfo EditedColumn
    {
      get
      {
        return this.m_columnInfo;
      }
      set
      {
        // A null value clears the field but leaves the previously selected bag in place.
        this.m_columnInfo = value;
        
        if( value != null )
        {
          PropertyBag bag = new PropertyBag();
          bag.GetValue += new PropertySpecEventHandler( this.bag_GetValue );
          bag.SetValue += new PropertySpecEventHandler( this.bag_SetValue );
          // The entries are built from the combo box's drop-down grid, so WinComboBox must be set
          // first; a new bag on each assignment also refreshes the displayed values.
          CreateBagEndtries( this.m_winComboBox.DropDownControl, bag );
          this.SelectedObject = bag;
          // Keeps the grid's current column in step with the column being edited, looked up by
          // name.
          if( this.m_gridControl != null )
            this.m_gridControl.CurrentColumn = this.m_gridControl.Columns[ this.m_columnInfo.Name ];
        }
      }
    }

    private void bag_GetValue( object sender, PropertySpecEventArgs e )
    {
       // Visible reads the design-time visibility instead of the ColumnInfo property, matching
       // what the Visible branch of bag_SetValue writes.
       if( this.m_columnInfo != null )
        if( e.Property.Name == "Visible" )
          e.Value = this.m_columnInfo.GetDesignTimeVisibility();
        else
          e.Value = TypeDescriptor.GetProperties( this.m_columnInfo )[ e.Property.Name]. GetValue( this.m_columnInfo );
    }

    /// <summary>
    /// Scans data rows in order and stops at the first non-null cell; a grid with no data rows
    /// yields false.
    /// </summary>
    private bool ColumnContainsValues( Xceed.Grid.Column column )
    {
      foreach( Xceed.Grid.DataRow row in column.ParentGrid.DataRows )
      {
        if( ( (Xceed.Grid.CellRow) row ).Cells[ column.FieldName ].Value != null )
          return true;
      }
      return false;
    }

    /// <summary>
    /// These declare new methods rather than overriding, so the count changes only when they are
    /// called through a ColumnPropertyGrid reference.
    /// </summary>
    public void SuspendLayout()
    {
      m_layoutSuspendCount ++;
      base.SuspendLayout();
    }

    public bool LayoutSuspended()
    {
      return m_layoutSuspendCount> 0;
    }

    public void ResumeLayout()
    {
      m_layoutSuspendCount --;
      if( m_layoutSuspendCount < 0 )
        m_layoutSuspendCount = 0;

      base.ResumeLayout();
    }

    public void ResumeLayout( bool layoutPending )
    {
      m_layoutSuspendCount --;
      if( m_layoutSuspendCount < 0 )
        m_layoutSuspendCount = 0;
      
      base.ResumeLayout( layoutPending );
    }

    private void bag_SetValue( object sender, PropertySpecEventArgs e )
    {
      if( e.Property.Name == "DataType" )
      {
        // Column currently linked to the edited ColumnInfo; it is removed and replaced below.
        Xceed.Grid.Column column = m_columnInfo.InternalGetColumn();

        // The prompt appears only when some cell holds a value; answering No leaves the column
        // untouched.
        if( ColumnContainsValues( column )
            && MessageBox.Show( "Changing the DataType property will clear the column's content. Do you want to continue? ",
                                    "Confirmation",
                                    MessageBoxButtons.YesNo )
        == DialogResult.No )
          return;

        // All cells are cleared, as the prompt warns, before the column is replaced.
        int rowCount = column.ParentGrid.DataRows.Count;
        for( int i = 0; i < rowCount; i ++ )
          ( (Xceed.Grid.CellRow) column.ParentGrid.DataRows[ i ] ).Cells[ column.FieldName ].Value = null;

        // Tag is cast to bool, so it must hold the visibility that ColumnInfoToColumn or the
        // Visible branch stored.
        Xceed.Editors.ColumnInfo ci = new Xceed.Editors.ColumnInfo( column.FieldName, e.Value as Type, column.Width,column.SortIndex, column.SortDirection, (bool) column.Tag );
        int columnIndex = this.m_gridControl.Columns.IndexOf( column );
        int visibleIndex = column.VisibleIndex;
        this.m_gridControl.Columns.RemoveAt( columnIndex );

        Xceed.Grid.Column newColumn = new Xceed.Grid.Column( ci.Name, ci.DataType );
        // ColumnInfoToColumn replaces newColumn only if its field name or data type differs from
        // ci; either way it copies sort direction, width and visibility.
        newColumn = Xceed.Editors.Design.ColumnConverter.ColumnInfoToColumn( ci, newColumn 
          );
        
        newColumn.VisibleIndex = visibleIndex;
        
        this.m_gridControl.Columns.Insert( columnIndex, newColumn );
        ci.InternalSetColumn( newColumn );

        // The new column's cells have no handlers yet, so each row's validation error and the
        // column's sort and width events are wired to m_itemsSelector, which therefore must be
        // set.
        for( int i = 0; i< rowCount; i++ )
          ( (Xceed.Grid.CellRow) newColumn.ParentGrid.DataRows[ i ] ).Cells[ newColumn.FieldName ].ValidationError += new CellValidationErrorEventHandler( m_itemsSelector.ItemsSelector_ValidationError );

        newColumn.SortDirectionChanged += new EventHandler( this.m_itemsSelector.newColumn_SortDirectionChanged );
        newColumn.WidthChanged +=new EventHandler( this.m_itemsSelector.newColumn_WidthChanged );

        // Reassigning rebuilds the bag around ci and makes the new column current.
        this.EditedColumn = ci;

      }
      else if( e.Property.Name == "Name" )
      {
        ColumnInfo ci = null;
        
        try
        {
        // Layout stays suspended while the column is swapped; the finally block resumes it even
        // when the name check throws.
        this.SuspendLayout();
        // A duplicate name throws before anything changes, leaving ci null so the finally block
        // does not reassign EditedColumn.
        if( this.m_gridControl.Columns[ e.Value as string ] != null )
          throw new InvalidOperationException( "A column with the specified name already exists." );

        Xceed.Grid.Column column = m_columnInfo.InternalGetColumn();
        int rowCount = column.ParentGrid.DataRows.Count;
        // Cell values are copied by row index before the column is removed, then written back into
        // the new column's cells; the data type is unchanged, so the same values apply.
        object []values = new object[ rowCount ];
        for( int i = 0; i< rowCount; i ++ )
          values[ i ] = ( (Xceed.Grid.CellRow) column.ParentGrid.DataRows[ i ] ).Cells[ column.FieldName ].Value;

        ci = new Xceed.Editors.ColumnInfo( e.Value as string, column.DataType, column.Width,column.SortIndex, column.SortDirection,(bool) column.Tag );

        int visibleIndex = column.VisibleIndex;

        int index = this.m_gridControl.Columns.IndexOf( column );

        this.m_gridControl.Columns.RemoveAt( index );

        Xceed.Grid.Column newColumn = new Xceed.Grid.Column( ci.Name, ci.DataType );
        newColumn = Xceed.Editors.Design.ColumnConverter.ColumnInfoToColumn( ci, 
          newColumn
          );

        this.m_gridControl.Columns.Insert( index, newColumn );
        newColumn.VisibleIndex = visibleIndex;
        ci.InternalSetColumn( newColumn );

        for( int i = 0; i< rowCount; i ++ )
        {
          ( (Xceed.Grid.CellRow) newColumn.ParentGrid.DataRows[ i ] ).Cells[ newColumn.FieldName ].Value = values[ i ];
          ( (Xceed.Grid.CellRow) newColumn.ParentGrid.DataRows[ i ] ).Cells[ newColumn.FieldName ].ValidationError += new CellValidationErrorEventHandler( m_itemsSelector.ItemsSelector_ValidationError );
        }        
        newColumn.SortDirectionChanged += new EventHandler( this.m_itemsSelector.newColumn_SortDirectionChanged );
        newColumn.WidthChanged +=new EventHandler( this.m_itemsSelector.newColumn_WidthChanged );
        
        m_itemsSelector.AssignColumnNames( );
        }
        finally
        {
          this.ResumeLayout( false );
          if( ci != null )
            EditedColumn = ci; 
        }
      }
      else if( e.Property.Name == "Visible" )
      {
        Xceed.Grid.Column column = m_columnInfo.InternalGetColumn();
        // Visibility is stored both in the column's Tag and on the ColumnInfo, and the bag is not
        // rebuilt.
        column.Tag = (bool) e.Value;
        m_columnInfo.SetDesignTimeVisibility( (bool) e.Value );
      }
      else
      {
        // Other properties are set on the ColumnInfo by name, copied to its linked column, and the
        // bag is rebuilt so the grid shows the new values.
        TypeDescriptor.GetProperties( this.m_columnInfo)[ e.Property.Name ].SetValue( this.m_columnInfo, e.Value );
        ColumnConverter.ColumnInfoToColumn( m_columnInfo, m_columnInfo.InternalGetColumn() );
        this.EditedColumn = m_columnInfo;
      }
    }

    #region CreateBagEndtries Method

    /// <summary>
    /// Builds the shared list of bag entries used here and by ColumnAdditionSelector; each entry
    /// name must match a ColumnInfo property, since the get and set handlers look them up by name.
    /// </summary>
    public static void CreateBagEndtries( Xceed.Grid.GridControl grid, 
      Xceed.Utils.Design.PropertyBag bag )
    {
      PropertySpec nameProp = new PropertySpec( "Name",
        typeof( System.String ),
        "Column Properties", "The name of the column." );

      PropertySpec typeProp = new PropertySpec( "DataType",
        typeof( System.Type ),
        "Column Properties", "The data type of the items in the column.",
        typeof( string ),
        String.Empty,
        "Xceed.Grid.Design.DataTypeConverter,Xceed.Grid.Design,Version=3.0.6113.0,Culture=neutral,PublicKeyToken=ba83ff368b7563c6"
        );
        
        // When the grid has a DataSource, Name and DataType are shown read-only; SortIndex below
        // is read-only in every case.
        if( grid.DataSource != null )
        {
          nameProp.Attributes = new Attribute[] { new System.ComponentModel.ReadOnlyAttribute( true ) };
          typeProp.Attributes =  new Attribute[] { new System.ComponentModel.ReadOnlyAttribute( true ) };
        }
        
        
        bag.Properties.Add( nameProp );
      bag.Properties.Add( typeProp );
      bag.Properties.Add( new Xceed.Utils.Design.PropertySpec( "SortDirection",
        typeof( Xceed.Editors.ColumnSortDirection ),
        "Column Properties", "The direction in which the column is sorted.", default( Xceed.Editors.ColumnSortDirection ) ) );


      PropertySpec sortIndex =  new PropertySpec( "SortIndex",
        typeof( int ),
        "Column Properties", "The order in which the column is sorted." );
      sortIndex.Attributes = new Attribute[] { new System.ComponentModel.ReadOnlyAttribute( true ) };

      bag.Properties.Add( sortIndex );
      // Width defaults to 100 pixels and Visible to true; SortDirection defaults to the enum's
      // default value.
      bag.Properties.Add( new Xceed.Utils.Design.PropertySpec( "Width",
        typeof( int ),
        "Column Properties", "The width of the column in pixels.", 100 ) );
      bag.Properties.Add( new Xceed.Utils.Design.PropertySpec( "Visible",
        typeof( bool ),
        "Column Properties", "Indicates if the column is visible.", true ) );


     
    }

    #endregion CreateBagEndtries Method

    #region Component Designer generated code
    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
      this.components = new System.ComponentModel.Container();
      this.toolTip1 = new System.Windows.Forms.ToolTip( this.components );
      this.SuspendLayout();
      // 
      // ColumnPropertyGrid
      // 
      this.CommandsVisibleIfAvailable = true;
      this.LargeButtons = false;
      this.LineColor = SystemColors.ScrollBar;
      this.Location = new System.Drawing.Point( 5, 10 );
      this.ViewBackColor = SystemColors.Window;
      this.ViewForeColor = SystemColors.WindowText;
      this.ResumeLayout( false );
    }
    #endregion
    }
}
