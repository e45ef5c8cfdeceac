' Shared helpers for the running WPF application. They look up entries in the application-level
' resource dictionary and provide a DoEvents that lets queued dispatcher work run. They also give
' late-bound access to members of the main window. SecurityManager and ProductLicenseManager
' instances are created when the class is first used and shared process-wide.
Imports System.Windows
Imports System.Windows.Threading
Imports System
Imports System.Net.Dns
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Windows.Interop
Imports System.Windows.Media.Imaging

Public Class WC_WPFApplicationHelper

    Private Shared mobj_SecurityManager As New BelreNo.WC_SecurityManager
    Private Shared mobj_ProductLicenseManager As New BelreNo.WC_ProductLicenseManager

    Public Shared Function GetResourceImage(ByVal ImageName As String) As BitmapImage

        ' A missing key yields Nothing. An entry that exists but is not a BitmapImage makes CType
        ' throw.
        Return CType(System.Windows.Application.Current.Resources(ImageName), BitmapImage)

    End Function

    Public Shared Function GetResource(ByVal ResourceName As String) As Object

        Return System.Windows.Application.Current.Resources(ResourceName)

    End Function

    Public Shared Sub DoEvents()
        ' Invoke blocks until the empty DoNothing delegate runs at Background priority, which is
        ' below input and render priority. Pending higher-priority work queued on the dispatcher
        ' is processed first.
        System.Windows.Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, New ThreadStart(AddressOf DoNothing))
    End Sub

    Public Shared Sub DoNothing()

    End Sub

    Public Shared Function GetWPFMainWindow() As Object
        Return System.Windows.Application.Current.MainWindow
    End Function

    Public Shared Function GetWPFCommandObject() As Object
        ' Late-bound call on Object. The main window's runtime type must expose WPF_Commands, or
        ' the call fails at run time.
        Return GetWPFMainWindow.WPF_Commands
    End Function

    Public Shared Function GetWPFApplicationHelperObject() As Object
        Return GetWPFMainWindow.WPF_ApplicationHelper
    End Function

    ' use this property if you want to modify the settings in the Security Manager, do it within the startup code of your application.
    Public Shared Property SecurityManager() As BelreNo.WC_SecurityManager
        Get
            Return mobj_SecurityManager
        End Get
        Set(ByVal value As BelreNo.WC_SecurityManager)
            mobj_SecurityManager = value
        End Set

    End Property

    Public Shared Property ProductLicenseManager() As BelreNo.WC_ProductLicenseManager
        Get
            Return mobj_ProductLicenseManager
        End Get
        Set(ByVal value As BelreNo.WC_ProductLicenseManager)
            mobj_ProductLicenseManager = value
        End Set

    End Property

End Class
