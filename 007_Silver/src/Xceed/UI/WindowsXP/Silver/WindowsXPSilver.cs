/*
 * Defines the Silver theme by passing the name "WindowsXP.Silver" and its own assembly to the
 * WindowsXPTheme base.
 */
using System.Reflection;
using System.Windows;
using System.Resources;

namespace Xceed.UI.WindowsXP.Silver
{
	public class WindowsXPSilver : WindowsXPTheme
	{
		public WindowsXPSilver()	: base( "WindowsXP.Silver", Assembly.GetAssembly( typeof( WindowsXPSilver ) ) )
		{
		}
    }
}
