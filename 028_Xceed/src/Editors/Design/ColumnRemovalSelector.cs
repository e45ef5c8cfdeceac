/*
 * Presents a resizable dialog where columns of a WinComboBox are picked for removal from a
 * multi-select list. A caller fills the list with Clear and Add, shows the form, and after an OK
 * result asks ShouldRemove about each item. The Remove button asks for confirmation first and
 * turns a declined confirmation into a Cancel result.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Collections;
using System.ComponentModel;
using Xceed.Editors;

namespace Xceed.Editors.Design
{
	/// <Summary>
	/// Displays a dialog used to remove columns from a WinComboBox control.
	/// </Summary>
	internal class ColumnRemovalSelector : System.Windows.Forms.Form
	{
		public ColumnRemovalSelector()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(disposing)	{
				if(components != null)
					components.Dispose();
			}
			base.Dispose(disposing);
		}

		private System.ComponentModel.IContainer components;

		#region Controls

		private System.Windows.Forms.ToolTip toolTip1;
		private Xceed.Editors.WinButton btnCancel;
		private Xceed.Editors.WinButton btnOK;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.ListBox listBox1;

		#endregion

		#region Designer generated code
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
			this.listBox1 = new System.Windows.Forms.ListBox();
			this.label1 = new System.Windows.Forms.Label();
			this.SuspendLayout();

			// btnCancel
			this.btnCancel.Anchor = ( System.Windows.Forms.AnchorStyles.Bottom );
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point( 120, 216 );
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size( 75, 24 );
			this.btnCancel.TabIndex = 30;
			this.btnCancel.Text = "Cancel";
			this.toolTip1.SetToolTip( this.btnCancel, "Ignore changes" );

			// btnOK
			this.btnOK.Anchor = ( System.Windows.Forms.AnchorStyles.Bottom );
			this.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.btnOK.Location = new System.Drawing.Point( 24, 216 );
			this.btnOK.Name = "btnOK";
			this.btnOK.Size = new System.Drawing.Size( 75, 24 );
			this.btnOK.TabIndex = 20;
			this.btnOK.Text = "Remove";
			this.toolTip1.SetToolTip( this.btnOK, "Submit Changes" );
			this.btnOK.Click += new System.EventHandler(btnDelete_Click);

			// listBox1
			this.listBox1.IntegralHeight = false;
			this.listBox1.Location = new System.Drawing.Point( 32, 32 );
			this.listBox1.Name = "listBox1";
			this.listBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple;
			this.listBox1.Size = new System.Drawing.Size( 152, 176 );
			this.listBox1.TabIndex = 10;
			
			// label1
			this.label1.Location = new System.Drawing.Point( 40, 8 );
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size( 144, 23 );
			this.label1.TabIndex = 27;
			this.label1.Text = "Select columns to remove";

			// ColumnRemovalSelector
			this.AutoScaleBaseSize = new System.Drawing.Size( 5, 13 );
			this.ClientSize = new System.Drawing.Size( 224, 245 );
			this.Controls.Add( this.label1 );
			this.Controls.Add( this.listBox1 );
			this.Controls.Add( this.btnOK );
			this.Controls.Add( this.btnCancel );
			this.DockPadding.Bottom = 30;
			this.DockPadding.Left = 5;
			this.DockPadding.Right = 5;
			this.DockPadding.Top = 68;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow;
			this.MinimumSize = new System.Drawing.Size( 80, 80 );
			this.Name = "ColumnRemovalSelector";
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Remove Columns";

			this.ResumeLayout( false );
		}
		#endregion

		#region Public methods and properties

		public ICollection Items
		{
			get
			{
				return this.listBox1.Items;
			}
		}

		public void Clear()
		{
			this.listBox1.Items.Clear();
		}

		public void Add( object o )
		{
			this.listBox1.Items.Add( o );
		}

		/// <summary>
		/// Membership is tested against the items selected when the dialog closed, so the answer
		/// means something only after ShowDialog has returned OK.
		/// </summary>
		public bool ShouldRemove( object item )
		{
			return this.listBox1.SelectedItems.Contains( item );
		}

		#endregion

		#region Private methods and properties

		#region Events
		/// <summary>
		/// With nothing selected no prompt appears and the button's OK result stands; answering No
		/// sets Cancel so the caller keeps every column.
		/// </summary>
		private void btnDelete_Click( object sender, EventArgs e )
		{
			if( this.listBox1.SelectedItems.Count > 0 )
			{
				if( MessageBox.Show( "Are you sure you want to delete selected column(s)?", "Delete column(s)", MessageBoxButtons.YesNo, MessageBoxIcon.Warning ) != DialogResult.Yes )
				{
					this.DialogResult = DialogResult.Cancel;
				}
			}
		}
		#endregion


		#endregion
	}
}
