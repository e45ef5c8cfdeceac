/*
 * Runs a modal dialog that edits a WinComboBox's columns and items through a grid, with a side
 * panel for the selected column's properties. The constructor copies the combo box's Columns and
 * Items into gridControl1 through SetupDesignGrid, and GetChoices writes the grid's columns and
 * rows back into a combo box. A selector combo holds one title per grid column; picking one wraps
 * that grid column in a ColumnInfo for columnPropertyGrid1, and each column's sort and width
 * events push changes back into that ColumnInfo. UpdateActions recomputes which toolbar buttons
 * are enabled after most changes. When the edited combo box has a DataSource, item editing is
 * switched off and new columns are picked from the data source's properties.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Collections;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using GridManaged = Xceed.Grid;

namespace Xceed.Editors.Design
{
	/// <summary>
	/// Summary description for ItemsSelector.
	/// </summary>
	internal class ItemsSelector : System.Windows.Forms.Form
	{
        /// <summary>
        /// Owns toolTip1, which is created with it as container, so Dispose releases the tooltip
        /// through it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.ToolTip toolTip1;

        private WinButton btnMoveUp;
        private WinButton btnMoveDown;
        private WinButton btnDelete;
        private WinButton btnCancel;
        private WinButton btnOK;

        private ItemsSelectorGridControl gridControl1;
        private GridManaged.ColumnManagerRow columnManagerRow1;
        private GridManaged.DataRow dataRowTemplate1;
        private System.Windows.Forms.Panel gridPanel;
        private System.Windows.Forms.Panel panel1;
        private GridManaged.InsertionRow insertionRow1;
        private GridManaged.TextRow boundModeRow;
        private ColumnPropertyGrid columnPropertyGrid1;
        /// <summary>
        /// Holds one single-value item per grid column, the column title. AddColumn, RemoveColumn
        /// and AssignColumnNames keep it in step with the grid, and choosing an entry loads that
        /// column into columnPropertyGrid1.
        /// </summary>
        public WinComboBox winComboBoxColumnInfoSelector;
        private WinButton dropDownButton1;
        private WinButton btnMinus;
        private WinButton btnPlus;
        private WinButton btnAddItem;
        private System.Windows.Forms.Panel columnPropertyGridPanel;
        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.Panel comboPanel;

        System.ComponentModel.Design.ComponentDesigner m_designer;
        /// <summary>
        /// The combo box being edited. Whether its DataSource is null decides bound or unbound mode
        /// in the constructor, UpdateActions, AddColumn and btnAddItem_Click.
        /// </summary>
        private WinComboBox m_comboBox;

        /// <summary>
        /// Presents the designer and one property as an ITypeDescriptorContext, so that service
        /// requests and change notifications go to the designer's component for that property.
        /// </summary>
        private class TypeDescriptorContextImpl : ITypeDescriptorContext, IServiceProvider
        {
            private System.ComponentModel.Design.ComponentDesigner Designer;
            private PropertyDescriptor PropDescriptor;

            public TypeDescriptorContextImpl( System.ComponentModel.Design.ComponentDesigner designer, PropertyDescriptor propDescriptor )
            {
                this.Designer = designer;
                this.PropDescriptor = propDescriptor;
            }

            private IComponentChangeService ComponentChangeService
            {
                get
                {
                    // The as cast yields null when the designer offers no such service, and both
                    // notification methods then do nothing.
                    return this.GetService( typeof( IComponentChangeService ) ) as IComponentChangeService;
                }
            }

            public object GetService( Type serviceType )
            {
                // ComponentDesigner exposes GetService only as protected or through its explicit
                // IServiceProvider implementation, so the cast is needed to call it from here.
                return ( this.Designer as IServiceProvider ).GetService( serviceType );
            }

            IContainer ITypeDescriptorContext.Container
            {
                get
                {
                    // Requires the designed component to be sited; the container is read from its
                    // Site.
                    return this.Designer.Component.Site.Container;
                }
            }

            public object Instance
            {
                get
                {
                    return this.Designer.Component;
                }
            }

            public PropertyDescriptor PropertyDescriptor
            {
                get
                {
                    return this.PropDescriptor;
                }
            }

            /// <summary>
            /// Old and new values are passed as null, so listeners learn only that the property
            /// changed, not how.
            /// </summary>
            void ITypeDescriptorContext.OnComponentChanged()
            {
                if( this.ComponentChangeService != null )
                    this.ComponentChangeService.OnComponentChanged( this.Instance, this.PropertyDescriptor, null, null );
            }

            /// <summary>
            /// Returns false only when checkout is cancelled. It returns true when there is no
            /// change service, and any other CheckoutException propagates to the caller.
            /// </summary>
            bool ITypeDescriptorContext.OnComponentChanging()
            {
                if( this.ComponentChangeService != null )
                {
                    try
                    {
                        // Note: this will raise a CheckoutException.Canceled if the user
                        // cancels checkout.  The user should expect that the control will
                        // not be modified.
                        this.ComponentChangeService.OnComponentChanging( this.Instance, this.PropertyDescriptor );
                    }
                    catch( CheckoutException coEx )
                    {
                        // Canceled is a static shared instance, so a reference comparison
                        // identifies the cancel case.
                        if( coEx == CheckoutException.Canceled )
                            return false;

                        throw coEx;
                    }
                }

                return true;
            }
        }

        /// <summary>
        /// InitializeComponent must run before any control is touched. The grid is filled before it
        /// is handed to columnPropertyGrid1.
        /// </summary>
        public ItemsSelector( ComponentDesigner designer, WinComboBox comboBox )
		{
            this.m_designer = designer;
            this.InitializeComponent();

            // Until this assignment m_comboBox is null, and UpdateActions returns early, so any
            // grid event raised before this point leaves the buttons untouched.
            m_comboBox = comboBox;

            columnPropertyGrid1.WinComboBox = m_comboBox;

            // In unbound mode the insertion row lets the user type new items. In bound mode the
            // "Bound values will be used" text row is shown instead, because the items come from
            // the data source.
            this.insertionRow1.Visible = ( m_comboBox.DataSource == null );
            this.boundModeRow.Visible = ( ! this.insertionRow1.Visible );

		    // Copies the combo box's column definitions and items into the grid and the selector,
		    // replacing whatever is there.
		    SetupDesignGrid(comboBox.Columns, comboBox.Items);

            this.columnPropertyGrid1.GridControl = this.gridControl1;
            this.columnPropertyGrid1.ItemsSelector = this;
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components is disposed only on an explicit Dispose, not from the finalizer.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

  #region [Code generated by Designer]
		#region Windows Form Designer generated code
        // This code is generated by designer. Don't modify it.
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(Xceed.Editors.Design.ItemsSelector));
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.btnDelete = new WinButton();
            this.btnCancel = new WinButton();
            this.btnOK = new WinButton();
            this.btnMinus = new WinButton();
            this.btnPlus = new WinButton();
            this.btnMoveUp = new WinButton();
            this.btnMoveDown = new WinButton();
            this.btnAddItem = new WinButton();
            this.gridControl1 = new ItemsSelectorGridControl();
            this.dataRowTemplate1 = new GridManaged.DataRow();
            this.columnManagerRow1 = new GridManaged.ColumnManagerRow();
            this.insertionRow1 = new GridManaged.InsertionRow();
            this.boundModeRow = new GridManaged.TextRow();
            this.gridPanel = new System.Windows.Forms.Panel();
            this.panel1 = new System.Windows.Forms.Panel();
            this.columnPropertyGrid1 = new Xceed.Editors.Design.ColumnPropertyGrid();
            this.winComboBoxColumnInfoSelector = new Xceed.Editors.WinComboBox();
            this.dropDownButton1 = new Xceed.Editors.WinButton();
            this.columnPropertyGridPanel = new System.Windows.Forms.Panel();
            this.comboPanel = new System.Windows.Forms.Panel();
            this.splitter1 = new System.Windows.Forms.Splitter();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.insertionRow1)).BeginInit();
            this.gridPanel.SuspendLayout();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.winComboBoxColumnInfoSelector)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.winComboBoxColumnInfoSelector.DropDownControl)).BeginInit();
            this.winComboBoxColumnInfoSelector.SuspendLayout();
            this.columnPropertyGridPanel.SuspendLayout();
            this.comboPanel.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnDelete
            // 
            this.btnDelete.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnDelete.Image = ((System.Drawing.Image)(resources.GetObject("btnDelete.Image")));
            this.btnDelete.Location = new System.Drawing.Point(8, 8);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(20, 20);
            this.btnDelete.TabIndex = 30;
            this.toolTip1.SetToolTip(this.btnDelete, "Remove Item");
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(496, 436);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(80, 24);
            this.btnCancel.TabIndex = 20;
            this.btnCancel.Text = "Cancel";
            this.toolTip1.SetToolTip(this.btnCancel, "Ignore changes");
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOK
            // 
            this.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.btnOK.Location = new System.Drawing.Point(408, 436);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(80, 24);
            this.btnOK.TabIndex = 10;
            this.btnOK.Text = "OK";
            this.toolTip1.SetToolTip(this.btnOK, "Submit Changes");
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // btnMinus
            // 
            this.btnMinus.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnMinus.Image = ((System.Drawing.Image)(resources.GetObject("btnMinus.Image")));
            this.btnMinus.Location = new System.Drawing.Point(118, 8);
            this.btnMinus.Name = "btnMinus";
            this.btnMinus.Size = new System.Drawing.Size(20, 20);
            this.btnMinus.TabIndex = 80;
            this.toolTip1.SetToolTip(this.btnMinus, "Remove Column");
            this.btnMinus.Click += new System.EventHandler(this.btnMinus_Click);
            // 
            // btnPlus
            // 
            this.btnPlus.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnPlus.Image = ((System.Drawing.Image)(resources.GetObject("btnPlus.Image")));
            this.btnPlus.Location = new System.Drawing.Point(96, 8);
            this.btnPlus.Name = "btnPlus";
            this.btnPlus.Size = new System.Drawing.Size(20, 20);
            this.btnPlus.TabIndex = 70;
            this.toolTip1.SetToolTip(this.btnPlus, "Add Column");
            this.btnPlus.Click += new System.EventHandler(this.btnPlus_Click);
            // 
            // btnMoveUp
            // 
            this.btnMoveUp.BackColor = System.Drawing.SystemColors.Control;
            this.btnMoveUp.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnMoveUp.Image = ((System.Drawing.Image)(resources.GetObject("btnMoveUp.Image")));
            this.btnMoveUp.Location = new System.Drawing.Point(54, 8);
            this.btnMoveUp.Name = "btnMoveUp";
            this.btnMoveUp.Size = new System.Drawing.Size(20, 20);
            this.btnMoveUp.TabIndex = 50;
            this.toolTip1.SetToolTip(this.btnMoveUp, "Move Up Item");
            this.btnMoveUp.Click += new System.EventHandler(this.btnMoveUp_Click);
            // 
            // btnMoveDown
            // 
            this.btnMoveDown.BackColor = System.Drawing.SystemColors.Control;
            this.btnMoveDown.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnMoveDown.Image = ((System.Drawing.Image)(resources.GetObject("btnMoveDown.Image")));
            this.btnMoveDown.Location = new System.Drawing.Point(76, 8);
            this.btnMoveDown.Name = "btnMoveDown";
            this.btnMoveDown.Size = new System.Drawing.Size(20, 20);
            this.btnMoveDown.TabIndex = 60;
            this.toolTip1.SetToolTip(this.btnMoveDown, "Move Down Item");
            this.btnMoveDown.Click += new System.EventHandler(this.btnMoveDown_Click);
            // 
            // btnAddItem
            // 
            this.btnAddItem.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.ToolBar, Xceed.Editors.ButtonImageType.None);
            this.btnAddItem.Image = ((System.Drawing.Image)(resources.GetObject("btnAddItem.Image")));
            this.btnAddItem.Location = new System.Drawing.Point(31, 8);
            this.btnAddItem.Name = "btnAddItem";
            this.btnAddItem.Size = new System.Drawing.Size(20, 20);
            this.btnAddItem.TabIndex = 40;
            this.toolTip1.SetToolTip(this.btnAddItem, "Add Item");
            this.btnAddItem.Click += new System.EventHandler(this.btnAddItem_Click);
            // 
            // gridControl1
            // 
            this.gridControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.gridControl1.DataRowTemplate = this.dataRowTemplate1;
            this.gridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridControl1.FixedHeaderRows.Add(this.columnManagerRow1);
            this.gridControl1.FooterRows.Add(this.insertionRow1);
            this.gridControl1.FooterRows.Add(this.boundModeRow);
            this.gridControl1.Location = new System.Drawing.Point(0, 32);
            this.gridControl1.Name = "gridControl1";
            this.gridControl1.RowSelectorPane.AllowRowResize = false;
            this.gridControl1.Size = new System.Drawing.Size(361, 400);
            this.gridControl1.TabIndex = 90;
            this.gridControl1.CurrentColumnChanged += new System.EventHandler(this.gridControl1_CurrentColumnChanged);
            this.gridControl1.CurrentRowChanged += new System.EventHandler(this.gridControl1_CurrentRowChanged);
            this.gridControl1.SortedColumnsChanged += new System.EventHandler(this.gridControl1_SortedColumnsChanged);
            this.gridControl1.SelectedRowsChanged += new System.EventHandler(this.gridControl1_SelectedRowsChanged);
            this.gridControl1.AddingDataRow += new Xceed.Grid.AddingDataRowEventHandler(this.gridControl1_AddingDataRow);
            // 
            // dataRowTemplate1
            // 
            this.dataRowTemplate1.FitHeightToEditors = true;
            // 
            // columnManagerRow1
            // 
            this.columnManagerRow1.Height = 21;
            // 
            // insertionRow1
            // 
            this.insertionRow1.FitHeightToEditors = true;
            // 
            // boundModeRow
            // 
            this.boundModeRow.BackColor = System.Drawing.SystemColors.InactiveBorder;
            this.boundModeRow.CanBeCurrent = false;
            this.boundModeRow.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.boundModeRow.Text = "Bound values will be used";
            this.boundModeRow.Visible = false;
            // 
            // gridPanel
            // 
            this.gridPanel.Controls.Add(this.gridControl1);
            this.gridPanel.Controls.Add(this.panel1);
            this.gridPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPanel.DockPadding.Right = 5;
            this.gridPanel.Location = new System.Drawing.Point(5, 0);
            this.gridPanel.Name = "gridPanel";
            this.gridPanel.Size = new System.Drawing.Size(366, 432);
            this.gridPanel.TabIndex = 90;
            this.gridPanel.TabStop = false;
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.btnDelete);
            this.panel1.Controls.Add(this.btnAddItem);
            this.panel1.Controls.Add(this.btnMinus);
            this.panel1.Controls.Add(this.btnPlus);
            this.panel1.Controls.Add(this.btnMoveUp);
            this.panel1.Controls.Add(this.btnMoveDown);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(0, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(361, 32);
            this.panel1.TabIndex = 28;
            this.panel1.TabStop = false;
            // 
            // columnPropertyGrid1
            // 
            this.columnPropertyGrid1.CommandsVisibleIfAvailable = true;
            this.columnPropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.columnPropertyGrid1.EditedColumn = null;
            this.columnPropertyGrid1.ItemsSelector = null;
            this.columnPropertyGrid1.LargeButtons = false;
            this.columnPropertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar;
            this.columnPropertyGrid1.Location = new System.Drawing.Point(5, 32);
            this.columnPropertyGrid1.Name = "columnPropertyGrid1";
            this.columnPropertyGrid1.Size = new System.Drawing.Size(203, 400);
            this.columnPropertyGrid1.TabIndex = 110;
            this.columnPropertyGrid1.Text = "columnPropertyGrid1";
            this.columnPropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window;
            this.columnPropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText;
            this.columnPropertyGrid1.WinComboBox = null;
            // 
            // winComboBoxColumnInfoSelector
            // 
            this.winComboBoxColumnInfoSelector.AllowFreeText = false;
            this.winComboBoxColumnInfoSelector.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.winComboBoxColumnInfoSelector.Columns.AddRange(new Xceed.Editors.ColumnInfo[] {
            new Xceed.Editors.ColumnInfo("Column1"
                                         , typeof(System.String)
                                         , 100
                                         , -1
                                         , Xceed.Editors.ColumnSortDirection.None)});
            this.winComboBoxColumnInfoSelector.Controls.Add(this.winComboBoxColumnInfoSelector.TextBoxArea);
            this.winComboBoxColumnInfoSelector.Controls.Add(this.dropDownButton1);
            this.winComboBoxColumnInfoSelector.DropDownButton = this.dropDownButton1;
            this.winComboBoxColumnInfoSelector.DropDownControl.Size = new System.Drawing.Size(174, 174);
            this.winComboBoxColumnInfoSelector.DropDownControl.TabIndex = 0;
            this.winComboBoxColumnInfoSelector.Location = new System.Drawing.Point(0, 8);
            this.winComboBoxColumnInfoSelector.Name = "winComboBoxColumnInfoSelector";
            this.winComboBoxColumnInfoSelector.SideButtons.Add(this.dropDownButton1);
            this.winComboBoxColumnInfoSelector.Size = new System.Drawing.Size(200, 20);
            this.winComboBoxColumnInfoSelector.TabIndex = 100;
            this.winComboBoxColumnInfoSelector.TextBoxArea.BackColor = System.Drawing.SystemColors.Window;
            this.winComboBoxColumnInfoSelector.TextBoxArea.Name = "";
            this.winComboBoxColumnInfoSelector.TextBoxArea.ReadOnly = true;
            this.winComboBoxColumnInfoSelector.TextBoxArea.SelectOnFocus = false;
            this.winComboBoxColumnInfoSelector.TextBoxArea.TabIndex = 0;
            this.winComboBoxColumnInfoSelector.ValueMember = "Column1";
            this.winComboBoxColumnInfoSelector.SelectedItemChanged += new System.EventHandler(this.winComboBoxColumnInfoSelector_SelectedItemChanged);
            // 
            // dropDownButton1
            // 
            this.dropDownButton1.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.dropDownButton1.ButtonType = new Xceed.Editors.ButtonType(Xceed.Editors.ButtonBackgroundImageType.SideButton, Xceed.Editors.ButtonImageType.ComboBox);
            this.dropDownButton1.CanSelect = false;
            this.dropDownButton1.CausesValidation = false;
            this.dropDownButton1.Dock = System.Windows.Forms.DockStyle.Right;
            this.dropDownButton1.ForeColor = System.Drawing.SystemColors.ControlText;
            this.dropDownButton1.Location = new System.Drawing.Point(180, 0);
            this.dropDownButton1.Name = "dropDownButton1";
            this.dropDownButton1.Size = new System.Drawing.Size(18, 18);
            this.dropDownButton1.TabIndex = 1;
            // 
            // columnPropertyGridPanel
            // 
            this.columnPropertyGridPanel.Controls.Add(this.columnPropertyGrid1);
            this.columnPropertyGridPanel.Controls.Add(this.comboPanel);
            this.columnPropertyGridPanel.Dock = System.Windows.Forms.DockStyle.Right;
            this.columnPropertyGridPanel.DockPadding.Left = 5;
            this.columnPropertyGridPanel.Location = new System.Drawing.Point(379, 0);
            this.columnPropertyGridPanel.Name = "columnPropertyGridPanel";
            this.columnPropertyGridPanel.Size = new System.Drawing.Size(208, 432);
            this.columnPropertyGridPanel.TabIndex = 110;
            this.columnPropertyGridPanel.TabStop = false;
            // 
            // comboPanel
            // 
            this.comboPanel.Controls.Add(this.winComboBoxColumnInfoSelector);
            this.comboPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.comboPanel.Location = new System.Drawing.Point(5, 0);
            this.comboPanel.Name = "comboPanel";
            this.comboPanel.Size = new System.Drawing.Size(203, 32);
            this.comboPanel.TabIndex = 100;
            this.comboPanel.TabStop = false;
            // 
            // splitter1
            // 
            this.splitter1.Dock = System.Windows.Forms.DockStyle.Right;
            this.splitter1.Location = new System.Drawing.Point(371, 0);
            this.splitter1.MinSize = 100;
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(8, 432);
            this.splitter1.TabIndex = 205;
            this.splitter1.TabStop = false;
            // 
            // ItemsSelector
            // 
            this.AcceptButton = this.btnOK;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(592, 462);
            this.Controls.Add(this.gridPanel);
            this.Controls.Add(this.splitter1);
            this.Controls.Add(this.columnPropertyGridPanel);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnCancel);
            this.DockPadding.Bottom = 30;
            this.DockPadding.Left = 5;
            this.DockPadding.Right = 5;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow;
            this.MinimumSize = new System.Drawing.Size(366, 376);
            this.Name = "ItemsSelector";
            this.ShowInTaskbar = false;
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Items And Columns Designer";
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.insertionRow1)).EndInit();
            this.gridPanel.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.winComboBoxColumnInfoSelector.DropDownControl)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.winComboBoxColumnInfoSelector)).EndInit();
            this.winComboBoxColumnInfoSelector.ResumeLayout(false);
            this.columnPropertyGridPanel.ResumeLayout(false);
            this.comboPanel.ResumeLayout(false);
            this.ResumeLayout(false);
        }
		#endregion
  #endregion

        /// <summary>
        /// Lets the user pick column titles in a ColumnRemovalSelector. Each grid column with a
        /// picked title is removed, along with one matching selector entry per removed column.
        /// </summary>
        private void RemoveColumn()
        {
            ColumnRemovalSelector columnRmSelector = new ColumnRemovalSelector();
            columnRmSelector.Clear();

            foreach( GridManaged.Column col in this.gridControl1.Columns )
            {
                columnRmSelector.Add( col.Title );
            }
            
            int i;
            int n;

            if( columnRmSelector.ShowDialog(this) == DialogResult.OK )
            {
                foreach( object item in columnRmSelector.Items )
                {
                    if( columnRmSelector.ShouldRemove( item ) )
                    {
                        // Walks backwards so that RemoveAt does not shift the columns still to be
                        // visited.
                        for( i = this.gridControl1.Columns.Count - 1; i > -1; i-- )
                        {
                            if( this.gridControl1.Columns[ i ].Title == item as string )
                            {
                                this.gridControl1.Columns.RemoveAt( i );

                                // The break ensures that a single grid column removal takes out at
                                // most one selector entry.
                                for( n = this.winComboBoxColumnInfoSelector.Items.Count - 1; n > -1; n-- )
                                {
                                    if( ( ( object[] )this.winComboBoxColumnInfoSelector.Items[ n ].Values )[ 0 ] == item )
                                    {
                                        this.winComboBoxColumnInfoSelector.Items.RemoveAt( n );
                                        break;
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // After the last column is removed this disables btnMinus in unbound mode.
            this.UpdateActions();
        }

        /// <summary>
        /// Returns "Column1" for an empty grid. Otherwise it tries Column1, Column2 and so on,
        /// restarting the scan each time a FieldName matches. For example, with fields Column1 and
        /// Column2, i goes 1 to 2 to 3, and "Column3" is returned.
        /// </summary>
        private string ChooseColumnName()
        {
            string newColumnName = "Column1";
            int i = 1;

            if( this.gridControl1.Columns.Count > 0 )
            {
                bool nameTaken = true;

                while( nameTaken )
                {
                    newColumnName = "Column" + i;
                    nameTaken = false;

                    foreach( GridManaged.Column col in this.gridControl1.Columns )
                    {
                        if( col.FieldName == newColumnName )
                        {
                            i++;
                            nameTaken = true;
                            break;
                        }
                    }
                }
            }

            return newColumnName;
        }

        /// <summary>
        /// Adds a column as specified by the ColumnInfo.
        /// If no Column is provided, the index is ignored and the column
        /// is appended at the end of the column collection.
        /// </summary>
        /// <param name="columnInfo"></param>
        /// <param name="index"></param>
        public void AddColumn( ColumnInfo columnInfo, int index )
        {
            // With no ColumnInfo, an auto-named string column is created; otherwise the ColumnInfo
            // is converted into a grid column. Either way the new column is wired for sync, listed
            // in the selector, made current and given validation on existing rows. A negative
            // index appends, and any other index inserts at that position.
            GridManaged.Column newColumn;

            if( columnInfo == null )
            {
                newColumn = new GridManaged.Column( this.ChooseColumnName(), typeof( string ) );
                // GetChoices and the selector handler unbox Tag as bool, so each column needs a
                // bool Tag.
                newColumn.Tag = true;

                if( index < 0 )
                    this.gridControl1.Columns.Add( newColumn );
                else
                    this.gridControl1.Columns.Insert( index, newColumn );
            }
            else
            {
                // Duplicate names are rejected with InvalidOperationException. The null path skips
                // this check because ChooseColumnName picks a free field name.
                if( this.gridControl1.Columns[ columnInfo.Name ] != null )
                    throw new InvalidOperationException( "A column with the specified name already exists." );

                newColumn = ColumnConverter.ColumnInfoToColumn( columnInfo, new GridManaged.Column( columnInfo.Name, columnInfo.DataType ) );

                if( index < 0 )
                    this.gridControl1.Columns.Add( newColumn );
                else
                    this.gridControl1.Columns.Insert( index, newColumn );
            }

            // These handlers mirror grid-side sort and width changes into columnPropertyGrid1's
            // edited ColumnInfo.
            newColumn.SortDirectionChanged += new System.EventHandler( this.newColumn_SortDirectionChanged );
            newColumn.WidthChanged += new System.EventHandler( this.newColumn_WidthChanged );

            this.winComboBoxColumnInfoSelector.Items.Add( new object[] { newColumn.Title } );
            // Making the column current raises CurrentColumnChanged, whose handler selects the
            // matching selector entry.
            this.gridControl1.CurrentColumn = newColumn;

            // Allow the validation of values entered in the new column's cells.
            for( int i = 0, n = this.gridControl1.DataRows.Count; i < n; i++ )
            {
                ( ( GridManaged.CellRow )this.gridControl1.DataRows[ i ] ).Cells[ newColumn.FieldName ].ValidationError += new Xceed.Grid.CellValidationErrorEventHandler( ItemsSelector_ValidationError );
            }

            this.UpdateActions();
        }

        /// <summary>
        /// Adds a new column at the end of the column collection. 
        /// </summary>
        /// <param name="columnInfo"></param>
        public void AddColumn( ColumnInfo columnInfo)
        {
            // Appends by passing -1, which the two-argument overload treats as "add at the end".
            this.AddColumn( columnInfo, -1 );
        }

       /// <summary>
        /// Iterates each of the columns in the grid control, and recreate the
        /// binding column informations accordingly.
        /// </summary>
        public void AssignColumnNames()
        {
            // Rebuilds the selector from the grid's column titles in collection order; any current
            // selection in it is lost.
            this.winComboBoxColumnInfoSelector.Items.Clear();

            for( int i = 0; i < this.gridControl1.Columns.Count; i++ )
            {
                this.winComboBoxColumnInfoSelector.Items.Add( new object[] { this.gridControl1.Columns[ i ].Title } );
            }
        }

        /// <summary>
        /// Setups the design grid (grid control used for designing) from a
        /// column list and an item list.
        /// </summary>
        /// <param name="columns"></param>
        /// <param name="itemList"></param>
        public void SetupDesignGrid( IList columns, IList itemList )
        {
            // BeginInit and EndInit bracket the full rebuild of columns, selector entries and
            // rows.
            this.gridControl1.BeginInit();

            int columnCount = 0;

            // Clear the columns.
            this.gridControl1.Columns.Clear();

            // Clear the items in the column selector dropdown
            this.winComboBoxColumnInfoSelector.Items.Clear();

            // Clear the rows
            this.gridControl1.DataRows.Clear();

            if( itemList != null && itemList.Count > 0 )
            {
                // The column count needed for the items is read from the first item only, and that
                // item must be a ComboBoxItem for the cast to succeed.
                columnCount = ( ( ComboBoxItem )itemList[ 0 ] ).ValueCount;
            }

            if( columns != null )
            {
                foreach( ColumnInfo columnInfo in columns )
                {
                    this.AddColumn( columnInfo );
                }
            }

            // Pads with auto-named columns when the items carry more values than the declared
            // columns. For example, one ColumnInfo and items with 3 values gives two extra
            // columns, numbered 1 and 2 in the loop.
            for( int i = this.gridControl1.Columns.Count; i < columnCount; i++ )
            {
                this.AddColumn( null );
            }

            if( itemList != null )
            {
                for( int i = 0, n = itemList.Count; i < n; i++ )
                {
                    // Each item becomes one new row, and EndEdit commits it. An entry that is not
                    // a ComboBoxItem still produces a row, but the row stays empty.
                    GridManaged.DataRow row = this.gridControl1.DataRows.AddNew();
                    ComboBoxItem item = itemList[ i ] as ComboBoxItem;

                    for( int j = 0; item != null && j < item.ValueCount; j++ )
                    {
                        // Values are placed by position, so value j lands in the j-th cell.
                        row.Cells[ j ].Value = item[ j ];
                    }

                    row.EndEdit();
                }
            }

            this.gridControl1.EndInit();
        }

        /// <summary>
        /// Replaces the combo box's columns and items with the grid's content. Columns are taken in
        /// visible order, so reordering columns in the grid reorders them in the combo box.
        /// </summary>
        public void GetChoices( WinComboBox comboBox )
        {
            IList columns = comboBox.Columns;
            IList items = comboBox.Items;

            GridManaged.Collections.ColumnList _columns = this.gridControl1.Columns;

            int columnCount = _columns.Count;

            columns.Clear();
            for( int i = 0; i < columnCount; i++ )
            {
                ColumnInfo ci = null;
                GridManaged.Column prevCol = _columns.GetColumnAtVisibleIndex( i );
                // Width, sort index, sort direction and the bool Tag are carried over with the
                // title and type.
                ci = new ColumnInfo( prevCol.Title, prevCol.DataType, prevCol.Width, prevCol.SortIndex, prevCol.SortDirection, (bool) prevCol.Tag );
                columns.Add( ci );
            }

            // Smart width adjustment is in force only while items are rebuilt. The finally block
            // restores the previous mode even if filling throws.
            Xceed.Editors.ColumnWidthAdjustment prevColumnWidthAdjustment = comboBox.ColumnWidthAdjustment;
            try
            {
                comboBox.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.Smart;

                items.Clear();
                object[] values;
                int k;
                // Rows come from GetSortedDataRows(true), so any sort the user applied in the grid
                // fixes the item order.
                foreach( GridManaged.DataRow row in this.gridControl1.GetSortedDataRows( true ) )
                {
                    values = new object[ _columns.Count ];
                    for( k = 0; k < columnCount; k++ )
                    {
                        // Cells are read by the FieldName of the column at each visible index, so
                        // the values line up with the ColumnInfo list built above.
                        values[ k ] = ( ( GridManaged.CellRow )row ).Cells[ _columns.GetColumnAtVisibleIndex( k ).FieldName ].Value;
                    }

                    // With zero columns no items are written, so removing every column also
                    // empties the item list.
                    if( columnCount > 0 )
                        items.Add( new ComboBoxItem( values ) );
                }
            }
            finally
            {
                comboBox.ColumnWidthAdjustment = prevColumnWidthAdjustment;
            }
        }

        /// <summary>
        /// After the user confirms, this deletes every selected row and then refreshes the buttons.
        /// </summary>
        private void btnDelete_Click( object sender, System.EventArgs e )
        {
            if( this.gridControl1.SelectedRows.Count > 0 )
            {
                if( System.Windows.Forms.MessageBox.Show( "Are you sure you want to delete the selected item(s)?", "Delete Item(s)", MessageBoxButtons.YesNo, MessageBoxIcon.Warning ) == DialogResult.Yes )
                {
                    // Index 0 is removed repeatedly because each removal shrinks SelectedRows; the
                    // loop ends when the selection is empty.
                    while( this.gridControl1.SelectedRows.Count > 0 )
                    {
                        this.gridControl1.SelectedRows[ 0 ].Remove();
                    }
                }
            }
            this.UpdateActions();
        }

        private void btnUndo_Click( object sender, System.EventArgs e )
        {
            // Discards pending edits on the current row, if it is a cell row being edited.
            GridManaged.CellRow row = this.gridControl1.CurrentRow as GridManaged.CellRow;
            if( row != null )
            {
                if( row.IsBeingEdited )
                    row.CancelEdit();
            }
            this.UpdateActions();
        }

        private void btnOK_Click( object sender, System.EventArgs e )
        {
            // Commits an edit still in progress so that the last typed value is kept. The form's
            // DialogResult comes from btnOK's DialogResult property.
            GridManaged.CellRow row = this.gridControl1.CurrentRow as GridManaged.CellRow;
            if( row != null )
            {
                if( row.IsBeingEdited )
                    row.EndEdit();
            }

            this.Close();
        }

        private void btnCancel_Click( object sender, System.EventArgs e )
        {
            // Closes with DialogResult.Cancel, taken from btnCancel's DialogResult property.
            this.Close();
        }

        /// <summary>
        /// Button rules in unbound mode: the move buttons need exactly one selected row and no
        /// sorted columns, Delete needs a selection, Minus needs a column, and Plus is always on.
        /// In bound mode, every editing button is off. btnAddItem is changed only in bound mode, so
        /// otherwise it keeps its designer state.
        /// </summary>
        private void UpdateActions()
        {
            if (m_comboBox == null)
                return;

            // The first selected row takes precedence; the current row is the fallback when
            // nothing is selected.
            GridManaged.DataRow dataRow = this.gridControl1.SelectedRows.Count > 0
                                              ? this.gridControl1.SelectedRows[ 0 ] as GridManaged.DataRow
                                              : this.gridControl1.CurrentRow as GridManaged.DataRow;                                                  

            if( m_comboBox.DataSource == null )
            {
                if( dataRow != null )
                {
                    if( this.gridControl1.SortedColumns.Count == 0 )
                    {
                        GridManaged.Collections.DataRowList dataRows = this.gridControl1.DataRows;
                        int rowIndex = dataRows.IndexOf( dataRow );

                        // For example, with 3 rows and the selected row at index 2, Down is
                        // disabled and Up is enabled.
                        this.btnMoveDown.Enabled = ( this.gridControl1.SelectedRows.Count == 1 ) && ( rowIndex < dataRows.Count - 1 );
                        this.btnMoveUp.Enabled = ( this.gridControl1.SelectedRows.Count == 1 ) && ( rowIndex > 0 );
                    }
                    else
                    {
                        this.btnMoveDown.Enabled = false;
                        this.btnMoveUp.Enabled = false;
                    }

                    this.btnDelete.Enabled = this.gridControl1.SelectedRows.Count > 0;
                }
                else
                {
                    this.btnMoveDown.Enabled = false;
                    this.btnMoveUp.Enabled = false;
                    this.btnDelete.Enabled = false;
                }

                this.btnMinus.Enabled = ( this.gridControl1.Columns.Count > 0 );
                this.btnPlus.Enabled = true;
            }
            else
            {
                this.btnAddItem.Enabled = false;
                this.btnMoveDown.Enabled = false;
                this.btnMoveUp.Enabled = false;
                this.btnDelete.Enabled = false;
                this.btnMinus.Enabled = false;
                this.btnPlus.Enabled = false;
            }
        }

        private void gridControl1_CurrentRowChanged( object sender, System.EventArgs e )
        {
            this.UpdateActions();
        }

        /// <summary>
        /// In unbound mode, this adds a string column with a free name. In bound mode, it offers
        /// the drop-down grid's data-source properties that have no column yet, and adds one typed
        /// column per chosen property.
        /// </summary>
        private void AddColumn()
        {
            if( m_comboBox.DataSource == null )
            {
                this.AddColumn( new ColumnInfo( this.ChooseColumnName(), typeof(string )) );
            }
            else
            {
                GridManaged.GridControl currentGrid = this.m_comboBox.DropDownControl;
                // The as cast gives null when the binding manager is not a CurrencyManager, and
                // that case is rejected below.
                CurrencyManager currencyManager = currentGrid.BindingContext[ currentGrid.DataSource, currentGrid.DataMember ] as CurrencyManager;

                if( currencyManager == null )
                    throw new InvalidOperationException( "Impossible to bind the combobox to the specified data source and member." );


                PropertyDescriptorCollection properties = currencyManager.GetItemProperties();

                BoundColumnAdditionSelector additionSelector = new BoundColumnAdditionSelector();
                additionSelector.Clear();

                foreach( PropertyDescriptor descriptor in properties )
                {
                    bool alreadyPresent = false;

                    for( int i = 0; i < this.gridControl1.Columns.Count && (!alreadyPresent); i++ )
                    {
                        String colTitle = this.gridControl1.Columns[ i ].Title;
                        
                        // Properties are matched to columns by DisplayName against Title. Skipping
                        // matches keeps AddColumn from throwing on a duplicate name.
                        if( colTitle == descriptor.DisplayName )
                        {
                            alreadyPresent = true;
                        }
                    }

                    if( ! alreadyPresent )
                        additionSelector.Add( new PropertyDescriptorContainer( descriptor ) );
                }

                if( additionSelector.ShowDialog() == DialogResult.OK )
                {
                    foreach( object item in additionSelector.SelectedItems )
                    {
                        PropertyDescriptor descriptor = ( ( PropertyDescriptorContainer )item ).Descriptor;
                        this.AddColumn( new ColumnInfo( descriptor.DisplayName, descriptor.PropertyType ) );
                    }
                }
            }
        }

        /// <summary>
        /// Swaps cell values rather than moving row objects, so both rows stay at their indexes.
        /// Both rows must have at least as many cells as the first one.
        /// </summary>
        private void SwapRows( GridManaged.CellRow one, GridManaged.CellRow two )
        {
            for( int i = 0; i < one.Cells.Count; i++ )
            {
                object tmp = one.Cells[ i ].Value;
                one.Cells[ i ].Value = two.Cells[ i ].Value;
                two.Cells[ i ].Value = tmp;
            }
        }

        /// <summary>
        /// Moves the current row's values up one place, then moves the current row and the
        /// selection along with them. Nothing happens while columns are sorted, matching the rule
        /// in UpdateActions.
        /// </summary>
        private void btnMoveUp_Click( object sender, System.EventArgs e )
        {
            GridManaged.Collections.DataRowList dataRows = this.gridControl1.DataRows;

            GridManaged.DataRow row = this.gridControl1.CurrentRow as GridManaged.DataRow;

            if( row != null )
            {
                if( this.gridControl1.SortedColumns.Count == 0 )
                {
                    int rowIndex = dataRows.IndexOf( row );

                    // Relies on UpdateActions disabling this button at index 0, so rowIndex - 1 is
                    // not negative.
                    GridManaged.DataRow prevRow = this.gridControl1.DataRows[ rowIndex - 1 ];

                    this.SwapRows( row, prevRow );
                    // The selection is cleared and set to the other row because the values moved
                    // while the row objects stayed in place.
                    this.gridControl1.SelectedRows.Clear();

                    this.gridControl1.CurrentRow = prevRow;
                    this.gridControl1.SelectedRows.Add( prevRow );
                }
            }
        }

        /// <summary>
        /// Mirror of btnMoveUp_Click. It relies on the button being disabled at the last index, so
        /// rowIndex + 1 stays in range.
        /// </summary>
        private void btnMoveDown_Click( object sender, System.EventArgs e )
        {
            GridManaged.Collections.DataRowList dataRows = this.gridControl1.DataRows;

            GridManaged.DataRow row = this.gridControl1.CurrentRow as GridManaged.DataRow;
            if( row != null )
            {
                if( this.gridControl1.SortedColumns.Count == 0 )
                {
                    int rowIndex = dataRows.IndexOf( row );

                    GridManaged.DataRow nextRow = this.gridControl1.DataRows[ rowIndex + 1 ];

                    this.SwapRows( row, nextRow );
                    this.gridControl1.SelectedRows.Clear();

                    this.gridControl1.CurrentRow = nextRow;
                    this.gridControl1.SelectedRows.Add( nextRow );
                }
            }
        }

        private void gridControl1_SelectedRowsChanged( object sender, System.EventArgs e )
        {
            this.UpdateActions();
        }

        private void btnPlus_Click( object sender, System.EventArgs e )
        {
            this.AddColumn();
            this.UpdateActions();
        }

        private void btnMinus_Click( object sender, System.EventArgs e )
        {
            this.RemoveColumn();
            this.UpdateActions();
        }

        /// <summary>
        /// Keeps the selector in step with the grid's current column. When there is no current
        /// column, the selector and the property grid are both cleared.
        /// </summary>
        private void gridControl1_CurrentColumnChanged( object sender, System.EventArgs e )
        {
            if( this.gridControl1.CurrentColumn != null )
            {
                // Select the column.
                foreach( ComboBoxItem item in this.winComboBoxColumnInfoSelector.Items )
                {
                    // The loop has no break, so if titles repeat, the last matching entry becomes
                    // selected.
                    if( ( ( object[] )item.Values )[ 0 ] as string == this.gridControl1.CurrentColumn.Title )
                    {
                        this.winComboBoxColumnInfoSelector.SelectedItem = item;
                    }
                }
            }
            else
            {
                this.winComboBoxColumnInfoSelector.SelectedItem = null;
                this.columnPropertyGrid1.EditedColumn = null;
            }
        }

        /// <summary>
        /// Appends an empty committed row in unbound mode. In bound mode the click does nothing.
        /// </summary>
        private void btnAddItem_Click( object sender, System.EventArgs e )
        {
            if( m_comboBox.DataSource == null )
            {
                GridManaged.DataRow newRow = this.gridControl1.DataRows.AddNew();
                newRow.EndEdit();
            }
        }

        /// <summary>
        /// Finds the grid column whose title matches the chosen entry, searching from the end. It
        /// then hands a ColumnInfo built from that column to the property grid.
        /// </summary>
        private void winComboBoxColumnInfoSelector_SelectedItemChanged( object sender, System.EventArgs e )
        {
            string columnTitle = this.winComboBoxColumnInfoSelector.SelectedValue as string;
            GridManaged.Column column = null;

            // Find the real column.
            for( int i = this.gridControl1.Columns.Count - 1; i > -1; i-- )
            {
                column = this.gridControl1.Columns[ i ];
                if( column.Title == columnTitle )
                    break;
            }

            if( column != null )
            {
                // Be sure to create a copy of the column.
                ColumnInfo columnInfo = new ColumnInfo( column.Title, column.DataType, column.Width, column.SortIndex, column.SortDirection, ( bool )column.Tag );
                columnInfo.InternalSetColumn( column );
                this.columnPropertyGrid1.EditedColumn = columnInfo;
            }
        }

        /// <summary>
        /// When the column being edited in the side panel matches the sender by title, its sort
        /// direction is updated. The value is written only when it differs. The panel is refreshed
        /// unless its layout is suspended, and the buttons are updated because sorting affects the
        /// move buttons.
        /// </summary>
        public void newColumn_SortDirectionChanged( object sender, EventArgs e )
        {
            GridManaged.Column editedColumn = sender as GridManaged.Column;

            if( editedColumn != null )
            {
                if( this.columnPropertyGrid1.EditedColumn.Name == editedColumn.Title )
                {
                    if( this.columnPropertyGrid1.EditedColumn.SortDirection != editedColumn.SortDirection )
                    {
                        this.columnPropertyGrid1.EditedColumn.SortDirection = editedColumn.SortDirection;
                    }
                }
            }

            if( !this.columnPropertyGrid1.LayoutSuspended() )
            {
                this.columnPropertyGrid1.Refresh();
            }

            this.UpdateActions();
        }

        /// <summary>
        /// Same sync as the sort handler, but for Width. UpdateActions is not called, because width
        /// does not affect any button rule.
        /// </summary>
        public void newColumn_WidthChanged( object sender, EventArgs e )
        {
            GridManaged.Column editedColumn = sender as GridManaged.Column;

            if( editedColumn != null )
            {
                if( this.columnPropertyGrid1.EditedColumn.Name == editedColumn.Title )
                {
                    if( this.columnPropertyGrid1.EditedColumn.Width != editedColumn.Width )
                    {
                        this.columnPropertyGrid1.EditedColumn.Width = editedColumn.Width;
                    }
                }
            }

            if( !this.columnPropertyGrid1.LayoutSuspended() )
            {
                this.columnPropertyGrid1.Refresh();
            }
        }

        /// <summary>
        /// The sender is expected to be the grid's SortedColumnList. If the edited column is among
        /// the sorted ones, its SortIndex is copied into the ColumnInfo. UpdateActions follows
        /// because the sorted-column count gates the move buttons.
        /// </summary>
        private void gridControl1_SortedColumnsChanged( object sender, System.EventArgs e )
        {
            GridManaged.Collections.SortedColumnList sortedCols = ( sender as GridManaged.Collections.SortedColumnList );

            if( sortedCols != null )
            {
                if( this.columnPropertyGrid1.EditedColumn != null )
                {
                    GridManaged.Column col = this.gridControl1.Columns[ this.columnPropertyGrid1.EditedColumn.Name ];

                    if( sortedCols.Contains( col ) )
                    {
                        this.columnPropertyGrid1.EditedColumn.SortIndex = col.SortIndex;
                    }
                }
            }

            if( !this.columnPropertyGrid1.LayoutSuspended() )
            {
                this.columnPropertyGrid1.Refresh();
            }

            this.UpdateActions();
        }

        /// <summary>
        /// Attached to every data cell by AddColumn and gridControl1_AddingDataRow. It shows a
        /// type-mismatch message and then sets e.CancelEdit to false.
        /// </summary>
        public void ItemsSelector_ValidationError( object sender, Xceed.Grid.CellValidationErrorEventArgs e )
        {
            System.Windows.Forms.MessageBox.Show( "The provided value does not match column's datatype.", "Validation Error" );
            e.CancelEdit = false;
        }

        /// <summary>
        /// Hooks validation on each cell of a row being added. This is the counterpart of the loop
        /// in AddColumn that covers rows which already exist.
        /// </summary>
        private void gridControl1_AddingDataRow( object sender, Xceed.Grid.AddingDataRowEventArgs e )
        {
            foreach( GridManaged.Cell cell in ( ( GridManaged.CellRow )e.DataRow ).Cells )
            {
                cell.ValidationError += new Xceed.Grid.CellValidationErrorEventHandler( this.ItemsSelector_ValidationError );
            }
        }
    }
}
