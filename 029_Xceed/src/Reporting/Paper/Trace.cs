/*
 * Declares an empty internal class with only a default constructor.
 */
using System.Diagnostics;
using System.Windows.Forms;

namespace Xceed.Reporting.Paper
{
	internal class Trace
	{
		public Trace()
		{
		}
	}
}
