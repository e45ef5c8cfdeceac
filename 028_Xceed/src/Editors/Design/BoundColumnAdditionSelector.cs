/*
 * Presents a resizable dialog with a list box from which the user picks a bound column to add. A
 * caller fills the list with Clear and Add, shows the form, and on the OK result (returned by the
 * Add button) reads the choice through SelectedItems or ShouldAdd. The list is filled only by
 * callers; the form adds nothing itself.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using Xceed.Editors;
using Xceed.Grid;
using Xceed.Grid.Collections;
using Xceed.Utils.Collections;

namespace Xceed.Editors.Design
{
  /// <summary>
  /// Summary description for colSelectionForm.
  /// </summary>
  internal class BoundColumnAdditionSelector : System.Windows.Forms.Form
  {
    private System.Windows.Forms.Label label1;
    private System.Windows.Forms.ListBox listBox1;
    /// <summary>
    /// Required designer variable.
    /// </summary>
    private System.ComponentModel.IContainer components;
    private System.Windows.Forms.ToolTip toolTip1;
    private Xceed.Editors.WinButton btnCancel;
    private Xceed.Editors.WinButton btnOK;

    public BoundColumnAdditionSelector()
    {
      //
      // Required for Windows Form Designer support
      //
      InitializeComponent();
    }

    /// <summary>
    /// Clean up any resources being used.
    /// </summary>
    protected override void Dispose( bool disposing )
    {
      if( disposing )
      {
        if( components != null )
        {
          components.Dispose();
        }
      }
      base.Dispose( disposing );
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
			this.listBox1 = new System.Windows.Forms.ListBox();
			this.label1 = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point(93, 217);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(72, 24);
			this.btnCancel.TabIndex = 30;
			this.btnCancel.Text = "Cancel";
			this.toolTip1.SetToolTip(this.btnCancel, "Ignore changes");
			// 
			// btnOK
			// 
			this.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.btnOK.Location = new System.Drawing.Point(8, 217);
			this.btnOK.Name = "btnOK";
			this.btnOK.Size = new System.Drawing.Size(75, 24);
			this.btnOK.TabIndex = 20;
			this.btnOK.Text = "Add";
			this.toolTip1.SetToolTip(this.btnOK, "Submit Changes");
			// 
			// listBox1
			// 
			this.listBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.listBox1.IntegralHeight = false;
			this.listBox1.Location = new System.Drawing.Point(5, 30);
			this.listBox1.Name = "listBox1";
			this.listBox1.Size = new System.Drawing.Size(166, 186);
			this.listBox1.TabIndex = 10;
			// 
			// label1
			// 
			this.label1.Location = new System.Drawing.Point(8, 8);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(168, 16);
			this.label1.TabIndex = 27;
			this.label1.Text = "Choose bound column to add";
			// 
			// BoundColumnAdditionSelector
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(176, 246);
			this.Controls.Add(this.label1);
			this.Controls.Add(this.listBox1);
			this.Controls.Add(this.btnOK);
			this.Controls.Add(this.btnCancel);
			this.DockPadding.Bottom = 30;
			this.DockPadding.Left = 5;
			this.DockPadding.Right = 5;
			this.DockPadding.Top = 30;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow;
			this.MinimumSize = new System.Drawing.Size(184, 272);
			this.Name = "BoundColumnAdditionSelector";
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Add Bound Column";
			this.ResumeLayout(false);

		}
    #endregion

    #region ...Properties

    public ListBox.SelectedObjectCollection SelectedItems
    {
      get
      {
        return this.listBox1.SelectedItems;
      }
    }

    #endregion

    #region PublicMethods

    /// <summary>
    /// Empties the list so the same dialog can be refilled before it is shown again.
    /// </summary>
    public void Clear()
    {
      this.listBox1.Items.Clear();
    }

    public void Add( object o )
    {
      this.listBox1.Items.Add( o );
    }

    /// <summary>
    /// True only when a selected item equals the given field name; since the list box keeps its
    /// default single selection mode, at most one name can match.
    /// </summary>
    public bool ShouldAdd( string fieldName )
    {
      return ( this.listBox1.SelectedItems.Contains( fieldName ) );
    }

    #endregion


  }
}
