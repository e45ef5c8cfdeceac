/*
 * Keeps the designer's on-screen grid in step with the persisted grid components by handling the
 * designer's component change service events. Changes to components outside this grid are ignored
 * through IsChildComponent and IsChildDetailComponent. Before a change, linked size properties are
 * announced as changing as well. After a change, the new value is copied onto the matching
 * template and built editor objects, or the grid is rebuilt or reloaded. Before and after a
 * removal, the type-specific pre-destroy and post-destroy steps run. A paint handler draws the row
 * being dragged, and a nested Windows mouse hook forwards mouse moves to controls inside the
 * registered editors.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Drawing;
using System.Drawing.Design;
using System.Runtime.InteropServices;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using Xceed.Editors.Design;
using Xceed.Utils.Collections;
using Xceed.Utils.Win32;
using Xceed.Utils.Windows;

using Xceed.Grid;
using Xceed.Grid.Design;

namespace Xceed.Grid.Design
{
  // Class that represents the IDE designer.
  internal partial class GridControlEditor : Xceed.UI.ThemedControl
  {
    #region ChangeService events handlers

    /// <summary>
    /// For a Row, a change to MinHeight or MaxHeight also announces a change to the other bound,
    /// and to Height when AutoHeightMode is None. For a Column, a change to MinWidth or MaxWidth
    /// always also announces MaxWidth or MinWidth, plus Width. Listeners are told about the linked
    /// properties before the value moves. A change with a null Member announces nothing extra.
    /// </summary>
    private void m_changeService_ComponentChanging( object sender, ComponentChangingEventArgs e )
    {
      if( !IsChildComponent( e.Component ) && !IsChildDetailComponent( e.Component ) )
        return;

      if( e.Member != null )
      {
        if( e.Component is Row )
        {
          if( e.Member.Name == nameof(GridElement.MinHeight) )
          {
            InvokeComponentChanging( e.Component, nameof( Row.MaxHeight ) );
            if( ( ( Row )e.Component ).AutoHeightMode == AutoHeightMode.None )
              InvokeComponentChanging( e.Component, nameof( Row.Height ) );
          }
          else if( e.Member.Name == nameof( GridElement.MaxHeight ) )
          {
            InvokeComponentChanging( e.Component, nameof( Row.MinHeight ) );
            if( ( ( Row )e.Component ).AutoHeightMode == AutoHeightMode.None )
              InvokeComponentChanging( e.Component, nameof( Row.Height ) );
          }
        }
        else if( e.Component is Column )
        {
          Column column = e.Component as Column;

          if( e.Member.Name == nameof( GridElement.MinWidth ) )
          {
              InvokeComponentChanging( e.Component, nameof( Column.MaxWidth ) );
              InvokeComponentChanging( e.Component, nameof( Column.Width ) );
          }
          else if( e.Member.Name == nameof( GridElement.MaxWidth ) )
          {
            InvokeComponentChanging( e.Component, nameof( Column.MinWidth ) );
            InvokeComponentChanging( e.Component, nameof( Column.Width ) );
          }
        }
      }
    }


    /// <summary>
    /// Chooses one update path for each change. Components that have a template editor and a named
    /// member take the ApplyToDesigner split. GridControl, DetailGrid, GroupMargin and header or
    /// footer rows are updated in place. Everything else falls back to a full LoadIDEGrid.
    /// </summary>
    private void m_changeService_ComponentChanged( object sender, ComponentChangedEventArgs e )
    {
      if( !IsChildComponent( e.Component ) && !IsChildDetailComponent( e.Component ) )
        return;

      // Held true until the finally block, so code run by the updates below can see that a
      // component change is being processed. The flag is cleared even if an update throws.
      m_inComponentChanged = true;
      try
      {
        object builtEditor = GetBuiltEditorOf( e.Component as IComponent );
        object templateEditor = GetTemplateEditorOf( e.Component as IComponent );

        // Only properties marked ApplyToDesignerAttribute.Yes are looked up. prop therefore stays
        // null for members that the designer copies do not mirror, and that null selects the
        // ApplyToDesignerFalse path below.
        PropertyDescriptorCollection collection = TypeDescriptor.GetProperties( e.Component, new Attribute[] { ApplyToDesignerAttribute.Yes } );
        PropertyDescriptor prop = null;
        if( e.Member != null )
        {
          prop = collection[ e.Member.Name ];
        }

        // Update of template, built editors.
        if( templateEditor != null && e.Member != null )
        {
          if( prop == null )
            ComponentChangedWithApplyToDesignerFalse( templateEditor, builtEditor, e );
          else
            ComponentChangedWithApplyToDesignerTrue( templateEditor, builtEditor, prop, e );
        }

        else if( e.Component is GridControl && e.Member != null )
        {
          GridControlChanged( prop, e );
        }
        else if( e.Component is DetailGrid && e.Member != null )
        {
          DetailGridChanged( prop, ( DetailGrid )e.Component, ( DetailGrid )templateEditor, e );
        }
        else if( e.Component is GroupMargin && prop != null )
        {
          // A GroupMargin or a header or footer row is updated only for mirrored properties, and a
          // repaint is enough.
          UpdateEditorGroupMargin( ( GroupMargin )e.Component, prop );
          this.IDEGridControl.Invalidate( true ); //also takes care of detail grids since they are set as dirty automatically by the grid control!
        }

        else if( e.Component is Row
          && ( ( ( Row )e.Component ).Location == RowLocation.InHeader ||
          ( ( Row )e.Component ).Location == RowLocation.InFooter ) && prop != null )
        {
          UpdateEditorRow( ( Row )e.Component, prop );
          this.IDEGridControl.Invalidate( true ); //also takes care of detail grids since they are set as dirty automatically by the grid control!
        }
        else
        {
          // Also reached by any change with a null Member. In that case prop is null, so none of
          // the branches above match and the whole IDE grid is reloaded.
          this.LoadIDEGrid();
        }
      }
      finally
      {
        m_inComponentChanged = false;
      }
    }

    /// <summary>
    /// Handles changes to members that the designer copies do not mirror. Only a Column, a
    /// DetailGrid, or the Value of a ColumnManagerCell does anything here. For a Column, a change
    /// whose new value equals the old one is ignored.
    /// </summary>
    private void ComponentChangedWithApplyToDesignerFalse( object templateEditor, object builtEditor, ComponentChangedEventArgs e )
    {
      if( e.Component is Column )
      {
        if( !object.Equals( e.NewValue, e.OldValue ) )
        {
          Column column = e.Component as Column;

          bool regenerateEditor = false;

          // Renaming FieldName deselects everything and retargets each group template that grouped
          // by the old name. For example, groups on "Name" follow a rename to "FullName". The
          // designer is then reloaded.
          if( e.Member.Name == nameof( Column.FieldName ) )
          {
            regenerateEditor = true;

            UnSelectAllComponents();

            // Also change the Groups
            foreach( Group group in ( ( GridElement )column ).ParentGrid.GroupTemplates )
            {
              if( group.GroupBy == ( string )e.OldValue )
                group.GroupBy = ( string )e.NewValue;
            }
          }
          else if( e.Member.Name == nameof( Column.DataType ) )
          {
            // A new DataType destroys the current editor and viewer managers in the designer host,
            // resets both, and then reloads the designer.
            regenerateEditor = true;

            if( column.CellEditorManager != null )
              DesignerHost.DestroyComponent( column.CellEditorManager );

            if( column.CellViewerManager != null )
              DesignerHost.DestroyComponent( column.CellViewerManager );

            column.ResetCellEditorManager();
            column.ResetCellViewerManager();
          }
          else if( e.Member.Name == nameof( Column.CellEditorManager ) ||
              e.Member.Name == nameof( Column.CellViewerManager ) )
          {
            // This is a reference comparison. The replaced manager is destroyed. The new manager
            // is added to the container only when the descriptor reports that the value should be
            // serialized.
            if( e.OldValue != e.NewValue )
            {
              if( e.OldValue != null )
                DesignerHost.DestroyComponent( e.OldValue as IComponent );

              if( e.NewValue != null && (( PropertyDescriptor )e.Member).ShouldSerializeValue(e.Component) )
                DesignerHost.Container.Add( e.NewValue as IComponent );
            }
          }

          // Reload runs once, after the FieldName or DataType handling, not from inside each
          // branch.
          if( regenerateEditor )
            DesignerLoader.Reload();
        }
      }
      else if( e.Component is DetailGrid && e.Member != null )
      {
        this.DetailGridChangedWithApplyToDesignerFalse( ( DetailGrid )e.Component,
          ( DetailGrid )templateEditor, e );
      }
      else if( e.Component is ColumnManagerCell && e.Member.Name == nameof( Cell.Value ) )
      {
        ColumnManagerCellValueChanged( ( ColumnManagerCell )e.Component,
          ( ColumnManagerCell )templateEditor, ( ColumnManagerCell )builtEditor, e );
      }
    }

    /// <summary>
    /// Copies a mirrored property from the persisted component onto its template editor and, where
    /// one exists, its built editor. A serialized value is set; a value that should not be
    /// serialized is reset instead. m_suppressComponentModification stays true throughout. Any
    /// exception, such as one from a read-only property, is swallowed, so the follow-up steps
    /// inside the try are skipped after a failure.
    /// </summary>
    private void ComponentChangedWithApplyToDesignerTrue( object templateEditor, object builtEditor, PropertyDescriptor prop, ComponentChangedEventArgs e )
    {
      try
      {
        m_suppressComponentModification = true;

        if( prop.ShouldSerializeValue( e.Component ) )
        {
          prop.SetValue( templateEditor, e.NewValue );

          // When setting, a GridElementStyle template and the GroupBy member leave the built
          // editor untouched. When resetting, only GroupBy does. A GroupBy change reaches the
          // built grid through the Build call further down.
          if( ( builtEditor != null ) && !( templateEditor is GridElementStyle ) && ( e.Member.Name != nameof( Group.GroupBy ) ) )
            prop.SetValue( builtEditor, e.NewValue );
        }
        else
        {
          prop.ResetValue( templateEditor );

          if( ( builtEditor != null ) && ( e.Member.Name != nameof( Group.GroupBy ) ) )
            prop.ResetValue( builtEditor );
        }

        if( e.Component is DetailGrid )
        {
          if( ( e.Member.Name == nameof( DetailGrid.Title ) ) && ( builtEditor != null ) )
            Build( true );
        }
        else if( e.Component is Column && ( e.Member.Name == nameof( Column.CanBeGrouped ) ) && !( bool )e.NewValue )
        {
          Column column = e.Component as Column;

          foreach( Group group in ( ( GridElement )column ).ParentGrid.GroupTemplates )
          {
            if( group.GroupBy == column.FieldName )
            {
              //Some groups are grouping by this column, remove them
              UpdateGrouping( true );
              break;
            }
          }
        }
        // Matches the announcements made in ComponentChanging by sending ComponentChanged for the
        // linked bound and Height. For a Row, Height is notified here whatever its AutoHeightMode.
        if( e.Component is Row )
        {
          if( e.Member.Name == nameof( GridElement.MinHeight ) )
          {
            this.InvokeComponentChanged( e.Component, nameof( Row.MaxHeight ) );
            this.InvokeComponentChanged( e.Component, nameof( Row.Height ) );
          }

          if( e.Member.Name == nameof( GridElement.MaxHeight ) )
          {
            this.InvokeComponentChanged( e.Component, nameof( Row.MinHeight ) );
            this.InvokeComponentChanged( e.Component, nameof( Row.Height ) );
          }
        }
        if( e.Component is Column )
        {
          if( e.Member.Name == nameof( GridElement.MinWidth ) )
          {
            this.InvokeComponentChanged( e.Component, nameof( Column.MaxWidth ) );
            this.InvokeComponentChanged( e.Component, nameof( Column.Width ) );
          }
          if( e.Member.Name == nameof( GridElement.MaxWidth ) )
          {
            this.InvokeComponentChanged( e.Component, nameof( Column.MinWidth ) );
            this.InvokeComponentChanged( e.Component, nameof( Column.Width ) );
          }
        }
      }
      catch( Exception )
      {
        //Some properties may not be settable if they are readonly
      }
      finally
      {
        m_suppressComponentModification = false;
      }


      // A rebuild is needed when GroupBy changed, when a DataRow or DataCell changed while data
      // row template styles exist, or when a height bound changed on a row with automatic height.
      // A style change only needs a repaint.
      if( ( ( e.Component is Group ) && ( e.Member.Name == nameof( Group.GroupBy ) ) )
        || ( ( ( e.Component is DataRow ) || ( e.Component is DataCell ) ) && ( PersistedGridControl.DataRowTemplateStyles.Count > 0 ) )
        || ( ( ( e.Component is Row ) )
        && ( ( e.Member.Name == nameof( Row.MaxHeight ) || e.Member.Name == nameof( Row.MinHeight ) )
        && ( ( ( Row )e.Component ).AutoHeightMode != AutoHeightMode.None ) ) ) )
      {
        Build( true );
      }
      else if( templateEditor is GridElementStyle )
      {
        IDEGridControl.Invalidate();
      }

      // Runs after every path, including the one where the copy threw.
      m_gridAssistant.UpdateSize();
    }

    /// <summary>
    /// Before a GridElement or VisualGridElementStyle is destroyed, runs its type-specific
    /// pre-destroy step together with its template editor. Only the first matching type branch
    /// runs.
    /// </summary>
    private void m_changeService_ComponentRemoving( object sender, ComponentEventArgs e )
    {
      if( !IsChildComponent( e.Component ) && !IsChildDetailComponent( e.Component ) )
        return;

      if( ( e.Component is GridElement ) || ( e.Component is VisualGridElementStyle ) )
      {
        object templateEditor = GetTemplateEditorOf( e.Component );

        if( e.Component is Row )
        {
          Row row = ( Row )e.Component;
          PreDestroyRow( row, templateEditor as Row );
        }
        else if( e.Component is Column )
        {
          Column column = ( Column )e.Component;
          PreDestroyColumn( column, templateEditor as Column );
        }
        else if( e.Component is Group )
        {
          Group group = ( Group )e.Component;
          PreDestroyGroup( group, templateEditor as GroupEditor );
        }
        else if( e.Component is Cell )
        {
          Cell cell = ( Cell )e.Component;
          PreDestroyCell( cell );
        }
        else if( e.Component is VisualGridElementStyle )
        {
          VisualGridElementStyle dataRowStyle = ( VisualGridElementStyle )e.Component;
          PreDestroyDataRowStyle( dataRowStyle, templateEditor as VisualGridElementStyle );
        }
        else if( e.Component is DetailGrid )
        {
          DetailGrid detailGrid = ( DetailGrid )e.Component;
          PreDestroyDetailGrid( detailGrid, templateEditor as DetailGridEditor );
        }

        // Cells and detail grids keep their entry in m_templateEditorDictionary at this point.
        // Every other removed element drops its template editor here.
        if( ( templateEditor != null ) && !( e.Component is Cell ) && !( e.Component is DetailGrid ) )
        {
          m_templateEditorDictionary.Remove( templateEditor );
        }
      }
    }

    /// <summary>
    /// A serialized Value is pushed to both the template and the built cell. A Value that should
    /// not be serialized instead resets the parent column's Title, when the cell has a parent
    /// column and the column has that property.
    /// </summary>
    private void ColumnManagerCellValueChanged( ColumnManagerCell persistedCell, ColumnManagerCell templateCell, ColumnManagerCell builtCell, ComponentChangedEventArgs e )
    {
      PropertyDescriptor prop = TypeDescriptor.GetProperties( persistedCell )[ nameof( Cell.Value )];
      if( prop.ShouldSerializeValue( persistedCell ) )
      {
        templateCell.Value = e.NewValue;
        builtCell.Value = e.NewValue;
      }
      else
      {
        if( persistedCell.ParentColumn != null )
        {
          PropertyDescriptor titleProp = TypeDescriptor.GetProperties( persistedCell.ParentColumn )[ nameof( Column.Title )];

          if( titleProp != null )
            titleProp.ResetValue( persistedCell.ParentColumn );
        }
      }
    }

    /// <summary>
    /// Title is copied and repainted. DataSource or DataMember regenerate the column and data row
    /// components, then rebuild. Any other mirrored property is copied onto IDEGridControl with
    /// suppression on, then the layout is resized. A member that is not mirrored and matches none
    /// of these names does nothing.
    /// </summary>
    private void GridControlChanged( PropertyDescriptor prop, ComponentChangedEventArgs e )
    {
      if( e.Member.Name == nameof( GridControl.Title ) )
      {
        prop.SetValue( this.IDEGridControl, e.NewValue );
        this.IDEGridControl.Invalidate();
      }
      else if ((e.Member.Name == nameof(GridControl.DataSource)) || (e.Member.Name == nameof(GridControl.DataMember)))
      {
        UpdateColumnComponents( true );
        UpdateDataRowComponent( false );

        Build( true );
      }
      else if( e.Member.Name == nameof( GridControl.DataRowTemplate ) )
      {
        //Make sure it's not because the last row was removed, we don't want to do anything, exception comes later (method returns null)
        if( m_inRowDeletion == false )
        {
          if (m_addingFromVerb == 0)
          {
            UpdateDataRowComponent( false );
            SubscribeToRowEvents( this.IDEGridControl.DataRowTemplate, true );

            Build( true );
          }
        }
      }
      else if( prop != null )
      {
        try
        {
          m_suppressComponentModification = true;
          prop.SetValue( this.IDEGridControl, e.NewValue );
        }
        catch( Exception )
        {
          //Some properties may not be settable if they are readonly
        }
        finally
        {
          m_suppressComponentModification = false;
        }

        m_gridAssistant.UpdateSize();

        this.ResizeInGridControl();
      }
    }

    /// <summary>
    /// Copies a mirrored detail-grid property onto the IDE detail grid template, swallowing
    /// exceptions from properties that cannot be set. When prop is null, nothing happens.
    /// </summary>
    private void DetailGridChanged( PropertyDescriptor prop, DetailGrid persistedDetailGridTemplate, DetailGrid ideDetailGridTemplate, ComponentChangedEventArgs e )
    {
      if( prop != null )
      {
        try
        {
          m_suppressComponentModification = true;
          prop.SetValue( ideDetailGridTemplate, e.NewValue );
        }
        catch( Exception )
        {
          //Some properties may not be settable if they are readonly
        }
        finally
        {
          m_suppressComponentModification = false;
        }

        m_gridAssistant.UpdateSize();

        this.ResizeInGridControl();
      }
    }

    /// <summary>
    /// Applies the same DataSource, DataMember and DataRowTemplate rules as GridControlChanged, but
    /// scoped to one detail grid and its IDE copy.
    /// </summary>
    private void DetailGridChangedWithApplyToDesignerFalse( DetailGrid persistedDetailGridTemplate, DetailGrid ideDetailGridTemplate, ComponentChangedEventArgs e )
    {
      if( (e.Member.Name == nameof( DetailGrid.DataSource )) || ( e.Member.Name == nameof( DetailGrid.DataMember )) )
      {
        UpdateColumnComponents( persistedDetailGridTemplate, ideDetailGridTemplate, true );
        UpdateDataRowComponent( persistedDetailGridTemplate, ideDetailGridTemplate, false );

        Build( true );
      }
      else if( e.Member.Name == nameof( DetailGrid.DataRowTemplate ) && (!m_inRowDeletion) )
      {
        if (m_addingFromVerb == 0)
        {
          UpdateDataRowComponent( persistedDetailGridTemplate, ideDetailGridTemplate, false );
          SubscribeToRowEvents( ideDetailGridTemplate.DataRowTemplate, true );

          Build( true );
        }
      }
    }

    /// <summary>
    /// After removal, the first matching type wins. A DataRow gets PostDestroyDataRow. A Group or
    /// another GridElement only resizes the assistant. A GridControl or a style runs its
    /// post-destroy step.
    /// </summary>
    private void m_changeService_ComponentRemoved( object sender, ComponentEventArgs e )
    {
      if( !IsChildComponent( e.Component ) && !IsChildDetailComponent( e.Component ) )
        return;

      if( e.Component is DataRow )
        PostDestroyDataRow( ( DataRow )e.Component );
      else if( e.Component is Group)
        m_gridAssistant.UpdateSize();
      else if( e.Component is GridElement )
      {
        m_gridAssistant.UpdateSize();
      }

      else if( e.Component is GridControl )
        PostDestroyGrid();
      else if( e.Component is VisualGridElementStyle )
        PostDestroyDataRowStyle( e.Component as VisualGridElementStyle );
    }

    #endregion

    #region Drawing

    /// <summary>
    /// While a Row is dragged, paints it into the floating window shifted one pixel. If
    /// m_dragBitmap is set, that bitmap is drawn. Otherwise the row's non-public OnPaintBackground
    /// and OnPaint are invoked through reflection. The row is then outlined in a darker shade of
    /// its back color, keeping the color's alpha. Any other drag source is shown as a plain
    /// highlight fill.
    /// </summary>
    private void m_floatingRow_Paint( object sender, System.Windows.Forms.PaintEventArgs e )
    {
      if( m_dragSource is Row )
      {
        System.Drawing.Drawing2D.GraphicsContainer transform = e.Graphics.BeginContainer();
        try
        {
          e.Graphics.TranslateTransform( 1, 1 );

          if( m_dragBitmap == null )
          {
            MethodInfo dynMethod = m_dragSource.GetType().GetMethod(
              "OnPaintBackground", BindingFlags.NonPublic | BindingFlags.Instance );
            dynMethod.Invoke( m_dragSource, new object[] { e } );

            dynMethod = m_dragSource.GetType().GetMethod(
              "OnPaint", BindingFlags.NonPublic | BindingFlags.Instance );
            dynMethod.Invoke( m_dragSource, new object[] { e } );
          }
          else
          {
            e.Graphics.DrawImageUnscaled( m_dragBitmap, 0, 0 );
          }
        }
        finally
        {
          // Ending the container undoes the translation, so the border below is drawn in plain
          // client coordinates.
          e.Graphics.EndContainer( transform );
        }

        using( SolidBrush brush = new SolidBrush(
          Color.FromArgb( m_dragSource.BackColor.A, ControlPaint.Dark( m_dragSource.BackColor ) ) )
         )
        using( Pen pen = new Pen( brush, 1 ) )
        {
          Rectangle rect = m_floatingRow.ClientRectangle;
          // DrawRectangle with a one-pixel pen covers width plus one pixels. For a 100×20 client
          // area, the rectangle becomes 99×19 and the outline spans pixels 0 to 99 and 0 to 19.
          rect.Width -= 1;
          rect.Height -= 1;
          e.Graphics.DrawRectangle( pen, rect );
        }

      }
      else
      {
        e.Graphics.FillRectangle( SystemBrushes.Highlight, ( ( Control )sender ).ClientRectangle );
      }
    }

    #endregion

    #region IDEGridControl events handlers

    /// <summary>
    /// Builds the IDE grid once the designer host has finished loading.
    /// </summary>
    private void m_designerHost_LoadComplete( object sender, EventArgs e )
    {
      this.LoadIDEGrid();
    }

    #endregion

    // Mouse move hook class.
    private class EditorMouseHook : SingletonWin32Hook
    {
      /// <summary>
      /// Registers as a mouse hook through the SingletonWin32Hook base.
      /// </summary>
      public EditorMouseHook() :
        base( HookType.Mouse )
      {
      }

      /// <summary>
      /// For WM_MOUSEMOVE over a control inside a registered GridControlEditor, calls that
      /// control's non-public OnMouseMove with the point converted to client coordinates. Returns
      /// true only when the point lies in the grid, the control has no capture, and the control
      /// changed the cursor away from Default. In every other case the earlier cursor is restored
      /// and false is returned.
      /// </summary>
      protected override bool Hook( int code, IntPtr wparam, IntPtr lparam )
      {
        if( ( int )wparam == WM_MOUSEMOVE )
        {
          MOUSEHOOKSTRUCT mouseHookStruct = (MOUSEHOOKSTRUCT)Marshal.PtrToStructure( lparam, typeof( MOUSEHOOKSTRUCT ) );

          Control hitControl = GetControlFromMouseHookStruct( mouseHookStruct );

          if( hitControl != null )
          {
            Point screenPoint = new Point( mouseHookStruct.pt.x, mouseHookStruct.pt.y );
            Point clientPoint = hitControl.PointToClient( screenPoint );
            MethodInfo dynMethod = hitControl.GetType().GetMethod(
              "OnMouseMove", BindingFlags.NonPublic | BindingFlags.Instance );

            if( dynMethod != null )
            {
              bool inGridControl = true;

              GridControlEditor gridEditor = GetGridEditor( hitControl );
              if( gridEditor != null )
              {
                // Without an enclosing editor, inGridControl stays true.
                inGridControl = gridEditor.m_gridDesigner.InternalGetHitTest( screenPoint );
              }

              bool ctrlCaptured = hitControl.Capture;

              Cursor curCursor = Cursor.Current;
              // Setting Default first lets the check after the call tell whether OnMouseMove chose
              // a different cursor.
              if( inGridControl && !ctrlCaptured )
                Cursor.Current = Cursors.Default;

              dynMethod.Invoke( hitControl, new object[] { new MouseEventArgs( Control.MouseButtons, 0, clientPoint.X, clientPoint.Y, 0 ) } );

              if( inGridControl && ( !ctrlCaptured ) && ( Cursor.Current != Cursors.Default ) )
                return true;

              // Need to reset the cursor
              if( Cursor.Current != curCursor )
                Cursor.Current = curCursor;
            }
          }
        }

        return false;
      }

      /// <summary>
      /// Climbs the Parent chain from the hit control until it reaches a GridControlEditor.
      /// </summary>
      private GridControlEditor GetGridEditor( Control child )
      {
        Control ctrl = child;

        while( !( ctrl is GridControlEditor ) )
          ctrl = ctrl.Parent;

        return ctrl as GridControlEditor;
      }

      /// <summary>
      /// Tries each registered editor in turn and returns the first descendant whose handle equals
      /// the hook's window. The editor's own handle is never compared.
      /// </summary>
      private Control GetControlFromMouseHookStruct( MOUSEHOOKSTRUCT mouseHookStruct )
      {
        IntPtr hwnd = mouseHookStruct.hwnd;
        foreach( GridControlEditor rootCtrl in GetRegisteredReferences() )
        {
          Control hitControl = FindControlFromHwnd( rootCtrl, hwnd );
          if( hitControl != null )
            return hitControl;
        }
        return null;
      }

      /// <summary>
      /// Searches depth-first through child controls. A child whose Handle throws
      /// InvalidOperationException, or is zero, is skipped together with its whole subtree.
      /// Disposed or disposing roots yield null.
      /// </summary>
      private Control FindControlFromHwnd( Control rootControl, IntPtr hwnd )
      {
        if( !rootControl.IsDisposed && !( rootControl.Disposing ) )
        {
          foreach( Control ctrl in rootControl.Controls )
          {
            IntPtr ctrlHWND = IntPtr.Zero;
            try
            {
              ctrlHWND = ctrl.Handle;
            }
            catch( InvalidOperationException ) { }

            if( ctrlHWND != IntPtr.Zero )
            {
              if( ctrlHWND == hwnd )
                return ctrl;
              Control returnCtrl = FindControlFromHwnd( ctrl, hwnd );
              if( returnCtrl != null )
                return returnCtrl;
            }
          }
        }
        return null;
      }

      [DllImport( "user32.dll", CharSet = CharSet.Auto )]
      private static extern IntPtr WindowFromPoint( int x, int y );

      /// <summary>
      /// Read from lparam with Marshal.PtrToStructure, so the field order fixes the offsets of pt,
      /// hwnd and the remaining fields.
      /// </summary>
      private struct MOUSEHOOKSTRUCT
      {
        public POINT pt;
        public IntPtr hwnd;
        public UInt32 wHitTestCode;
        public UInt64 dwExtraInfo;
      }

      private struct POINT
      {
        public int x;
        public int y;
      }

      private const int WM_MOUSEMOVE = 0x0200;
      private const int WM_LBUTTONDOWN = 0x0201;
      private const int WM_RBUTTONDOWN = 0x0204;
      private const int WM_MBUTTONDOWN = 0x0207;

      private const int WM_NCMOUSEMOVE = 0x00A0;
      private const int WM_NCLBUTTONDOWN = 0x00A1;
      private const int WM_NCRBUTTONDOWN = 0x00A4;
      private const int WM_NCMBUTTONDOWN = 0x00A7;
    }
  }
}
