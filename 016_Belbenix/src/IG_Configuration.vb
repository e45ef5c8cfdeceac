' Holds a snapshot of application settings for read-only access: client, assembly URL, mail
' server, database host and catalog, messenger server and port, web root, web server directory and
' user licenses. GetConfigData copies these values from the application instance into private
' fields, and the properties only return those fields. GetConfigData must therefore run first;
' before it does, the string properties return Nothing and UserLicenses returns 0. Building the
' component runs InitializeComponent, which sets the current thread's culture to en-US.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Threading

Public Class IG_Configuration
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field below is filled only by GetConfigData, so later reassignments on the application
    ''' instance are not seen here until it is called again.
    ''' </summary>
    Private mstr_AssemblyURL As String
    Private mstr_EmailServer As String
    Private mstr_DatabaseServer As String
    Private mstr_ClientID As String
    Private mint_UserLicenses As Integer
    Private mstr_InitialCatalog As String
    Private mstr_MessengerPort As String
    Private mstr_MessengerServer As String
    Private mstr_WebRoot As String
    Private mstr_WebServerDirectory As String
    Private mstr_ConfigFileText As String
    Private mstr_Username As String
    Private mstr_Password As String

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, then adds this component to the container, so
        ' disposing the container also disposes this component.
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

    End Sub

    Public Sub GetConfigData()
        Try
            Dim app = BelreNo.WC_ApplicationManager.ApplicationInstance
            mstr_ClientID = app.ClientID
            mstr_AssemblyURL = app.AssemblyURL
            mstr_EmailServer = app.EmailServer
            ' The DatabaseServer property is fed from the application's Host value, not from a
            ' setting of the same name.
            mstr_DatabaseServer = app.Host
            mint_UserLicenses = app.UserLicenses
            mstr_MessengerServer = app.MessengerServer
            mstr_MessengerPort = app.MessengerPort
            mstr_InitialCatalog = app.InitialCatalog
            mstr_WebRoot = app.WebRoot
            mstr_WebServerDirectory = app.WebServerDirectory
        Catch ex As Exception
            ' Failures are not thrown. A message box shows the message followed by the base
            ' exception text. Fields assigned before the failing read keep their new values, and
            ' the rest keep whatever they held before.
            System.Windows.Forms.MessageBox.Show(ex.Message + ex.GetBaseException.ToString, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Public ReadOnly Property ClientID() As String
        Get
            Return mstr_ClientID
        End Get
    End Property

    Public ReadOnly Property AssemblyURL() As String
        Get
            Return mstr_AssemblyURL
        End Get
    End Property

    Public ReadOnly Property EmailServer() As String
        Get
            Return mstr_EmailServer
        End Get
    End Property

    Public ReadOnly Property DatabaseServer() As String
        Get
            Return mstr_DatabaseServer
        End Get
    End Property

    Public ReadOnly Property UserLicenses() As Integer
        Get
            Return mint_UserLicenses
        End Get
    End Property

    Public ReadOnly Property InitialCatalog() As String
        Get
            Return mstr_InitialCatalog
        End Get
    End Property

    Public ReadOnly Property MessengerServer() As String
        Get
            Return mstr_MessengerServer
        End Get
    End Property

    Public ReadOnly Property MessengerPort() As String
        Get
            Return mstr_MessengerPort
        End Get
    End Property

    Public ReadOnly Property WebRoot() As String
        Get
            Return mstr_WebRoot
        End Get
    End Property

    Public ReadOnly Property WebServerDirectory() As String
        Get
            Return mstr_WebServerDirectory
        End Get
    End Property

End Class
