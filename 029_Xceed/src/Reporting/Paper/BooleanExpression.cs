/*
 * Serves as the base for expressions that produce a bool. The public EvaluateBoolean entry, marked
 * with the evaluation attribute, hands its arguments to the subclass's EvaluateBooleanCore and
 * returns that result unchanged.
 */
using System.Security;

using Xceed.Reporting.Paper.Render;

namespace Xceed.Reporting.Paper
{
    internal abstract class BooleanExpression : TypedExpression
    {
        protected
    BooleanExpression()
        {
        }

        [Xceed.Reporting.Paper.ExpressionEvaluationMethod]
        public bool
       EvaluateBoolean( ElementRenderer elementRenderer, Environment environment )
        {
            bool retVal = EvaluateBooleanCore( elementRenderer, environment );

            return retVal;
        }

        protected abstract bool
       EvaluateBooleanCore( ElementRenderer elementRenderer, Environment environment );
    }
}
