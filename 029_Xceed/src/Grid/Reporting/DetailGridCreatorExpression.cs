/*
 * Builds the report elements for one data row of a grid and for the detail grids nested under it.
 * On evaluation it first adds a ReportRow whose content, borders and heights come from expressions
 * that share the same IndexForExpression and row list, so they all resolve to the current row. If
 * the visibility expression holds, it then adds one VerticalGroup for each detail grid of that
 * row. Each group gets top and bottom spacers and a left indent spacer, and is filled through the
 * Report's PopulateGroup. Every detail grid uses a PropertyManager derived from the inherited one.
 */
using System;
using System.Collections;
using Xceed.Editors;
using Xceed.Grid;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;

namespace Xceed.Grid.Reporting
{
  internal class DetailGridCreatorExpression : ElementCollectionExpression
  {
    public DetailGridCreatorExpression( IndexForExpression indexForExpression, IList rowList, Report report, BooleanExpression visibleExpression, PropertyManager properties )
    {
      m_indexForExpression = indexForExpression;
      m_rowList = rowList;
      m_report = report;
      m_inheritedProperties = properties;
      m_visibleExpression = visibleExpression;
      // Only the first row of the list is checked, so the list must be non-empty and hold DataRow
      // items. Indentation applies when that row's parent is a Group.
      m_shouldIndent = ( ( DataRow )( m_rowList[ 0 ] ) ).ParentGroup is Group;
    }

    public override ExpressionSchedule EvaluationSchedule
    {
      get
      {
        return ExpressionSchedule.OnSetup;
      }
    }

    protected override ElementCollection EvaluateElementCollectionCore( ElementRenderer elementRenderer, Xceed.Reporting.Paper.Render.Environment environment )
    {
      // A hidden renderer yields null rather than an empty collection.
      if( ! elementRenderer.Visible )
        return null;

      ElementCollection elements = new ElementCollection();

      // The data row is added before any visibility check because its own VisibleExpression
      // decides whether it shows.
      this.AddDataRow( elements );

      // The detail-grid index is reset before the loop, which calls
      // CreateNextDetailGridPropertyManager once for each detail grid.
      m_inheritedProperties.ResetDetailGridIndex();
      if( m_visibleExpression.EvaluateBoolean( elementRenderer, environment ) )
      {
        // The current index picks the row, unlike the indent test, which always looks at row 0.
        DataRow row = ( DataRow )( m_rowList[ m_indexForExpression.Index ] );
        foreach( DetailGrid detailGrid in row.DetailGrids )
        {
          this.AddDetailGrid( elements, detailGrid, row.ParentGrid, environment );
        }
      }

      return elements;
    }

    private void AddDataRow( ElementCollection elements )
    {
      ReportRow reportRow = new ReportRow( m_report );
      reportRow.ElementsExpression = new RowCreatorExpression( m_indexForExpression, m_rowList, m_report, RowLocation.Body, m_inheritedProperties );
      reportRow.VisibleExpression = m_visibleExpression;
      reportRow.BordersExpression = new RowBordersExpression( m_indexForExpression, m_rowList, RowLocation.Body, m_visibleExpression, m_inheritedProperties, m_shouldIndent );
      reportRow.MaxHeightExpression = new RowMaxHeightExpression( m_indexForExpression, m_rowList, RowLocation.Body, m_inheritedProperties );
      reportRow.MinHeightExpression = new RowMinHeightExpression( m_indexForExpression, m_rowList, RowLocation.Body, m_inheritedProperties );

      elements.Add( reportRow );
    }

    private void AddDetailGrid( ElementCollection elements, DetailGrid detailGrid, DetailGrid parentGrid, Xceed.Reporting.Paper.Render.Environment environment )
    {
      // The left indent is built in two parts: the inherited body margin (only when indenting)
      // plus the detail grid's own margin. For example, inherited 10 and own 15 give a 25-wide
      // spacer, or 15 without indentation. A null value at either step uses the group default.
      int totalMargin = 0;

      object marginWidthValue;
      if( m_shouldIndent )
      {
        marginWidthValue = m_inheritedProperties.GetValue( RowLocation.Body, PropertyManager.MarginWidth );
        if( marginWidthValue == null )
        {
          totalMargin = Report.GroupReportStyleDefaults.MarginWidth;
        }
        else
        {
          totalMargin = ( int )marginWidthValue;
        }
      }

      PropertyManager propertyManager = m_inheritedProperties.CreateNextDetailGridPropertyManager( parentGrid );

      // A style on the detail grid overrides the inherited tables. Section styles are copied only
      // when they are defined.
      GridReportStyle gridReportStyle = ( ( GridElement )detailGrid ).IsReportStyleDefined ? detailGrid.ReportStyle : null;
      if( gridReportStyle != null )
      {
        PropertyManager.UpdatePropertyTable( propertyManager.BodyRow, gridReportStyle );

        if( gridReportStyle.IsHeaderRowDefined )
          PropertyManager.UpdatePropertyTable( propertyManager.HeaderRow, gridReportStyle.HeaderRow );

        if( gridReportStyle.IsFooterRowDefined )
          PropertyManager.UpdatePropertyTable( propertyManager.FooterRow, gridReportStyle.FooterRow );

        if( gridReportStyle.IsGroupManagerRowDefined )
          PropertyManager.UpdatePropertyTable( propertyManager.GroupManagerRow, gridReportStyle.GroupManagerRow );

        if( gridReportStyle.IsColumnManagerRowDefined )
          PropertyManager.UpdatePropertyTable( propertyManager.ColumnManagerRow, gridReportStyle.ColumnManagerRow );
      }

      // Visibility is read after the grid's style is applied, so that style can hide the grid. A
      // hidden grid adds no element.
      if( propertyManager.GetValue( RowLocation.Body, PropertyManager.Visible ) == PropertyManager.FalseValue )
        return;

      marginWidthValue = propertyManager.GetValue( RowLocation.Body, PropertyManager.MarginWidth );
      if( marginWidthValue == null )
      {
        totalMargin += Report.GroupReportStyleDefaults.MarginWidth;
      }
      else
      {
        totalMargin += ( int )marginWidthValue;
      }

      // For auto-fit, AutoFitMargin grows only by this grid's own margin, not by the inherited
      // indent, before the ratio is computed.
      if( propertyManager.AutoFit )
      {
        if( marginWidthValue == null )
        {
          propertyManager.AutoFitMargin += Report.GroupReportStyleDefaults.MarginWidth;
        }
        else
        {
          propertyManager.AutoFitMargin += ( int )marginWidthValue;
        }
        AutoFitHandler.CalculateRatio( detailGrid, propertyManager, environment );
      }

      VerticalGroup detailElement = new VerticalGroup();
      detailElement.Weight = 0;

      int topMargin = Report.GridReportStyleDefaults.TopMargin;
      object topMarginValue = propertyManager.GetValue( RowLocation.Body, PropertyManager.TopMargin );
      if( topMarginValue != null )
      {
        topMargin = ( int )topMarginValue;
      }

      // A top or bottom margin of zero or less adds no spacer.
      if( topMargin > 0 )
      {
        detailElement.Borders.AddTopBorder( new Spacer( new SizeLimits( 0, topMargin ) ), 0, false );
      }

      int bottomMargin = Report.GridReportStyleDefaults.BottomMargin;
      object bottomMarginValue = propertyManager.GetValue( RowLocation.Body, PropertyManager.BottomMargin );
      if( bottomMarginValue != null )
      {
        bottomMargin = ( int )bottomMarginValue;
      }

      if( bottomMargin > 0 )
      {
        detailElement.Borders.AddBottomBorder( new Spacer( new SizeLimits( 0, bottomMargin ) ), 0, false );
      }

      // The left spacer is added only for a positive total, so a non-indented grid with a zero
      // margin gets no left border.
      if( totalMargin > 0 )
      {
        Spacer spacer = new Spacer();
        spacer.Width = totalMargin;

        detailElement.Borders.Add( new LeftBorder( spacer, 0 ) );
      }

      Report.ApplyGridBackground( detailElement.Borders, propertyManager );

      m_report.PopulateGroup( detailGrid, detailElement.Elements, propertyManager );

      elements.Add( detailElement );
    }

    private IList m_rowList;
    private IndexForExpression m_indexForExpression;
    private Report m_report;
    private PropertyManager m_inheritedProperties;
    private BooleanExpression m_visibleExpression;
    private bool m_shouldIndent;
  }
}
