using System.Drawing;
using System.Text.RegularExpressions;
using System.Data;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;

namespace Xceed.Grid.Reporting
{
    internal class GroupVisibleExp : BooleanExpression
    {
        public GroupVisibleExp( IndexForExpression indexForExpression,
      Xceed.Grid.Collections.ReadOnlyGroupList groupList,
      PropertyManager properties ) : base()
        {
            m_indexForExpression = indexForExpression;
            m_groupList = groupList;
            m_properties = properties;
        }

        override public ExpressionSchedule
       EvaluationSchedule { get { return ExpressionSchedule.OnSetup; } }

        protected override bool EvaluateBooleanCore( ElementRenderer elementRenderer, Environment environment )
        {
            bool isVisible = true;

            // The shared index holder selects the group, so this must be evaluated while the
            // holder points at the current group.
            Group group = m_groupList[ m_indexForExpression.Index ];
            GridElementReportStyle reportStyle = group.IsReportStyleDefined ? group.ReportStyle : null;

            // At first, look at if the Group ReportStyle has the desired Style is.
            // If not, use the PropertyManager.
            if( reportStyle != null && reportStyle.IsVisibleDefined )
            {
                // A style value defined on the group wins over the report-wide Groups setting.
                isVisible = reportStyle.Visible;
            }
            else
            {
                object val = m_properties.GetValue( RowLocation.Groups, PropertyManager.Visible );
                // Reference comparison with TrueValue: any stored value other than that exact
                // object, including an equal boxed true, yields false. With no value at all the
                // group stays visible.
                if( val != null )
                    isVisible = ( val == PropertyManager.TrueValue );
            }
            return isVisible;
        }

        IndexForExpression m_indexForExpression;
        Xceed.Grid.Collections.ReadOnlyGroupList m_groupList;
        PropertyManager m_properties;
    }

    // The responsibility of this class is to know when to add a
    // PageBreak element in the renderer (for the before attribute).
    // All the ListExpression(s) have a pointer to their index.
    // A GroupListExpression is a variable for the group.
    internal class GroupListExpression : ElementExpression
    {
        public GroupListExpression( IndexForExpression indexForExpression,
      Xceed.Grid.Collections.ReadOnlyGroupList groupList,
      Xceed.Reporting.Paper.Group group, PropertyManager groupProperties ) : base()
        {
            m_indexForExpression = indexForExpression;
            m_groupList = groupList;
            m_group = group;
            m_groupProperties = groupProperties;
        }

        public void
       Reset()
        {
            // Clears the pending page-break state so a reused expression does not start with a
            // leftover break.
            m_addPageBreak = false;
            m_beforePageBreakSent = false;
        }

        // GroupListExpression expressions evaluate every time since we
        // can have many results for that expression
        override public ExpressionSchedule
       EvaluationSchedule { get { return ExpressionSchedule.EveryPage; } }

        protected override Element EvaluateElementCore( ElementRenderer elementRenderer, Environment environment )
        {
            // To avoid adding an infinite number of PageBreak, we need to track
            // if the pageBreak was added
            if( m_addPageBreak )
            {
                // This is the After break owed by the previous call; the index is stepped back so
                // the following group is not skipped.
                m_addPageBreak = false;
                m_indexForExpression.Index--;
                return PageBreakElement;
            }

            // The style lookup is done twice per group: once for the Before decision, then again
            // below for After.
            Grid.GroupBase group = m_groupList[ m_indexForExpression.Index ];
            PageBreak pageBreak;

            // Check for Before insertion of the PageBreak.
            // At first, look at if the Group ReportStyle has the desired Style is.
            // If not, use the PropertyManager.
            if( !m_beforePageBreakSent )
            {
                pageBreak = PageBreak.None;
                GroupReportStyle reportStyle = group.IsReportStyleDefined ? group.ReportStyle : null;
                if( reportStyle != null && reportStyle.IsPageBreakDefined )
                {
                    pageBreak = reportStyle.PageBreak;
                }
                else
                {
                    object val = m_groupProperties.GetValue( RowLocation.Groups, PropertyManager.PageBreak );
                    if( val != null )
                        pageBreak = ( PageBreak )val;
                }

                if( pageBreak == PageBreak.Before || pageBreak == PageBreak.BeforeAndAfter )
                {
                    // Go back one index, then return the page
                    // break.  Set the flag telling we have already
                    // added the PageBreak. At the next evaluation,
                    // we will check for the After page break and
                    // skip it if we sent the Before page break.
                    m_indexForExpression.Index--;
                    // Marks the Before break as sent so the next call, on the same group, skips
                    // straight to emitting the group.
                    m_beforePageBreakSent = true;
                    return PageBreakElement;
                }
            }

            // Reached either when Before is not requested or on the second call for a Before
            // group; the same setting is re-read to decide on After.
            pageBreak = PageBreak.None;
            GroupReportStyle gr = group.IsReportStyleDefined ? group.ReportStyle : null;
            if( gr != null && gr.IsPageBreakDefined )
            {
                pageBreak = gr.PageBreak;
            }
            else
            {
                object val = m_groupProperties.GetValue( RowLocation.Groups, PropertyManager.PageBreak );
                if( val != null )
                    pageBreak = ( PageBreak )val;
            }

            // In both After and BeforeAndAfter case, we flag that a PageBreak must follow.
            // When EvaluteElement will be recalled again, we'll return a PageBreak Element
            // (we want the data to be after the page container).
            if( pageBreak == PageBreak.After || pageBreak == PageBreak.BeforeAndAfter )
                m_addPageBreak = true;

            // Cleared here so the next group is checked again for its own Before break.
            m_beforePageBreakSent = false;
            return m_group;
        }

        private Xceed.Reporting.Paper.PageBreak
       PageBreakElement
        {
            get
            {
                // One PageBreak instance is created lazily and returned for every break this
                // expression emits.
                if( m_pageBreakElement == null )
                    m_pageBreakElement = new Xceed.Reporting.Paper.PageBreak();
                return m_pageBreakElement;
            }
        }

        IndexForExpression m_indexForExpression;
        Xceed.Reporting.Paper.Group m_group;
        Xceed.Grid.Collections.ReadOnlyGroupList m_groupList;
        PropertyManager m_groupProperties;
        Xceed.Reporting.Paper.PageBreak m_pageBreakElement = null;
        bool m_beforePageBreakSent = false;
        bool m_addPageBreak = false;
    }

    internal class GroupBordersExpression : BorderCollectionExpression
    {
        public GroupBordersExpression( IndexForExpression indexForExpression,
      Xceed.Grid.Collections.ReadOnlyGroupList groupList,
      BooleanExpression visibleExp, PropertyManager properties )
        {
            m_indexForExpression = indexForExpression;
            m_groupList = groupList;
            m_visibleExp = visibleExp;
            m_properties = properties;
        }

        override public ExpressionSchedule
       EvaluationSchedule { get { return ExpressionSchedule.OnCreation; } }

        protected override BorderCollection
       EvaluateBorderCollectionCore( ElementRenderer elementRenderer, Environment environment )
        {
            // An invisible group gets no fill and no borders at all.
            if( !m_visibleExp.EvaluateBoolean( elementRenderer, environment ) )
                return null;

            BorderCollection fillLayer = null;
            Color color = Color.Empty;
            Grid.Group group = m_groupList[ m_indexForExpression.Index ];

            GroupReportStyle reportStyle = group.IsReportStyleDefined ? group.ReportStyle : null;

            // At first, look at if the Group ReportStyle has the desired Style is.
            // If not, use the PropertyManager.
            if( ( reportStyle != null ) && ( reportStyle.IsBackColorDefined ) )
                color = reportStyle.BackColor;
            else
            {
                object val = m_properties.GetValue( RowLocation.Groups, PropertyManager.BackColor );
                if( val != null )
                    color = ( Color )val;
            }

            // The fill layer.
            if( color.A > 0 )
            {
                fillLayer = new BorderCollection();
                fillLayer.AddLayer( new Fill( color ), true );
            }

            // Detect whether the Top border is set and push it in
            // the border collection.
            // At first, look at if the Group ReportStyle has the desired Style is.
            // If not, use the PropertyManager.
            ReportLine topBorder = null;
            if( ( reportStyle != null ) && reportStyle.IsTopBorderDefined )
            {
                topBorder = reportStyle.TopBorder;
                // A group border with no dash style, color or thickness defined counts as unset,
                // so the Groups-level border is used instead.
                if( ( !topBorder.IsDashStyleDefined ) && ( !topBorder.IsForeColorDefined ) && ( !topBorder.IsThicknessDefined ) )
                    topBorder = null;
            }

            if( topBorder == null )
            {
                object val = m_properties.GetValue( RowLocation.Groups, PropertyManager.TopBorder );
                if( val != null )
                    topBorder = ( ReportLine )val;
            }

            // Thickness None suppresses the border even when one was found.
            if( topBorder != null && topBorder.Thickness != ReportLineThickness.None )
            {
                if( fillLayer == null )
                    fillLayer = new BorderCollection();
                fillLayer.AddTopBorder( RowBordersExpression.GetGridLine( topBorder ), 0, true, true );
            }

            // Detect whether the Bottom border is set and push it in
            // the border collection.
            // At first, look at if the Group ReportStyle has the desired Style is.
            // If not, use the PropertyManager.
            ReportLine bottomBorder = null;
            if( ( reportStyle != null ) && reportStyle.IsBottomBorderDefined )
            {
                bottomBorder = reportStyle.BottomBorder;
                if( ( !bottomBorder.IsDashStyleDefined ) && ( !bottomBorder.IsForeColorDefined ) && ( !bottomBorder.IsThicknessDefined ) )
                    bottomBorder = null;
            }

            if( bottomBorder == null )
            {
                object val = m_properties.GetValue( RowLocation.Groups, PropertyManager.BottomBorder );
                if( val != null )
                    bottomBorder = ( ReportLine )val;
            }

            if( bottomBorder != null && bottomBorder.Thickness != ReportLineThickness.None )
            {
                if( fillLayer == null )
                    fillLayer = new BorderCollection();
                fillLayer.AddBottomBorder( RowBordersExpression.GetGridLine( bottomBorder ), 0, true, true );
            }

            // Null when there is no fill and no visible border.
            return fillLayer;
        }

        IndexForExpression m_indexForExpression;
        Xceed.Grid.Collections.ReadOnlyGroupList m_groupList;
        BooleanExpression m_visibleExp;
        PropertyManager m_properties;
    }

    internal class GroupKeepTogetherExpression : BooleanExpression
    {
        public GroupKeepTogetherExpression( IndexForExpression indexForExpression, Xceed.Grid.Collections.ReadOnlyGroupList groupList, PropertyManager properties )
            : base()
        {
            m_indexForExpression = indexForExpression;
            m_groupList = groupList;
            m_properties = properties;
        }

        public override ExpressionSchedule
      EvaluationSchedule { get { return ExpressionSchedule.OnSetup; } }

        protected override bool EvaluateBooleanCore( ElementRenderer elementRenderer, Environment environment )
        {
            bool keepTogether = false;
            Grid.Group group = m_groupList[ m_indexForExpression.Index ];
            GroupReportStyle reportStyle = group.IsReportStyleDefined ? group.ReportStyle : null;

            if( reportStyle != null && reportStyle.IsKeepTogetherDefined )
            {
                keepTogether = reportStyle.KeepTogether;
            }
            else
            {
                object val = m_properties.GetValue( RowLocation.Groups, PropertyManager.KeepTogether );
                if( val != null )
                    keepTogether = ( val == PropertyManager.TrueValue );
            }
            return keepTogether;
        }

        IndexForExpression m_indexForExpression;
        Xceed.Grid.Collections.ReadOnlyGroupList m_groupList;
        PropertyManager m_properties;
    }
}
