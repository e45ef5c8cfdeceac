/*
 * Designer-side copy of a Group that remembers the persisted Group it stands for. Mouse actions on
 * its side margin go to the enclosing GridControlEditor. Pressing selects the persisted group and
 * a right-button release shows the context menu. Entering and leaving update the selection glyph,
 * tooltip and highlighted element. A double-click runs the persisted group's designer default
 * action. Copies made through CreateInstance keep the same persisted group.
 */
using System;
using System.ComponentModel.Design;
using System.Windows.Forms;

namespace Xceed.Grid.Design
{
  internal class GroupEditor : Group
  {
    #region Private Variables
    private Group m_persistedGroup = null;
    #endregion


    #region Constructors
    public GroupEditor( Group persistedGroup )
    {
      m_persistedGroup = persistedGroup;
    }
    #endregion

    #region Properties

    public Group PersistedGroup
    {
      get
      {
        return m_persistedGroup;
      }
    }

    #endregion

    #region Protected methods

    /// <summary>
    /// Detaches the source group's margin handlers from this copy's SideMargin and attaches this
    /// copy's own, so margin events reach this instance. Removing a handler that is not attached
    /// has no effect.
    /// </summary>
    protected GroupEditor( GroupEditor group )
      : base( group )
    {
      m_persistedGroup = group.PersistedGroup;

      // remove the handlers of the source group from the events of SideMargin.
      this.SideMargin.MouseDown -= group.Margin_MouseDown;
      this.SideMargin.MouseUp -= group.Margin_MouseUp;
      this.SideMargin.MouseEnter -= group.Margin_MouseEnter;
      this.SideMargin.MouseLeave -= group.Margin_MouseLeave;
      this.SideMargin.DoubleClick -= group.Margin_DoubleClick;

      // Add the handlers specific to GroupEditor
      this.SideMargin.MouseDown += this.Margin_MouseDown;
      this.SideMargin.MouseUp += this.Margin_MouseUp;
      this.SideMargin.MouseEnter += this.Margin_MouseEnter;
      this.SideMargin.MouseLeave += this.Margin_MouseLeave;
      this.SideMargin.DoubleClick += this.Margin_DoubleClick;
    }

    /// <summary>
    /// Builds the copy with the copy constructor, so copies stay GroupEditors tied to the same
    /// persisted group.
    /// </summary>
    protected override Group CreateInstance()
    {
      return new GroupEditor( this );
    }

    #endregion

    #region Event handlers

    private void Margin_DoubleClick( object sender, EventArgs e )
    {
      GridControlEditor editor = ParentGridEditor;

      if( editor != null )
      {
        // The designer is looked up for the persisted group, not for this copy, so the default
        // action applies to the real component.
        IDesigner designer = editor.DesignerHost.GetDesigner( this.PersistedGroup );
        if( designer != null )
        {
          designer.DoDefaultAction();
        }
      }
    }

    private void Margin_MouseDown( object sender, MouseEventArgs e )
    {
      GridControlEditor editor = ParentGridEditor;

      if( editor != null )
        editor.SelectComponent( m_persistedGroup, false );
    }

    private void Margin_MouseUp( object sender, MouseEventArgs e )
    {
      if( e.Button == System.Windows.Forms.MouseButtons.Right )
      {
        GridControlEditor editor = ParentGridEditor;

        if( editor != null )
          editor.ShowContextMenu();
      }
    }

    private void Margin_MouseEnter( object sender, EventArgs e )
    {
      GridControlEditor editor = ParentGridEditor;

      if( editor != null )
      {
        editor.ShowGridSelectionGlyph();
        editor.SetTooltip( m_persistedGroup, false );
        // The sender is cast to VisualGridElement, so this handler expects the margin to raise the
        // event itself.
        editor.HighlightedElement = ( VisualGridElement )sender;
      }
    }

    private void Margin_MouseLeave( object sender, EventArgs e )
    {
      GridControlEditor editor = ParentGridEditor;

      if( editor != null )
      {
        editor.ShowGridSelectionGlyph();
        editor.SetTooltip( string.Empty );
        editor.HighlightedElement = null;
      }
    }

    #endregion

    #region Private methods

    /// <summary>
    /// Walks up the Parent chain from the group's GridControl. Returns null when there is no grid
    /// or no enclosing GridControlEditor, and each handler then does nothing.
    /// </summary>
    private GridControlEditor ParentGridEditor
    {
      get
      {
        Control parent = this.GridControl;

        while( parent != null && !( parent is GridControlEditor ) )
          parent = parent.Parent;

        return parent as GridControlEditor;
      }
    }
    #endregion
  }
}
