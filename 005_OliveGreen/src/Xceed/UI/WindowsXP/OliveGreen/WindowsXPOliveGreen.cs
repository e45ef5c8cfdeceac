/*
 * Defines a theme type whose constructor passes the name "WindowsXP.OliveGreen" and the assembly
 * containing this class to the WindowsXPTheme base.
 */
using System.Reflection;
using System.Windows;
using System.Windows.Controls;

namespace Xceed.UI.WindowsXP.OliveGreen {
    public class WindowsXPOliveGreen : WindowsXPTheme {
        public WindowsXPOliveGreen()
            : base( "WindowsXP.OliveGreen" , Assembly.GetAssembly(typeof(WindowsXPOliveGreen)) ) { }
    }
}
