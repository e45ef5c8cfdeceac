/*
 * Serves as the base for expressions that produce a double. EvaluateDouble carries the evaluation
 * attribute and forwards the renderer and environment to the subclass's EvaluateDoubleCore,
 * returning its value as is.
 */
using Xceed.Reporting.Paper.Render;

namespace Xceed.Reporting.Paper
{
    internal abstract class DoubleExpression : TypedExpression
    {
        protected DoubleExpression()
    : base()
        {
        }

        [Xceed.Reporting.Paper.ExpressionEvaluationMethod]
        public double
       EvaluateDouble( ElementRenderer elementRenderer, Environment environment )
        {
            double retVal = EvaluateDoubleCore( elementRenderer, environment );
            return retVal;
        }

        protected abstract double EvaluateDoubleCore( ElementRenderer elementRenderer,
     Environment environment );
    }
}
