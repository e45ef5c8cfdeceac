// Test helper, not part of the program: a stand-in for WPF's System.Windows.Application and Window, built as
// PresentationFramework 4.0.0.0 with WPF's public key (PresentationFramework.snk holds only the public key, read from
// the reference assembly; nothing is signed). WPF does not run on Mono. 016's screens hand the screens they open to
// the WPF main window (WC_WindowsFormApplication.GetWPFMainWindow, WC_WindowsForm.ShowInSelvaTix:
// Application.Current.MainWindow); a test makes an Application and sets its own main window, so a menu item's or a
// list's handler can be followed to the screen it opens.
using System.Reflection;

[assembly: AssemblyVersion("4.0.0.0")]

namespace System.Windows
{
    public class Window
    {
    }

    public class Application
    {
        private static Application current;

        public Application()
        {
            current = this;
        }

        public static Application Current
        {
            get { return current; }
        }

        public Window MainWindow { get; set; }
    }
}
