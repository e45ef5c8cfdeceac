/*
 * Holds the metadata for an exported report: generator, author, description and keywords. Each is
 * a nullable string with a setter, a Defined check that is true when it is non-null, and a Reset
 * that sets it to null. Both constructors name the document "Exported Report" and install an
 * ExportPrintController, so printing runs through that controller.
 */
using System.Drawing.Printing;

namespace Xceed.Reporting.Paper.Print
{
	internal class ExportPrintDocument : Document
	{
		public ExportPrintDocument() : this( null )
		{
		}

		/// <summary>
		/// Starts as the product text while the other three start null; ResetGenerator sets null
		/// instead of restoring this text, so IsGeneratorDefined then returns false.
		/// </summary>
		private string m_generator = "Xceed Reporting for .NET";
		private string m_author = null;
		private string m_description = null;
		private string m_keywords = null;

		public ExportPrintDocument( Report report ) : base( report )
		{
			this.DocumentName = "Exported Report";
			this.PrintController = new ExportPrintController();
		}

		public string Generator
		{
			get
			{
				return m_generator;
			}
			set
			{
				m_generator = value;
			}
		}
		public bool IsGeneratorDefined
		{
			get
			{
				return ( m_generator != null );
			}
		}
		public void ResetGenerator()
		{
			m_generator = null;
		}

		public string Author
		{
			get
			{
				return m_author;
			}
			set
			{
				m_author = value;
			}
		}
		public bool IsAuthorDefined
		{
			get
			{
				return ( m_author != null );
			}
		}
		public void ResetAuthor()
		{
			m_author = null;
		}

		public string Description
		{
			get
			{
				return m_description;
			}
			set
			{
				m_description = value;
			}
		}
		public bool IsDescriptionDefined
		{
			get
			{
				return ( m_description != null );
			}
		}
		public void ResetDescription()
		{
			m_description = null;
		}

		public string Keywords
		{
			get
			{
				return m_keywords;
			}
			set
			{
				m_keywords = value;
			}
		}
		public bool IsKeywordsDefined
		{
			get
			{
				return ( m_keywords != null );
			}
		}
		public void ResetKeywords()
		{
			m_keywords = null;
		}
	}
}
