/*
 * Designer for a Group component. Its Add group and Add row... verbs both forward to the
 * GridControlEditor that AllEditors holds for the group's grid. The group's header and footer rows
 * are reported as its associated components.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design;

using Xceed.Grid;
using Xceed.Grid.Design;

namespace Xceed.Grid.Design
{
  internal class GroupDesigner : GridElementDesigner
  {
    #region Variables

    /// <summary>
    /// Created on the first use of Add row..., bound to the editor at that time, and reused
    /// afterwards.
    /// </summary>
    private AddRowContextMenu m_addRowMenu = null;

    #endregion

    #region Verbs Property

    public override DesignerVerbCollection Verbs
    {
      get
      {
        // A new collection, with handlers bound to this designer, is built on every read.
        DesignerVerbCollection designerVerbCollection = new DesignerVerbCollection();

        designerVerbCollection.AddRange( new DesignerVerb[]
          {
            new DesignerVerb("Add group", new EventHandler(GroupDesigner_AddGroupVerb) ),
            new DesignerVerb("Add row...", new EventHandler(GroupDesigner_AddRowVerb) )
          } );

        return designerVerbCollection;
      }
    }

    #endregion

    #region AssociatedComponents Property

    public override ICollection AssociatedComponents
    {
      get
      {
        // Rebuilt on each read, with header rows listed before footer rows.
        ArrayList associatedComponents = new ArrayList();

        associatedComponents.AddRange(
          ( ( Group )this.Component ).HeaderRows );

        associatedComponents.AddRange(
          ( ( Group )this.Component ).FooterRows );

        return associatedComponents;
      }
    }

    #endregion

    private GridControl GridControl
    {
      get
      {
        return ( ( Group )this.Component ).GridControl;
      }
    }

    /// <summary>
    /// Throws when the group is not attached to a grid. Otherwise it looks the grid up in
    /// AllEditors.Editors, and the result is null if the entry is not a GridControlEditor.
    /// </summary>
    private GridControlEditor Editor
    {
      get
      {
        GridControl gridControl = this.GridControl;

        if( gridControl == null )
        {
          // DO NOT LOCALIZE
          throw new System.Exception( "Internal error in the grid designer. (68)" );
        }

        return AllEditors.Editors[ gridControl ] as GridControlEditor;
      }
    }

    private void GroupDesigner_AddGroupVerb( object sender, EventArgs e )
    {
      this.Editor.AddGroup();
    }

    private void GroupDesigner_AddRowVerb( object sender, EventArgs e )
    {
      if( m_addRowMenu == null )
      {
        m_addRowMenu = new AddRowContextMenu();
        m_addRowMenu.GridControlEditor = this.Editor;
      }

      this.Editor.ShowContextMenu( m_addRowMenu );
    }
  }
}
