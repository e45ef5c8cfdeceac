/*
 * Turns one grid row into report paper elements. It reads the row at the shared index in the row
 * list, emits any page breaks asked for by the previous and current rows, and then builds labels,
 * per-column cells, summary rows or a spacer for it. Style values cascade through a
 * PropertyManager: the inherited manager is cloned per row into m_currentRowProperties, and
 * alternating data-row styles, the row's own style, then per-column and per-cell styles are
 * layered on top before each label is made. CreateCell, CreateLabel and the background helpers all
 * read m_currentRowProperties and m_rowLocation, so EvaluateElementCollectionCore must set them
 * first, and the per-cell loops restore the row-level manager when they finish.
 */
using System;
using System.Collections;
using System.Data.SqlTypes;
using System.Drawing;
using System.Security.Permissions;

using Xceed.Grid;
using Xceed.Grid.Collections;
using Xceed.Grid.Viewers;
using Xceed.Reporting;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;
using Xceed.Utils.Collections;

namespace Xceed.Grid.Reporting
{
	/// <summary>
	/// Expression that yields the elements of a single row; one instance is bound to one row list,
	/// location and inherited property set, and the index object it holds decides which row each
	/// evaluation produces.
	/// </summary>
	internal class RowCreatorExpression : ElementCollectionExpression
	{
		/// <summary>
		/// Stores the arguments by reference; the index object and the inherited property manager
		/// are shared with the caller, so later changes to either are seen at evaluation time.
		/// </summary>
		public RowCreatorExpression( IndexForExpression indexForExpression, IList rowList, Report report, RowLocation rowLocation, PropertyManager properties )
		{
			m_indexForExpression = indexForExpression;
			m_rowList = rowList;
			m_report = report;
			m_rowLocation = rowLocation;
			m_inheritedProperties = properties;
		}

		#region Public Overrides

		public override ExpressionSchedule EvaluationSchedule
		{
			get
			{
				// Requests evaluation at the OnSetup stage of the expression schedule.
				return ExpressionSchedule.OnSetup;
			}
		}

		#endregion

		#region Protected Methods

		/// <summary>
		/// Builds the elements for the row at the current index, and returns null rather than an
		/// empty collection when the renderer is invisible. The result can start with up to two
		/// PageBreak elements: one for the previous row's After or Both setting and one for this
		/// row's Before or Both setting. The row content follows them. Rows that are none of cell,
		/// text, group manager or spacer rows contribute only those breaks.
		/// </summary>
		protected override ElementCollection EvaluateElementCollectionCore( ElementRenderer elementRenderer, Xceed.Reporting.Paper.Render.Environment environment )
		{
			if( !elementRenderer.Visible )
				return null;

			ElementCollection returnElements = new ElementCollection();
			Row row = null;

			PageBreak pageBreak;
			RowReportStyle rowReportStyle;
			object result;

			//paging before this row
			if( m_indexForExpression.Index > 0 )
			{
				// A break after the previous row is emitted here, at the start of this row's
				// collection, because each row's elements are built separately; index 0 has no
				// predecessor and skips this block.
				pageBreak = PageBreak.None;
				row = m_rowList[ m_indexForExpression.Index - 1 ] as Row;

				// An explicit PageBreak in the row's own report style takes priority over the
				// inherited value for this location; with neither, the value stays None.
				rowReportStyle = row.IsReportStyleDefined ? row.ReportStyle : null;

				// The row-kind flags select which property table GetValue consults, so they must
				// match the previous row before its PageBreak is looked up.
				m_inheritedProperties.UseColumnManagerRow = row is ColumnManagerRow;
				m_inheritedProperties.UseGroupManagerRow = row is GroupManagerRow;
				m_inheritedProperties.UseSummaryRow = row is SummaryRow;

				if( rowReportStyle != null && rowReportStyle.IsPageBreakDefined )
				{
					pageBreak = rowReportStyle.PageBreak;
				}
				else
				{
					result = m_inheritedProperties.GetValue( m_rowLocation, PropertyManager.PageBreak );
					if( result != null )
						pageBreak = ( PageBreak )result;
				}

				// Example: the previous row resolves to Both, so one break is added here; if the
				// current row then resolves to Before, a second break follows below.
				if( ( pageBreak == PageBreak.After ) ||( pageBreak == PageBreak.Both ) )
					returnElements.Add( new Xceed.Reporting.Paper.PageBreak() );
			}

			//paging before this row
			pageBreak = PageBreak.None;
			// Same resolution for the current row; the flags set here stay on the inherited
			// manager and are in place when it is cloned.
			row = m_rowList[ m_indexForExpression.Index ] as Row;
			rowReportStyle = row.IsReportStyleDefined ? row.ReportStyle : null;

			m_inheritedProperties.UseColumnManagerRow = row is ColumnManagerRow;
			m_inheritedProperties.UseGroupManagerRow = row is GroupManagerRow;
			m_inheritedProperties.UseSummaryRow = row is SummaryRow;

			if( rowReportStyle != null && rowReportStyle.IsPageBreakDefined )
			{
				pageBreak = rowReportStyle.PageBreak;
			}
			else
			{
				result = m_inheritedProperties.GetValue( m_rowLocation, PropertyManager.PageBreak );
				if( result != null )
					pageBreak = ( PageBreak )result;
			}

			// Only Before and Both act here; After is handled when the next row is evaluated.
			if( ( pageBreak == PageBreak.Before ) || ( pageBreak == PageBreak.Both ) )
				returnElements.Add( new Xceed.Reporting.Paper.PageBreak() );

			//setup the current properties
			m_currentRowProperties = m_inheritedProperties.Clone();

			// Data rows pick up alternating styles: DataRowIndex modulo the number of DataRows
			// chooses the style, so with 3 styles the counter values 0, 1, 2, 3 get styles 0, 1,
			// 2, 0.
			CellRow cellRow = row as CellRow;
			if( ( cellRow != null ) && ( cellRow is DataRow ) )
			{			
				//if the parent grid has report style defined, set up the data rows properties
				//or use the grid report styles
				DetailGrid detailGrid = row.ParentGrid;
				// A DetailGrid style with no data-row entries falls back to the grid style held by
				// the properties.
				GridReportStyle gridReportStyle = detailGrid.IsReportStyleDefined ? detailGrid.ReportStyle : null;
				if( ( gridReportStyle == null ) || ( gridReportStyle.DataRowCount == 0 ) )
					gridReportStyle = m_currentRowProperties.GridReportStyle;

				if( ( gridReportStyle != null ) && ( gridReportStyle.DataRowCount > 0 ) )
				{
					//overwrite the row's properties with the matching data row reportstyle
					PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, gridReportStyle.DataRows[ m_currentRowProperties.DataRowIndex % gridReportStyle.DataRows.Count ] );

					//remove the properties that are not influenced by layering row properties
					m_currentRowProperties.RemoveNonAmbientProperties( m_rowLocation );
				}

				// The counter advances for every DataRow, even when no alternating style was
				// applied.
				m_currentRowProperties.DataRowIndex++;
			}

			//if the row has its own report style, set up its properties, overwritten the table
			if( row.IsReportStyleDefined )
			{
				// The row's own style goes into the table for its kind; other rows use the Header,
				// Footer or Body table by location, so a row style overrides the grid-level value
				// in that same table.
				if( m_currentRowProperties.UseColumnManagerRow )
				{
					PropertyManager.UpdatePropertyTable( m_currentRowProperties.ColumnManagerRow, row.ReportStyle );
				}
				else if( m_currentRowProperties.UseGroupManagerRow )
				{
					PropertyManager.UpdatePropertyTable( m_currentRowProperties.GroupManagerRow, row.ReportStyle );
				}
				else if( m_currentRowProperties.UseSummaryRow )
				{
					PropertyManager.UpdatePropertyTable( m_currentRowProperties.SummaryRow, row.ReportStyle );
				}
				else
				{
					switch( m_rowLocation )
					{
						case RowLocation.Header :
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.HeaderRow, row.ReportStyle );
							break;
					
						case RowLocation.Footer :
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.FooterRow, row.ReportStyle );
							break;
					
						default :
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, row.ReportStyle );
							break;
					}
				}
			}

			//remove the properties that are not influenced by layering row properties
			m_currentRowProperties.RemoveNonAmbientProperties( m_rowLocation );

			// Cell rows become one element per visible column, except InsertionRow, which yields
			// nothing. Summary rows go through AddSummaryRow, and the other rows become a single
			// label or spacer.
			if( cellRow != null )
			{
				SummaryRow summaryRow = cellRow as SummaryRow;
				if( summaryRow == null )
				{
					if( !( cellRow is InsertionRow ) )
						AddCellRow( returnElements, cellRow );
				}
				else
				{
					// With a text format, the per-column cells go into a ReportRow, and the
					// summary text is drawn as a layer over them instead of taking a column.
					if( ( summaryRow.TextFormat.Length > 0 ) )
					{
						ReportRow reportRow = new ReportRow( m_report );
						Border topMargin;
						Border bottomMargin;
						// The cast throws InvalidCastException unless the expression is evaluated
						// by a ReportRowRenderer.
						this.AddSummaryRow( reportRow.Elements, summaryRow, ( ReportRowRenderer )elementRenderer, out topMargin, out bottomMargin );

						// The summary text uses string rules, so by data type it aligns left and
						// top unless a style sets otherwise.
						Element textLabel = this.CreateLabel( summaryRow.Text, RowCreatorExpression.StringType );

						// When stat-field borders were drawn, their margin spacers are stacked
						// above and below the label, so the text sits between the lines and the
						// layer keeps at least their height.
						if( ( topMargin != null ) || ( bottomMargin != null ) )
						{
							Xceed.Reporting.Paper.Group verticalGroup = new VerticalGroup();
							verticalGroup.Spacing = 0;

							if( topMargin != null )
								verticalGroup.Elements.Add( topMargin.Element );

							verticalGroup.Elements.Add( textLabel );

							if( bottomMargin != null )
								verticalGroup.Elements.Add( bottomMargin.Element );

							reportRow.Borders.Add( new Layer( verticalGroup, true ) );
						}
						else
						{
							reportRow.Borders.Add( new Layer( textLabel, true ) );
						}

						returnElements.Add( reportRow );
					}
					else
					{
						Border topMargin;
						Border bottomMargin;
						// Without text, the summary cells are added straight to the result, and
						// the margin outputs are unused.
						this.AddSummaryRow( returnElements, summaryRow, ( ReportRowRenderer )elementRenderer, out topMargin, out bottomMargin );
					}
				}
			}
			else
			{
				// Text rows and group manager rows become one string-formatted label; a spacer row
				// adds its spacer directly, so element stays null and nothing more is added.
				Element element = null;

				TextRow textRow = row as TextRow;
				if( textRow != null )
				{
					element = this.CreateLabel( textRow.Text, RowCreatorExpression.StringType );
				}
				else
				{
					GroupManagerRow groupManagerRow = row as GroupManagerRow;
					if( groupManagerRow != null )
					{
						element = this.CreateLabel( groupManagerRow.Title, RowCreatorExpression.StringType );
					}
					else
					{
						SpacerRow spacerRow = row as SpacerRow;
						if( spacerRow != null )
						{
							returnElements.Add( this.CreateSpacer( spacerRow ) );
						}
					}
				}

				if( element != null )
					returnElements.Add( element );
			}

			return returnElements;
		}

		#endregion

		#region Private Methods

		/// <summary>
		/// Builds one cell element: a label, or an empty label when hidden, which still takes the
		/// column width. The label can be replaced or flanked by an image and gets padding spacers,
		/// background layers and a width derived from the column. Alignment comes from
		/// m_currentRowProperties, so the caller must layer column and cell styles first.
		/// </summary>
		private Element CreateCell( Cell cell, Row row, bool visible, bool first )
		{
			Element returnElement;
			CellViewerManager cellViewerManager = cell.CellViewerManager;
			HorizontalAlignment horizontalAlignment = this.GetHorizontalAlignment( cell.ParentColumn.DataType );
			VerticalAlignment verticalAlignment = this.GetVerticalAlignment( cell.ParentColumn.DataType );

			if( visible )
				returnElement = this.CreateLabel( cell.GetDisplayText(), cell.ParentColumn.DataType, horizontalAlignment, verticalAlignment );
			else
				returnElement = new Label( "" );

			Column column = cell.ParentColumn;
			// A defined column report style supplies the width directly; otherwise the grid column
			// width is converted with Report.ConvertWidth.
			ColumnReportStyle columnReportStyle = column.IsReportStyleDefined ? column.ReportStyle : null; ;

			//setup the cells width
			float width;
			if( columnReportStyle != null )
			{
				width = columnReportStyle.Width;
			}
			else
			{
				width = Report.ConvertWidth( column.Width );
			}

			// AutoFit scales every cell by the same ratio; for example, width 120 with ratio 0.75
			// gives 90.
			if( m_currentRowProperties.AutoFit )
				width = ( float )( width * m_currentRowProperties.AutoFitRatio );

			// Only the first cell of a row is widened by group margins.
			if( first )
			{
				//add margin to the first cell
				GroupBase parentGroupBase = row.ParentGroup;
				GroupBase moveup = parentGroupBase;
				int marginWidth = Report.GroupReportStyleDefaults.MarginWidth;

				if( m_currentRowProperties.GridReportStyle.IsMarginWidthDefined )
				{
					marginWidth = m_currentRowProperties.GridReportStyle.MarginWidth;
				}

				// Walks up from the row's group and takes the margin from the nearest group that
				// defines one, in its own style or in the grid style for its level. The search
				// stops at the first hit; otherwise the grid margin, or the report default,
				// remains.
				while( parentGroupBase != null )
				{
					GroupReportStyle parentGroupReportStyle = parentGroupBase.IsReportStyleDefined ? parentGroupBase.ReportStyle : null;

					if( ( parentGroupReportStyle != null ) && parentGroupReportStyle.IsMarginWidthDefined )
					{
						marginWidth = parentGroupReportStyle.MarginWidth;
						break;
					}

					if( ( parentGroupBase.Level >= 0 ) && ( m_currentRowProperties.GridReportStyle.GroupLevelCount > parentGroupBase.Level ) )
					{
						GroupReportStyle levelGroupReportStyle = m_currentRowProperties.GridReportStyle.GroupLevels[ parentGroupBase.Level ];

						if( levelGroupReportStyle.IsMarginWidthDefined )
						{
							marginWidth = levelGroupReportStyle.MarginWidth;
							break;
						}
					}

					parentGroupBase = parentGroupBase.ParentGroup;
				}

				// Then descends through the first child group at each level and adds one margin
				// per level. A child can override the margin for itself and, since marginWidth is
				// not reset, for the levels below it. Example: width 100, two nested child levels,
				// margin 12 and no overrides give 124.
				moveup = ( moveup.Groups.Count > 0 ) ? moveup.Groups[ 0 ] : null;
				while( moveup != null )
				{
					GroupReportStyle moveupParentGroupReportStyle = moveup.IsReportStyleDefined ? moveup.ReportStyle : null;

					if( ( moveupParentGroupReportStyle != null ) && moveupParentGroupReportStyle.IsMarginWidthDefined )
					{
						marginWidth = moveupParentGroupReportStyle.MarginWidth;
					}
					else if( ( m_currentRowProperties.GridReportStyle.GroupLevelCount > moveup.Level ) )
					{
						GroupReportStyle levelGroupReportStyle = m_currentRowProperties.GridReportStyle.GroupLevels[ moveup.Level ];

						if( levelGroupReportStyle.IsMarginWidthDefined )
							marginWidth = levelGroupReportStyle.MarginWidth;
					}

					width += marginWidth;

					moveup = ( moveup.Groups.Count > 0 ) ? moveup.Groups[ 0 ] : null;
				}
			}

			//add the textpadding
			if( visible && ( cellViewerManager != null ) )
			{
				// Padding and images come only from the cell viewer, and only for visible cells.
				Xceed.UI.Margins cellTextPadding = cellViewerManager.TextPadding;

				if( !cellTextPadding.IsEmpty )
				{
					// Each side's padding becomes a spacer border one unit smaller than the
					// padding, and a side of 1 or less adds nothing; for example, Top 4 yields a
					// spacer of ConvertHeight(3).
					if( cellTextPadding.Top > 1 )
						returnElement.Borders.AddTopBorder( new Spacer( new SizeLimits( 0, Report.ConvertHeight( cellTextPadding.Top - 1 ) ) ), 0, true );

					if( cellTextPadding.Bottom > 1 )
						returnElement.Borders.AddBottomBorder( new Spacer( new SizeLimits( 0, Report.ConvertHeight( cellTextPadding.Bottom - 1 ) ) ), 0, true );

					if( cellTextPadding.Left > 1 )
						returnElement.Borders.AddLeftBorder( new Spacer( new SizeLimits( Report.ConvertWidth( cellTextPadding.Left - 1 ), 0 ) ), 0, true );

					if( cellTextPadding.Right > 1 )
						returnElement.Borders.AddRightBorder( new Spacer( new SizeLimits( Report.ConvertWidth( cellTextPadding.Right - 1 ), 0 ) ), 0, true );
				}

				//add the cell content
				ImageArea imageArea = cellViewerManager.ImageArea;
				// The type must match exactly, so only a CheckBoxViewer itself, not a subclass, is
				// forced to draw as a whole-cell image whatever its ImageArea says.
				bool isCheckBox = ( cellViewerManager.GetType() == RowCreatorExpression.CheckBoxViewerType );
				if( isCheckBox )
					imageArea = ImageArea.Cell;

				if( imageArea != ImageArea.None )
				{
					// The image offset mirrors the text alignment; for example, Middle with Right
					// gives MiddleRight. TopLeft stays when no case matches.
					ContentAlignment offset = ContentAlignment.TopLeft;
					System.Drawing.Image image = null;
					Xceed.UI.Margins imagePadding = cellTextPadding;

					switch( verticalAlignment )
					{
						case VerticalAlignment.Top :
						{
							switch( horizontalAlignment )
							{
								case HorizontalAlignment.Left :
									offset = ContentAlignment.TopLeft;
									break;

								case HorizontalAlignment.Center :
									offset = ContentAlignment.TopCenter;
									break;

								case HorizontalAlignment.Right :
									offset = ContentAlignment.TopRight;
									break;
							}
							break;
						}

						case VerticalAlignment.Middle :
						{
							switch( horizontalAlignment )
							{
								case HorizontalAlignment.Left :
									offset = ContentAlignment.MiddleLeft;
									break;

								case HorizontalAlignment.Center :
									offset = ContentAlignment.MiddleCenter;
									break;

								case HorizontalAlignment.Right :
									offset = ContentAlignment.MiddleRight;
									break;
							}
							break;
						}

						case VerticalAlignment.Bottom :
						{
							switch( horizontalAlignment )
							{
								case HorizontalAlignment.Left :
									offset = ContentAlignment.BottomLeft;
									break;

								case HorizontalAlignment.Center :
									offset = ContentAlignment.BottomCenter;
									break;

								case HorizontalAlignment.Right :
									offset = ContentAlignment.BottomRight;
									break;
							}
							break;
						}
					}

					if( isCheckBox )
					{
						object cellValue = cell.Value;
						// Only a non-null, non-DBNull value that unboxes to true shows the checked
						// image; null, DBNull and false show the unchecked one.
						if( ( cellValue != null ) && ( cellValue != DBNull.Value ) && ( bool )cellValue )
						{
							// Images load lazily from resources found through the Report type and
							// are cached in static fields shared by all instances.
							if( RowCreatorExpression.m_checkedImage == null )
								RowCreatorExpression.m_checkedImage = new Bitmap( typeof( Report ), "CheckboxChecked.png" );

							image = RowCreatorExpression.m_checkedImage;
						}
						else
						{
							if( RowCreatorExpression.m_uncheckedImage == null )
								RowCreatorExpression.m_uncheckedImage = new Bitmap( typeof( Report ), "CheckboxUnchecked.png" );

							image = RowCreatorExpression.m_uncheckedImage;
						}
					}
					else
					{
						// Other viewers supply the image for the value and their own image
						// padding, whereas checkboxes reuse the text padding.
						image = cellViewerManager.GetImage( cell.Value );
						imagePadding = cellViewerManager.ImagePadding;
					}
					if( image != null )
					{
						Xceed.Reporting.Paper.Image imageToLeft = new Xceed.Reporting.Paper.Image( image );
						if( !imagePadding.IsEmpty )
						{
							if( imagePadding.Top > 1 )
								imageToLeft.Borders.AddTopBorder( new Spacer( new SizeLimits( 0, Report.ConvertHeight( imagePadding.Top - 1 ) ) ), 0, true );

							if( imagePadding.Bottom > 1 )
								imageToLeft.Borders.AddBottomBorder( new Spacer( new SizeLimits( 0, Report.ConvertHeight( imagePadding.Bottom - 1 ) ) ), 0, true );

							if( imagePadding.Left > 1 )
								imageToLeft.Borders.AddLeftBorder( new Spacer( new SizeLimits( Report.ConvertWidth( imagePadding.Left - 1 ), 0 ) ), 0, true );

							if( imagePadding.Right > 1 )
								imageToLeft.Borders.AddRightBorder( new Spacer( new SizeLimits( Report.ConvertWidth( imagePadding.Right - 1 ), 0 ) ), 0, true );
						}

						// Cell mode replaces the text with the image placed at offset; Left and
						// Right modes put the image beside the text in a zero-spacing horizontal
						// group.
						if( imageArea == ImageArea.Cell )
						{
							imageToLeft.AutoOffset = offset;
							imageToLeft.Sizing = ImageSizing.Fixed;
							returnElement = imageToLeft;
						}
						else
						{
							Element textElement = returnElement;
							HorizontalGroup hg = new HorizontalGroup();
							imageToLeft.Sizing = ImageSizing.Fixed;
							returnElement = hg;
							hg.Spacing = 0;

							if( imageArea == ImageArea.Left )
								hg.Elements.Add( imageToLeft );

							hg.Elements.Add( textElement );

							if( imageArea == ImageArea.Right )
								hg.Elements.Add( imageToLeft );
						}
					}
				}
			}

			// Width is set last, so it applies to whichever element the image handling produced.
			returnElement.Width = width;

			//wrap all is within border
			if( visible )
			{
				//BackgroundImage
				Layer bgImageLayer = this.CreateBackgroundImageLayer( cell, row.IsReportStyleDefined ? row.ReportStyle : null );

				//BackColor
				Layer backColorLayer = this.CreateBackColorLayer( cell );

				// The column's back color is used only when the cell defines none, and a color
				// with zero alpha adds no layer.
				if( ( backColorLayer == null ) && ( columnReportStyle != null ) && columnReportStyle.IsBackColorDefined )
				{
					Color backColor = columnReportStyle.BackColor;
					if( backColor.A > 0 )
					{
						backColorLayer = new Layer( new Fill( backColor ) );
					}
				}

				// The background image layer is added before the back color layer and is given the
				// cell width.
				if( bgImageLayer != null )
				{
					returnElement.Borders.Add( bgImageLayer );
					bgImageLayer.Element.Width = width;
				}

				if( backColorLayer != null )
				{
					returnElement.Borders.Add( backColorLayer );
				}
			}

			return returnElement;
		}

		/// <summary>
		/// Resolves alignment for the current location. Any, or no value, falls back to the
		/// data-type default, so numbers end up right-aligned unless a style says otherwise.
		/// </summary>
		private HorizontalAlignment GetHorizontalAlignment( Type dataType )
		{
			//get the inherited propertie's alignment
			object result;
			HorizontalAlignment cellHorAlignment = HorizontalAlignment.Any;

			result = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.HorizontalAlignment );
			if( result != null )
				cellHorAlignment = ( HorizontalAlignment )result;

			//if the alignment is a defaut, calculate the alignment based on the datatype
			if( cellHorAlignment == HorizontalAlignment.Any )
				cellHorAlignment = GetDefaultHorizontalAlignment( dataType );

			return cellHorAlignment;
		}

		/// <summary>
		/// Same resolution for vertical alignment; the data-type fallback is Top for every type.
		/// </summary>
		private VerticalAlignment GetVerticalAlignment( Type dataType )
		{
			//get the inherited propertie's alignment
			object result;
			VerticalAlignment cellVerAlignment = VerticalAlignment.Any;

			result = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.VerticalAlignment );
			if( result != null )
				cellVerAlignment = ( VerticalAlignment )result;

			//if the alignment is a defaut, calculate the alignment based on the datatype
			if( cellVerAlignment == VerticalAlignment.Any )
				cellVerAlignment = GetDefaultVerticalAlignment( dataType );

			return cellVerAlignment;
		}

		/// <summary>
		/// Convenience overloads; the second keeps a forced horizontal alignment unless it is Any.
		/// </summary>
		private Label CreateLabel( string text, Type dataType )
		{
			return this.CreateLabel( text, dataType, this.GetHorizontalAlignment( dataType ), this.GetVerticalAlignment( dataType ) );
		}

		private Label CreateLabel( string text, Type dataType, HorizontalAlignment forcedHorAlign )
		{
			return this.CreateLabel( text, dataType, forcedHorAlign == HorizontalAlignment.Any ? this.GetHorizontalAlignment( dataType ) : forcedHorAlign, this.GetVerticalAlignment( dataType ) );
		}

		/// <summary>
		/// Builds a label from the current properties: each value starts at the report-wide row
		/// default and is replaced by any value the manager holds for this location.
		/// </summary>
		private Label CreateLabel( string text, Type dataType, HorizontalAlignment horAlign, VerticalAlignment verAlign )
		{
			Label label = null;

			//get the inherited proeprties
			bool labelWordWrap = Report.RowReportStyleDefaults.WordWrap;
			bool labelClipPartialLine = Report.RowReportStyleDefaults.ClipPartialLine;
			RowHeightExpansion labelRowHeightExpansion = Report.RowReportStyleDefaults.RowHeightExpansion;

			// Boolean properties are compared by reference with PropertyManager.TrueValue, so only
			// that exact object counts as true, and any other non-null value turns the option off.
			object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.WordWrap );
			if( propertieValue != null )
				labelWordWrap = ( propertieValue == PropertyManager.TrueValue );

			propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.RowHeightExpansion );
			if( propertieValue != null )
				labelRowHeightExpansion = ( RowHeightExpansion )propertieValue;

			//create a multilinelabel when appropriate
			if( ( int )labelRowHeightExpansion > 0 )
			{
				// An expansion mode whose numeric value is above zero gets a MultiLineLabel; 0
				// keeps a plain Label.
				label = new MultiLineLabel( text );
			}
			else
				label = new Label( text );

			label.FavorPhysicalHeight = true;
			label.WordWrap = labelWordWrap;

			propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.ClipPartialLine );
			if( propertieValue != null )
				labelClipPartialLine = ( propertieValue == PropertyManager.TrueValue );

			label.ClipPartialLine = labelClipPartialLine;

			propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.ForeColor );
			if( propertieValue != null )
				label.Color = ( Color )propertieValue;

			// A label always gets a font; Report.DefaultFont is used when none is inherited.
			propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.Font );
			if( propertieValue != null )
				label.Font = ( Font )propertieValue;
			else
				label.Font = Report.DefaultFont;

			propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.Trimming );
			if( propertieValue != null )
				label.Trimming = ( StringTrimming )propertieValue;

			// Left, Center and Right map to Near, Center and Far; other values leave the label's
			// own alignment, and the vertical switch below does the same.
			switch( horAlign )
			{
				case HorizontalAlignment.Left :
					label.HorizontalAlignment = StringAlignment.Near;
					break;

				case HorizontalAlignment.Center :
					label.HorizontalAlignment = StringAlignment.Center;
					break;

				case HorizontalAlignment.Right :
					label.HorizontalAlignment = StringAlignment.Far;
					break;
			}

			switch( verAlign )
			{
				case VerticalAlignment.Top :
					label.VerticalAlignment = StringAlignment.Near;
					break;

				case VerticalAlignment.Middle :
					label.VerticalAlignment = StringAlignment.Center;
					break;

				case VerticalAlignment.Bottom :
					label.VerticalAlignment = StringAlignment.Far;
					break;
			}
			return label;
		}

		/// <summary>
		/// Spacer rows become a spacer of the row's converted height, decorated with the row's own
		/// background image and back color.
		/// </summary>
		private Spacer CreateSpacer( SpacerRow row )
		{
			Spacer spacer = new Spacer( new SizeD( 0, Report.ConvertHeight( row.Height ) ) );

			//add the spacer background (image, backcolor and foreground)
			Layer imageLayer = this.CreateBackgroundImageLayer( row, row.IsReportStyleDefined ? row.ReportStyle : null );
			if( imageLayer != null )
				spacer.Borders.Add( imageLayer );

			//add BackColor
			Layer backColorLayer = this.CreateBackColorLayer( row );
			if( backColorLayer != null )
				spacer.Borders.Add( backColorLayer );

			return spacer;
		}

		//Aggregation of multiple border elements is special
		private void AddSummaryRow( ElementCollection elements, SummaryRow summaryRow, ReportRowRenderer elementRenderer, out Border topMargin, out Border bottomMargin )
		{
			// Walks the columns in visible order. A column counts as visible by its Visible flag
			// unless its report style defines Visible, which wins, and a hidden column adds no
			// element at all.
			ColumnList columnList = summaryRow.ParentGrid.Columns;
			SummaryCell summaryCell = null;
			int columnCount = columnList.Count;
			Column column = null;
			bool visible = true;
			// The row-level manager is saved so that each column starts from it and it can be
			// restored after the loop.
			PropertyManager oldProperties = m_currentRowProperties;
			Element element = null;

			topMargin = null;
			bottomMargin = null;

			GridLine gridLine;
			for( int i = 0; i < columnCount; i++ )
			{
				column = columnList.GetColumnAtVisibleIndex( i );

				visible = column.Visible;
				GridElementReportStyle visualGridElementReportStyle = column.IsReportStyleDefined ? column.ReportStyle : null;

				if( ( visualGridElementReportStyle != null ) && visualGridElementReportStyle.IsVisibleDefined )
					visible = visualGridElementReportStyle.Visible;

				if( visible )
				{
					summaryCell = ( SummaryCell )summaryRow.Cells[ column.Index ];

					// A summary cell without a statistic function renders as an empty label,
					// though the Visible property below can still override that.
					visible = ( summaryCell.StatFunction != StatFunction.None );

					// Copy-on-write: the manager is cloned only when a column or cell style must
					// be layered, so unstyled cells share the row-level manager and one column's
					// styles never reach the next.
					m_currentRowProperties = oldProperties;

					if( column.IsReportStyleDefined )
					{
						if( m_currentRowProperties == oldProperties )
							m_currentRowProperties = oldProperties.Clone();

						PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, column.ReportStyle );
					}

					if( summaryCell.IsReportStyleDefined )
					{
						if( m_currentRowProperties == oldProperties )
							m_currentRowProperties = oldProperties.Clone();

						PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, ( summaryCell as VisualGridElement ).ReportStyle );
					}

					object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.Visible );
					if( propertieValue != null )
						visible = ( propertieValue == PropertyManager.TrueValue );

					// first is true while elements is still empty, which makes CreateCell add the
					// group margins.
					element = this.CreateCell( summaryCell, summaryRow, visible, elements.Count == 0 );

					if( visible )
					{
						// Stat-field borders are drawn only when the renderer has no row border on
						// that side; the summary row's own style wins over the inherited property,
						// and a None thickness adds nothing.
						if( elementRenderer.IsTopBorderEmpty )
						{
							ReportLine topReportLine = null;

							if( ( summaryRow.ReportStyle != null ) && summaryRow.ReportStyle.IsStatFieldTopBorderDefined )
							{
								topReportLine = summaryRow.ReportStyle.StatFieldTopBorder;
							}
							else
							{
								propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.StatFieldTopBorder );
								if( propertieValue != null )
									topReportLine = ( ReportLine )propertieValue;
							}

							if( ( topReportLine != null ) && ( topReportLine.Thickness != ReportLineThickness.None ) )
							{
								// The grid line becomes a top border of this cell, and the first
								// such line also defines topMargin for the caller.
								gridLine = RowBordersExpression.GetGridLine( topReportLine );
								element.Borders.AddTopBorder( gridLine, 0, true, true );

								//create a topborder hack to set minimum row height for this line
								if( topMargin == null )
									topMargin = new TopBorder( new Spacer( new SizeLimits( Double.NaN, gridLine.Height ) ), 0, true );
							}
						}

						if( elementRenderer.IsBottomBorderEmpty )
						{
							ReportLine bottomReportLine = null;
							if( ( summaryRow.ReportStyle != null ) && summaryRow.ReportStyle.IsStatFieldBottomBorderDefined )
							{
								bottomReportLine = summaryRow.ReportStyle.StatFieldBottomBorder;
							}
							else
							{
								propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.StatFieldBottomBorder );
								if( propertieValue != null )
									bottomReportLine = ( ReportLine )propertieValue;
							}

							if( ( bottomReportLine != null ) && ( bottomReportLine.Thickness != ReportLineThickness.None ) )
							{
								gridLine = RowBordersExpression.GetGridLine( bottomReportLine );
								element.Borders.AddBottomBorder( gridLine, 0, true, true );

								//create a bottomborder hack to set minimum row height for this line
								if( bottomMargin == null )
									bottomMargin = new BottomBorder( new Spacer( new SizeLimits( Double.NaN, gridLine.Height ) ), 0, true );
							}
						}
					}

					elements.Add( element );
				}
			}

			// Restores the row-level manager and drops any per-column clone.
			m_currentRowProperties = oldProperties;
		}

		/// <summary>
		/// Same column walk as AddSummaryRow, for ordinary cell rows. Here styles go into the table
		/// chosen by the row-kind flags, and cells get no stat-field borders.
		/// </summary>
		private void AddCellRow( ElementCollection elements, CellRow cellRow )
		{
			ColumnList columnList = cellRow.ParentGrid.Columns;
			Cell tableCell = null;
			int columnCount = columnList.Count;
			Column column = null;
			bool visible = true;
			PropertyManager oldProperties = m_currentRowProperties;

			for( int i = 0; i < columnCount; i++ )
			{
				column = columnList.GetColumnAtVisibleIndex( i );

				visible = column.Visible;
				GridElementReportStyle visualGridElementReportStyle = column.IsReportStyleDefined ? column.ReportStyle : null;

				if( ( visualGridElementReportStyle != null ) && visualGridElementReportStyle.IsVisibleDefined )
					visible = visualGridElementReportStyle.Visible;

				if( visible )
				{
					tableCell = cellRow.Cells[ column.Index ];

					m_currentRowProperties = oldProperties;

					if( column.IsReportStyleDefined )
					{
						if( m_currentRowProperties == oldProperties )
							m_currentRowProperties = oldProperties.Clone();

						if( m_currentRowProperties.UseColumnManagerRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.ColumnManagerRow, column.ReportStyle );
						}
						else if( m_currentRowProperties.UseGroupManagerRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.GroupManagerRow, column.ReportStyle );
						}
						else if( m_currentRowProperties.UseSummaryRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.SummaryRow, column.ReportStyle );
						}
						else
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, column.ReportStyle );
						}
					}

					if( tableCell.IsReportStyleDefined )
					{
						if( m_currentRowProperties == oldProperties )
							m_currentRowProperties = oldProperties.Clone();

						if( m_currentRowProperties.UseColumnManagerRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.ColumnManagerRow, ( tableCell as VisualGridElement ).ReportStyle );
						}
						else if( m_currentRowProperties.UseGroupManagerRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.GroupManagerRow, ( tableCell as VisualGridElement ).ReportStyle );
						}
						else if( m_currentRowProperties.UseSummaryRow )
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.SummaryRow, ( tableCell as VisualGridElement ).ReportStyle );
						}
						else
						{
							PropertyManager.UpdatePropertyTable( m_currentRowProperties.BodyRow, ( tableCell as VisualGridElement ).ReportStyle );
						}
					}

					// The resolved Visible property only chooses between a real label and an empty
					// placeholder; the column yields an element either way.
					object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.Visible );
					if( propertieValue != null )
						visible = ( propertieValue == PropertyManager.TrueValue );

					elements.Add( this.CreateCell( tableCell, cellRow, visible, elements.Count == 0 ) );
				}
			}

			m_currentRowProperties = oldProperties;
		}

		/// <summary>
		/// Returns a fill layer for the element's defined back color, or null when there is no
		/// style, no color, or a color with zero alpha.
		/// </summary>
		private Layer CreateBackColorLayer( GridElement source )
		{
			GridElementReportStyle reportStyle = source.IsReportStyleDefined ? source.ReportStyle : null;
			Layer backColorLayer = null;
			if( ( reportStyle != null ) && reportStyle.IsBackColorDefined )
			{
				Color backColor = reportStyle.BackColor;
				if( backColor.A > 0 )
				{
					backColorLayer = new Layer( new Fill( backColor ), true );
				}
			}

			return backColorLayer;
		}

		/// <summary>
		/// Builds the background image layer for an element's style, or null. The height limit
		/// passed to Report.CreateImageLayer depends on the expansion mode: mode 0 uses the fixed
		/// row height, WithLimit uses the expansion limit, and any other mode passes 0. Each value
		/// is read from the row report style first and from the inherited properties second.
		/// </summary>
		private Layer CreateBackgroundImageLayer( VisualGridElement source, RowReportStyle rowReportStyle )
		{
			VisualGridElementReportStyle reportStyle = source.IsReportStyleDefined ? source.ReportStyle : null;
			Layer imageLayer = null;

			if( ( reportStyle != null ) && reportStyle.IsBackgroundImageDefined )
			{
				System.Drawing.Image backgroundImage = reportStyle.BackgroundImage;
				if( backgroundImage != null )
				{
					RowHeightExpansion rowHeightExpansion = Report.RowReportStyleDefaults.RowHeightExpansion;
					int rowHeightExpansionLimit = 0;

					if( ( rowReportStyle != null ) && ( rowReportStyle.IsRowHeightExpansionDefined ) )
					{
						rowHeightExpansion = rowReportStyle.RowHeightExpansion;
					}
					else
					{
						object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.RowHeightExpansion );
						if( propertieValue != null )
							rowHeightExpansion = ( RowHeightExpansion )propertieValue;
					}

					// determine limit
					if( ( int )rowHeightExpansion == 0 )
					{
						if( ( rowReportStyle != null ) && rowReportStyle.IsRowHeightDefined )
						{
							rowHeightExpansionLimit = rowReportStyle.RowHeight;
						}
						else
						{
							object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.RowHeight );
							if( propertieValue != null )
								rowHeightExpansionLimit = ( int )propertieValue;
						}
					}
					else if( rowHeightExpansion == RowHeightExpansion.WithLimit )
					{
						if( ( rowReportStyle != null ) && rowReportStyle.IsRowHeightExpansionLimitDefined )
						{
							rowHeightExpansionLimit = rowReportStyle.RowHeightExpansionLimit;
						}
						else
						{
							object propertieValue = m_currentRowProperties.GetValue( m_rowLocation, PropertyManager.RowHeightExpansionLimit );
							if( propertieValue != null )
								rowHeightExpansionLimit = ( int )propertieValue;
						}
					}
					else
					{
						rowHeightExpansionLimit = 0;
					}

					imageLayer = Report.CreateImageLayer( backgroundImage, reportStyle.BackgroundImageStyle, reportStyle.BackgroundImageAlignment, rowHeightExpansionLimit, false );
				}
			}
			return imageLayer;
		}

		/// <summary>
		/// Numeric CLR and SqlTypes types align right, bool centers, and everything else, including
		/// a null type, aligns left.
		/// </summary>
		private Xceed.Grid.HorizontalAlignment GetDefaultHorizontalAlignment( Type dataType )
		{
			if( ( dataType == typeof( Int16 ) ) ||
				( dataType == typeof( Int32 ) ) ||
				( dataType == typeof( Int64 ) ) ||
				( dataType == typeof( byte ) ) ||
				( dataType == typeof( decimal ) ) ||
				( dataType == typeof( double ) ) ||
				( dataType == typeof( sbyte ) ) ||
				( dataType == typeof( Single ) ) ||
				( dataType == typeof( UInt16 ) ) ||
				( dataType == typeof( UInt32 ) ) ||
				( dataType == typeof( UInt64 ) ) ||
				( dataType == typeof( SqlInt16 ) ) ||
				( dataType == typeof( SqlInt32 ) ) ||
				( dataType == typeof( SqlInt64 ) ) ||
				( dataType == typeof( SqlByte ) ) ||
				( dataType == typeof( SqlDecimal ) ) ||
				( dataType == typeof( SqlDouble ) ) ||
				( dataType == typeof( SqlSingle ) ) )
				return HorizontalAlignment.Right;

			if( dataType == typeof( bool ) )
				return HorizontalAlignment.Center;

			return HorizontalAlignment.Left;
		}

		/// <summary>
		/// The data type does not affect vertical alignment; every type gets Top.
		/// </summary>
		private Xceed.Grid.VerticalAlignment GetDefaultVerticalAlignment( Type dataType )
		{
			return VerticalAlignment.Top;
		}

		#endregion

		/// <summary>
		/// Row source and shared position object; the index selects which row each evaluation
		/// renders.
		/// </summary>
		IList				m_rowList;
		IndexForExpression	m_indexForExpression;
		Report				m_report;
		/// <summary>
		/// Chooses the Header, Footer or Body tables when properties are looked up.
		/// </summary>
		RowLocation			m_rowLocation;

		/// <summary>
		/// The inherited manager is shared and gets its row-kind flags rewritten on each
		/// evaluation; the current manager is the per-row clone read by every helper while the row
		/// is built.
		/// </summary>
		PropertyManager		m_inheritedProperties;
		PropertyManager		m_currentRowProperties;

		/// <summary>
		/// Static caches for the checkbox images, created on first use.
		/// </summary>
		static System.Drawing.Image		m_checkedImage;
		static System.Drawing.Image		m_uncheckedImage;

		static readonly Type IListType = typeof( IList );
		static readonly Type ByteArrayType = typeof( byte[] );
		static readonly Type StringType = typeof( string );
		static readonly Type CheckBoxViewerType = typeof( CheckBoxViewer );
	}
}
