' Connects the Windows Forms code to the WPF program that hosts it and to its web services. A
' single shared instance creates each web-service proxy on first use and reuses it, taking
' addresses from WC_ApplicationManager or the app settings. Most helpers reach WPF objects through
' Application.Current.MainWindow by late binding. They therefore depend on a running WPF
' application whose main window exposes members such as WPF_Commands.
Imports System.ComponentModel
Imports System.Windows
Imports BelreNo

Public Class WC_WindowsFormApplication

    Private mobj_ParentForm As Form
    Private mobj_WCInternalService As ws_WCInternalService.WCInternalService
    Private mobj_WCExternalService As ws_WCExternalService.WCExternalService
    Private mobj_WCWebControlService As ws_WCWebControlServices.WCWebControlService
    Private mobj_InterFax As wsinterfax.InterFax

    ''' <summary>
    ''' Created when the type is first used. After the setter replaces it, ApplicationInstance
    ''' returns the replacement, which builds its own proxies.
    ''' </summary>
    Private Shared mobj_ApplicationInstance As New WC_WindowsFormApplication

    Public Shared Property ApplicationInstance() As WC_WindowsFormApplication
        Get
            Return mobj_ApplicationInstance
        End Get
        Set(ByVal value As WC_WindowsFormApplication)
            mobj_ApplicationInstance = value
        End Set
    End Property

    Public Shared Function GetWPFMainWindow()
        Return System.Windows.Application.Current.MainWindow
    End Function

    ''' <summary>
    ''' Starts empty. The setter replaces the whole list, so anyone holding the old reference keeps
    ''' the old list.
    ''' </summary>
    Private Shared _userRoleRights As New List(Of WelviNo.WC_NameValue)

    Public Shared Property UserRoleRights As List(Of WelviNo.WC_NameValue)
        Get
            Return _userRoleRights
        End Get
        Set(ByVal value As List(Of WelviNo.WC_NameValue))
            _userRoleRights = value
        End Set
    End Property

    ''' <summary>
    ''' Resolves WPF_Commands on the current main window at each call; nothing is cached.
    ''' </summary>
    Public Shared Function GetWPFCommandObject()
        Return GetWPFMainWindow.WPF_Commands
    End Function

    Public Shared Function GetWPFApplicationHelperObject()
        Return GetWPFMainWindow.WPF_ApplicationHelper
    End Function

    ''' <summary>
    ''' Reads a Shared Boolean property of the WPF program's WC_VersionHelper (which stands above this
    ''' part), found through the main window's assembly. False when there is no main window or no such property.
    ''' </summary>
    Public Shared Function GetVersionHelperFlag(ByVal PropertyName As String) As Boolean
        If System.Windows.Application.Current Is Nothing OrElse System.Windows.Application.Current.MainWindow Is Nothing Then Return False
        Dim asm As System.Reflection.Assembly = System.Windows.Application.Current.MainWindow.GetType().Assembly
        ' GetTypes scans every type in that assembly on each call and matches the simple name
        ' only. The first type named WC_VersionHelper in any namespace wins.
        Dim helperType As Type = asm.GetTypes().FirstOrDefault(Function(t) t.Name = "WC_VersionHelper")
        If helperType Is Nothing Then Return False
        Dim prop As System.Reflection.PropertyInfo = helperType.GetProperty(PropertyName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Static)
        If prop Is Nothing Then Return False
        ' CBool also converts values that are not Boolean, so a String "True" or an Integer 1
        ' gives True. A value that cannot be converted throws.
        Return CBool(prop.GetValue(Nothing, Nothing))
    End Function

    Public Shared Function GetProductLicenseManager()
        Return GetWPFApplicationHelperObject.GetProductLicenseManager
    End Function

    Public Shared Function GetReportsMetaManager()
        Return GetWPFApplicationHelperObject.GetReportsMetaManager
    End Function

    Public Shared Function GetCurrentWC_SessionID() As Integer
        ' At design time the result is 0 and the main window is never touched.
        If LicenseManager.UsageMode = LicenseUsageMode.Designtime Then
            Return 0
        End If

        Return GetWPFMainWindow.GetCurrentWCSessionID()
    End Function

    ''' <summary>
    ''' Each call returns a new, empty Form that is not connected to the WPF window.
    ''' </summary>
    Public Function MdiParent() As Form

        Return New Form

    End Function

    Public Function frmMain() As Form

        Return New Form
    End Function


    ''' <summary>
    ''' Asks the main window's GetAllWindowsFormChildren; its late-bound result is converted to
    ''' List(Of Form) on return.
    ''' </summary>
    Public Function OpenForms() As List(Of Form)

        Dim selvaTix As Object = System.Windows.Application.Current.MainWindow
        Return selvaTix.GetAllWindowsFormChildren

    End Function


    Public Function OpenForms(ByVal FormName As String) As Form

        ' "frmmain", in any letter case and with optional surrounding spaces, gets an MDI
        ' container form made just for this call. Any other name is looked up through the main
        ' window's GetWindowsFormChild.
        If FormName.ToLower.Trim = "frmmain" Then
            Dim frmMain As New Form
            frmMain.IsMdiContainer = True

            Return frmMain
        Else
            Dim SelvaTixMainWindow As Object = System.Windows.Application.Current.MainWindow
            Return SelvaTixMainWindow.GetWindowsFormChild(FormName)
        End If

    End Function


    Public Shared Function GetWPFFont() As System.Drawing.Font

        ' The size follows SystemFonts.DefaultFont, not anything read from the WPF window.
        Dim pfFont As System.Drawing.Font = New Drawing.Font("Segoe UI", Drawing.SystemFonts.DefaultFont.Size)

        Return pfFont

    End Function

    Public Shared Function GetWPFFormBackColor() As System.Drawing.Color

        Return Drawing.SystemColors.Window

    End Function


    Public Function WCInternalService() As ws_WCInternalService.WCInternalService
        ' Creates the proxy and sets its Url only on the first call. A later change to the
        ' configured address does not reach a proxy that already exists.
        If mobj_WCInternalService Is Nothing Then
            mobj_WCInternalService = New ws_WCInternalService.WCInternalService
            mobj_WCInternalService.Url = WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_WCInternalService_WCInternalService

        End If

        Return mobj_WCInternalService
    End Function

    Public Function WCExternalService() As ws_WCExternalService.WCExternalService
        If mobj_WCExternalService Is Nothing Then
            mobj_WCExternalService = New ws_WCExternalService.WCExternalService
            mobj_WCExternalService.Url = WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_WCExternalService_WCExternalService
        End If

        Return mobj_WCExternalService
    End Function

    Public Function WCWebControlService() As ws_WCWebControlServices.WCWebControlService
        If mobj_WCWebControlService Is Nothing Then
            mobj_WCWebControlService = New ws_WCWebControlServices.WCWebControlService
            mobj_WCWebControlService.Url = WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_WCWebControlServices_WCWebControlService
        End If

        Return mobj_WCWebControlService
    End Function


    ''' <summary>
    ''' The service address is the InterFaxURL app setting when it is set, else the proxy's own.
    ''' </summary>
    Public Function Interfax() As wsinterfax.InterFax
        If mobj_InterFax Is Nothing Then
            Dim sInterFaxURL As String = System.Configuration.ConfigurationManager.AppSettings("InterFaxURL")
            mobj_InterFax = New wsinterfax.InterFax
            ' A missing InterFaxURL setting gives Nothing here, so the proxy keeps its built-in
            ' address.
            If sInterFaxURL IsNot Nothing Then mobj_InterFax.Url = sInterFaxURL
        End If

        Return mobj_InterFax
    End Function


    Public Function GetResourceImage(ByVal ImageName As String) As System.Drawing.Image
        Dim objImage As System.Drawing.Image = Nothing

        Dim wpfResource As ResourceDictionary = System.Windows.Application.Current.Resources
        ' A missing key gives Nothing, which CType passes through. A resource that exists but is
        ' not a System.Drawing.Image throws InvalidCastException.
        objImage = CType(wpfResource.Item(ImageName), System.Drawing.Image)

        Return objImage
    End Function

    Public Function GetResource(ByVal ResourceName As String) As Object
        Dim objResource As Object = Nothing

        Dim wpfResource As ResourceDictionary = System.Windows.Application.Current.Resources
        ' Unlike GetResourceImage, there is no type check here: the raw value or Nothing is
        ' returned.
        objResource = wpfResource.Item(ResourceName)

        Return objResource
    End Function


End Class
