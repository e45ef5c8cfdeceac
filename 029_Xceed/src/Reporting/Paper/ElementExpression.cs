/*
 * Serves as the base for expressions that produce a report Element. EvaluateElement carries the
 * evaluation attribute and returns whatever the subclass's EvaluateElementCore builds, so each
 * call may yield a different element.
 */
using Xceed.Reporting.Paper.Render;

namespace Xceed.Reporting.Paper
{
    internal abstract class ElementExpression : TypedExpression
    {
        protected ElementExpression()
    : base()
        {
        }

        [Xceed.Reporting.Paper.ExpressionEvaluationMethod]
        public Element
       EvaluateElement( ElementRenderer elementRenderer, Environment environment )
        {
            Element retVal = EvaluateElementCore( elementRenderer, environment );

            return retVal;
        }
        protected abstract Element EvaluateElementCore( ElementRenderer elementRenderer,
     Environment environment );
    }
}
