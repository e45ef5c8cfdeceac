/*
 * Lets the user fill in the properties of a new column in a property grid before it is added to a
 * grid control. Setting EditedColumn wraps the given column info in a property bag whose entries
 * come from the shared ColumnPropertyGrid list, and the bag's get and set events read and write
 * that column info by property name. The grid control passed to the constructor is kept for
 * building the entries and for the duplicate name check.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using Xceed.Utils.Collections;
using Xceed.Utils.Design;


namespace Xceed.Editors.Design
{
	/// <summary>
	/// Summary description for colSelectionForm.
	/// </summary>
	internal class ColumnAdditionSelector : System.Windows.Forms.Form
	{
		private System.Windows.Forms.PropertyGrid propertyGrid1;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components;
    private System.Windows.Forms.ToolTip toolTip1;
    private Xceed.Editors.WinButton btnCancel;
    private Xceed.Editors.WinButton btnOK;
    private Xceed.Grid.GridControl m_gridControl = null;
    private Xceed.Editors.ColumnInfo m_columnInfo = null;

		public ColumnAdditionSelector( Xceed.Grid.GridControl gridControl )
		{
			//
			// Required for Windows Form Designer support
			//
      m_gridControl = gridControl;
			InitializeComponent();
      
    }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

    public Xceed.Editors.ColumnInfo EditedColumn
    {
      get
      {
        return this.m_columnInfo;
      }
      set
      {
        this.m_columnInfo = value;
        PropertyBag bag = new PropertyBag();
        bag.GetValue += new PropertySpecEventHandler( this.bag_GetValue );
        bag.SetValue += new PropertySpecEventHandler( this.bag_SetValue );
        Xceed.Editors.Design.ColumnPropertyGrid.CreateBagEndtries( this.m_gridControl, bag );
        this.propertyGrid1.SelectedObject = bag;
      }
    }

    private void bag_GetValue( object sender, PropertySpecEventArgs e )
    {
      // Looks up the ColumnInfo property with the same name as the bag entry, so every entry name
      // must match a ColumnInfo property.
      e.Value = TypeDescriptor.GetProperties( this.m_columnInfo )[ e.Property.Name].GetValue( this.m_columnInfo );
    }

    private void bag_SetValue( object sender, PropertySpecEventArgs e )
    {
      // DataType gets a new ColumnInfo built from the old name, width and sort values, so
      // EditedColumn returns a different instance afterwards; Name throws when the grid already
      // has a column by that name; anything else is set on the current instance in place.
      if( e.Property.Name == "DataType" )
        this.m_columnInfo = new ColumnInfo( this.m_columnInfo.Name, e.Value as Type, this.m_columnInfo.Width,
          this.m_columnInfo.SortIndex, this.m_columnInfo.SortDirection );
      else if( e.Property.Name == "Name" )
        if( this.m_gridControl.Columns[ e.Value as string ] != null )
          throw new System.InvalidOperationException( "A column with the specified name already exists." );
        else
          TypeDescriptor.GetProperties( this.m_columnInfo )[ e.Property.Name ].SetValue( this.m_columnInfo, e.Value );
      else
         TypeDescriptor.GetProperties( this.m_columnInfo )[ e.Property.Name ].SetValue( this.m_columnInfo, e.Value );
    }
    #region Windows Form Designer generated code
    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
			this.components = new System.ComponentModel.Container();
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
			this.btnCancel = new Xceed.Editors.WinButton();
			this.btnOK = new Xceed.Editors.WinButton();
			this.propertyGrid1 = new System.Windows.Forms.PropertyGrid();
			this.SuspendLayout();
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point(100, 268);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(64, 24);
			this.btnCancel.TabIndex = 30;
			this.btnCancel.Text = "Cancel";
			// 
			// btnOK
			// 
			this.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.btnOK.Location = new System.Drawing.Point(28, 268);
			this.btnOK.Name = "btnOK";
			this.btnOK.Size = new System.Drawing.Size(64, 24);
			this.btnOK.TabIndex = 20;
			this.btnOK.Text = "OK";
			// 
			// propertyGrid1
			// 
			this.propertyGrid1.CommandsVisibleIfAvailable = true;
			this.propertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.propertyGrid1.LargeButtons = false;
			this.propertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar;
			this.propertyGrid1.Location = new System.Drawing.Point(5, 10);
			this.propertyGrid1.Name = "propertyGrid1";
			this.propertyGrid1.Size = new System.Drawing.Size(198, 253);
			this.propertyGrid1.TabIndex = 10;
			this.propertyGrid1.Text = "propertyGrid1";
			this.propertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window;
			this.propertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText;
			// 
			// ColumnAdditionSelector
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(208, 293);
			this.Controls.Add(this.propertyGrid1);
			this.Controls.Add(this.btnOK);
			this.Controls.Add(this.btnCancel);
			this.DockPadding.Bottom = 30;
			this.DockPadding.Left = 5;
			this.DockPadding.Right = 5;
			this.DockPadding.Top = 10;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow;
			this.MinimumSize = new System.Drawing.Size(200, 200);
			this.Name = "ColumnAdditionSelector";
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Add Column";
			this.ResumeLayout(false);

    }
    #endregion
  }
}
