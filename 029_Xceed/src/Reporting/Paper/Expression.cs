using System.Data;
using Xceed.Reporting.Paper.Render;

namespace Xceed.Reporting.Paper
{
    // This class is the basic building block of any expression tree.
    // It doesn't encompass any information about the type resulting from
    // an evaluation of the expression. In fact,
    //  it does't encode anything at all...
    //  it basically says to any derived type : "you are an expression"
    // At evaluation time, you need to manually cast the expression
    // to the appropriate expression type. In the case of a paper report,
    // the types may be : Boolean, Element, Double or String.
    internal abstract class Expression : System.ICloneable
    {
        /// <summary>
        /// The values are combined with |= in GetFieldError, but NoDataSource is 0x3, so it reads
        /// as BadFieldIndex and BadFieldName together under a bitwise test; compare against it with
        /// == rather than HasFlag.
        /// </summary>
        [System.Flags]
        protected enum
       Errors : int
        {
            NoError = 0x0,
            BadFieldIndex = 0x1,
            BadFieldName = 0x2,
            NoDataSource = 0x3,
            DataReaderNotReady = 0x4
        }
        public
       Expression()
        {
        }
        System.Object System.ICloneable.Clone()
        {
            return Clone();
        }
        public virtual Expression
       Clone()
        {
            // Shallow copy: reference fields such as a shared data source or index holder stay
            // shared with the clone.
            return (Expression)MemberwiseClone();
        }
        //
        // For the time being, everything responsible for evaluating expressions
        // is implemented inside the Engine class.
        //
        public System.Object
       ManualEvaluate( ElementRenderer elementRenderer, Environment environment )
        {
			return Xceed.Reporting.Paper.Render.Engine.EvaluateExpression( this, elementRenderer, environment );
        }
        //
        // Returns -1 if the field wasn't found.
        //
        protected int
       GetFieldIndex( System.String fieldName, DataSource dataSource )
        {
            // -1 is kept whenever the name is null, the source is null or its reader is not ready,
            // so callers need only test for a negative result.
            int retVal = -1;

            if( ( fieldName != null ) &&
                ( dataSource != null ) && dataSource.IsReaderReady() )
            {
                System.Data.IDataReader dtReader;
                dtReader = dataSource.Reader;
                try
                {
                    // GetOrdinal throws IndexOutOfRangeException for an unknown name; that case is
                    // swallowed and falls through to the range check below with -1.
                    retVal = dtReader.GetOrdinal( fieldName );
                }
                catch( System.IndexOutOfRangeException )
                {
                }

                // The range check also guards against a reader that returns an out-of-range
                // ordinal instead of throwing.
                if( ( retVal < 0 ) || ( retVal >= dtReader.FieldCount ) )
                    retVal = -1;
            }

            return retVal;
        }

        //
        // Returns -1 if the index is not in a valid range.
        //
        protected int
       GetFieldIndex( int fieldIndex, DataSource dataSource )
        {
            // A non-negative index with no ready reader is returned unchanged, unchecked; only a
            // ready reader can reject it by FieldCount.
            if( fieldIndex >= 0 && dataSource != null && dataSource.IsReaderReady() )
            {
                // If the data reader is ready, check whether the index is in range.
                System.Data.IDataReader dtReader = dataSource.Reader;
                if( fieldIndex >= dtReader.FieldCount )
                    fieldIndex = -1;
            }

            return fieldIndex;
        }

        //
        // If fieldIndex is >= 0, then the method returns it,
        // otherwise, it attempts to retrieve the field index using the fieldName.
        // Use GetFieldIndex for error codes.
        protected int
       GetFieldIndex( System.String fieldName, int fieldIndex, DataSource dataSource )
        {
            // A non-negative index takes priority and the name is then ignored, even when it names
            // a different field.
            if( fieldIndex >= 0 )
                return GetFieldIndex( fieldIndex, dataSource );
            else
                return GetFieldIndex( fieldName, dataSource );
        }

        //
        // Returns the field value given the index or the index given the
        // name.
        //
        protected System.Object
       GetFieldValue( System.String fieldName, int fieldIndex, DataSource dataSource )
        {
            System.Object val = null;
            // The resolved index replaces the caller's value, so a name lookup is only done when
            // the given index is negative.
            fieldIndex = GetFieldIndex( fieldName, fieldIndex, dataSource );
            if( fieldIndex >= 0 )
            {
                // Reaching here means the index resolved to >= 0, which the helpers only allow
                // with a non-null source, so Reader is not dereferenced on a null source.
                System.Data.IDataReader rdr = dataSource.Reader;
                val = rdr.GetValue( fieldIndex );
            }
            return val;
        }

        //
        // Returns flags that tell whether retrieving a field value was
        // possible. GetFieldValue would still work with invalid fieldIndex/fieldName
        // parameters but more checks must be made.
        //
        protected Errors
       GetFieldError( System.String fieldName, int fieldIndex, DataSource dataSource )
        {
            Errors result = Errors.NoError;

            // Each branch sets exactly one flag, so the result is a single error code even though
            // the type is a flags enum.
            if( dataSource != null && dataSource.IsReaderReady() )
            {
                System.Data.IDataReader dtReader;
                dtReader = dataSource.Reader;
                if( fieldIndex < 0 )
                {
                    try
                    {
                        fieldIndex = dtReader.GetOrdinal( fieldName );
                    }
                    catch( System.IndexOutOfRangeException )
                    {
                    }

                    // Same rules as GetFieldIndex by name: an unknown or out-of-range name maps to
                    // BadFieldName.
                    if( ( fieldIndex < 0 ) || ( fieldIndex >= dtReader.FieldCount ) )
                    {
                        fieldIndex = -1;
                        result |= Errors.BadFieldName;
                    }
                }
                else if( fieldIndex >= dtReader.FieldCount )
                {
                    fieldIndex = -1;
                    result |= Errors.BadFieldIndex;
                }
            }
            else
            {
                if( dataSource == null )
                    result |= Errors.NoDataSource;
                else
                    result |= Errors.DataReaderNotReady;
            }
            return result;
        }

        /// <summary>
        /// Default schedule for expressions that do not override it.
        /// </summary>
        public virtual ExpressionSchedule
       EvaluationSchedule { get { return ExpressionSchedule.DontCare; } }
    }

    //
    // Template## : started as a way to gather strongly typed expression,
    // but expression evaluation has no big time difference between plain
    // casting and virtual method call.
    // Currently, it just makes things clearer.
    //

    internal abstract class TypedExpression : Expression
    {
        public TypedExpression()
    : base()
        {
        }
    }

    internal abstract class BorderCollectionExpression : TypedExpression
    {
        protected BorderCollectionExpression()
    : base()
        {
        }

        [Xceed.Reporting.Paper.ExpressionEvaluationMethod]
        public BorderCollection
       EvaluateBorderCollection( ElementRenderer elementRenderer, Environment environment )
        {
            BorderCollection retVal = EvaluateBorderCollectionCore( elementRenderer, environment );
            return retVal;

        }
        protected abstract BorderCollection EvaluateBorderCollectionCore( ElementRenderer elementRenderer,
     Environment environment );
    }
}
