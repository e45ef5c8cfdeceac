using System.Text.RegularExpressions;
using System.Text;
using System.Globalization;

using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;
using Xceed.Grid;

namespace Xceed.Grid.Reporting
{
    internal class HeaderFooterTextExpression : StringExpression
    {
        public HeaderFooterTextExpression( System.IFormatProvider formatProvider, string textFormat )
            : base()
        {
            m_textFormat = textFormat;
            m_formatProvider = formatProvider;
        }

        public override ExpressionSchedule EvaluationSchedule
        {
            get { return ExpressionSchedule.EveryPage; }
        }

        /// <summary>
        /// Expands %Page% and %Pages% macros; %% gives a literal %. A macro with an unknown name or
        /// invalid syntax expands to nothing.
        /// </summary>
        protected override string EvaluateStringCore( ElementRenderer elementRenderer, Environment environment )
        {
            int copyStart = 0;
            // Detect whether the string contains a variable
            int firstVarPos = m_textFormat.IndexOf( '%' );
            // Without any %, the format string itself is returned unchanged.
            if( firstVarPos == -1 )
            {
                // Didn't find it, return the string as it is
                // to avoid creating a new instance
                return m_textFormat;
            }
            else
            {
                StringBuilder modifiedFormat = new StringBuilder( m_textFormat.Length );
                while( firstVarPos != -1 )
                {
                    // copy the characters of m_textFormat between copyStart
                    // and firstVarPos exclusive
                    modifiedFormat.Append( m_textFormat.Substring( copyStart, firstVarPos - copyStart ) );

                    // Sets the start of the next copy
                    copyStart = firstVarPos + 1;

                    // look for the next variable position
                    firstVarPos = m_textFormat.IndexOf( '%', copyStart );
                    if( firstVarPos == -1 )
                    {
                        // An odd number of % signs, such as an unclosed macro, throws here.
                        throw new GridInternalException( "The TextFormat property value of one of the HeaderFooter element is set to an unexpected value : " + m_textFormat + "." );
                    }
                    else
                    {
                        if( firstVarPos == copyStart )
                        {
                            // There is a %% in the string, this escape the % to get the result
                            modifiedFormat.Append( '%' );
                        }
                        else
                        {
                            // get the variable definition
                            string variableDef = m_textFormat.Substring( copyStart, firstVarPos - copyStart );

                            // validate the variable definition
                            Match m = VariableRegEx.Match( variableDef );
                            if( m.Success )
                            {
                                // The name is upper-cased with the invariant culture, so any
                                // casing of Page or Pages matches.
                                string functionName = m.Result( "${FctName}" ).ToUpper( CultureInfo.InvariantCulture );
                                string formatString = m.Result( "${Format}" );

                                if( functionName == "PAGE" )
                                {
                                    if( m_formatProvider != null )
                                    {
                                        if( formatString.Length > 0 )
                                        {
                                            // The user format is put straight into a composite
                                            // format item; a format string containing braces can
                                            // make AppendFormat throw FormatException.
                                            modifiedFormat.AppendFormat( m_formatProvider, "{0:" + formatString + "}", environment.PageNumber );
                                        }
                                        else
                                        {
                                            modifiedFormat.AppendFormat( m_formatProvider, "{0:g}", environment.PageNumber );
                                        }
                                    }
                                    else
                                    {
                                        if( formatString.Length > 0 )
                                        {
                                            modifiedFormat.AppendFormat( System.Globalization.CultureInfo.CurrentCulture.NumberFormat, "{0:" + formatString + "}", environment.PageNumber );
                                        }
                                        else
                                        {
                                            modifiedFormat.AppendFormat( System.Globalization.CultureInfo.CurrentCulture.NumberFormat, "{0:g}", environment.PageNumber );
                                        }
                                    }
                                }
                                else if( functionName == "PAGES" )
                                {
                                    if( m_formatProvider != null )
                                    {
                                        if( formatString.Length > 0 )
                                        {
                                            // The total page count comes from the renderer, which
                                            // is why this is evaluated every page.
                                            modifiedFormat.AppendFormat( m_formatProvider, "{0:" + formatString + "}", environment.ReportRenderer.TotalNumberOfPages );
                                        }
                                        else
                                        {
                                            modifiedFormat.AppendFormat( m_formatProvider, "{0:g}", environment.ReportRenderer.TotalNumberOfPages );
                                        }
                                    }
                                    else
                                    {
                                        if( formatString.Length > 0 )
                                        {
                                            modifiedFormat.AppendFormat( System.Globalization.CultureInfo.CurrentCulture.NumberFormat, "{0:" + formatString + "}", environment.ReportRenderer.TotalNumberOfPages );
                                        }
                                        else
                                        {
                                            modifiedFormat.AppendFormat( System.Globalization.CultureInfo.CurrentCulture.NumberFormat, "{0:g}", environment.ReportRenderer.TotalNumberOfPages );
                                        }
                                    }
                                }
                            }
                        }
                    }

                    // Skips past the closing %, so the text after the macro is copied on the next
                    // pass.
                    copyStart = firstVarPos + 1;
                    firstVarPos = m_textFormat.IndexOf( '%', copyStart );
                }

                // Appends whatever follows the last closing %.
                modifiedFormat.Append( m_textFormat.Substring( copyStart ) );

                return modifiedFormat.ToString();
            }
        }

        /// <summary>
        /// With FctName as \w+, any word matches; only PAGE and PAGES produce output.
        /// </summary>
        public static Regex VariableRegEx
        {
            get { return s_regex; }
        }

        // Private definition of the variable macro syntax :
        //  RegExp entry := ( "Page" | "Pages" ) ("format=" "QuotedFormat")
        //  QuotedFormat := '"' NakedFormat '"' | NakedFormat
        //  NakedFormat := String
        //
        // Exemples of valid input :
        //  "Page"
        //  "PageS format=g"
        //  "PageS Format=\"2.00#\""
        //  "PAGEs"
        //
        static Regex s_regex = new Regex(
                               "^\\s*" +							// Starts with any number of white space
          @"(?<FctName>\w+)" +							// Captures a word as the macro function name
          "(" +											// Expect any number of format definitions
                               @"\s+format\s*=\s*" +						// The format keyword
                               "(" +										// Expect a quoted or unquoted format
              @"(\""(?<Format>.+?)\"")" +				// Captures everything between the quotes excluding the quotes
                               @"|(?<Format>\w+)" +						// Captures a word as the format string
                               ")" +										// End of the format
          ")*" +										// The format syntax is optional
          "\\s*$",										// Ends with any number of white space
          RegexOptions.Compiled
          | RegexOptions.IgnoreCase
          | RegexOptions.Singleline
          | RegexOptions.CultureInvariant
          );

        string m_textFormat;
        System.IFormatProvider m_formatProvider = null;
    }
}
