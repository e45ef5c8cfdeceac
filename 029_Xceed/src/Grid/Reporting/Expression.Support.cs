/*
 * Works out, once at setup, how wide each of a given number of header or footer elements can be
 * when they sit side by side across the margin width with an 8-unit gap between neighbours. On an
 * infinite page it yields NaN.
 */
using Xceed.Reporting.Paper;

namespace Xceed.Grid.Reporting
{
    internal class HeaderFooterElementWidthExpression : DoubleExpression
    {
        public HeaderFooterElementWidthExpression( int elementCount )
            : base()
        {
            m_elementCount = elementCount;
        }

        public override ExpressionSchedule EvaluationSchedule
        {
            get { return ExpressionSchedule.OnSetup; }
        }

        protected override double EvaluateDoubleCore( Xceed.Reporting.Paper.Render.ElementRenderer elementRenderer, Xceed.Reporting.Paper.Render.Environment environment )
        {
            if( !environment.IsCurrentPageInfinite() )
            {
                // The trailing 1 is subtracted after the division; for example, a margin width of
                // 500 with 3 elements gives (500 - 16) / 3 - 1, about 160.33.
                return ( environment.MarginBounds.Width - ( m_gap * ( m_elementCount - 1 ) ) ) / m_elementCount - 1;
            }
            else
            {
                return double.NaN;
            }
        }

        private const float m_gap = 8f;
        private int m_elementCount;
    }
}
