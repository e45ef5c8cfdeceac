/*
 * Supplies the WindowsXPTheme base with the theme name "WindowsXP.Blue" and the assembly that
 * contains this class.
 */
using System.Reflection;

namespace Xceed.UI.WindowsXP.Blue
{
  public class WindowsXPBlue : WindowsXPTheme
  {
    public WindowsXPBlue()
      : base( "WindowsXP.Blue", System.Reflection.Assembly.GetAssembly( typeof( Xceed.UI.WindowsXP.Blue.WindowsXPBlue ) ) )
    {
    }
  }
}
