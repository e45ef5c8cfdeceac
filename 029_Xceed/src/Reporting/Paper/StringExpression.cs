/*
 * Serves as the base for expressions that produce a string. EvaluateString carries the evaluation
 * attribute and forwards the renderer and environment to the subclass's EvaluateStringCore,
 * returning its text as is.
 */
using Xceed.Reporting.Paper.Render;

namespace Xceed.Reporting.Paper
{
    internal abstract class StringExpression : TypedExpression
    {
        protected StringExpression()
    : base()
        {
        }

        [Xceed.Reporting.Paper.ExpressionEvaluationMethod]
        public string
       EvaluateString( ElementRenderer elementRenderer, Environment environment )
        {
            string retVal = EvaluateStringCore( elementRenderer, environment );
            return retVal;
        }

        protected abstract string
       EvaluateStringCore( ElementRenderer elementRenderer,
        Environment environment );
    }
}
