' Keeps the program's startup folder supplied with the libraries and helper programs it depends
' on, downloading each missing or mismatched file over HTTP from a shared folder on the server.
' GetFiles drives everything: it stops at once when there is no internet connection, builds one
' base URL, writes a registry value, then calls CheckForFileAndDownloadIfNeeded for each file in a
' fixed order. Each call either demands an exact version string or only checks that the file
' exists; for a few files the expected version is fetched at run time through GetFileVersion. Two
' further helpers run gacutil from the startup folder.
Imports System.IO
Imports System.Net
Imports System
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Web.Mail
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class IG_DependencyFileDownload
    Inherits System.ComponentModel.Component
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Runs the parameterless constructor first, so the thread culture is set, then adds itself to
    ''' the container so that disposing the container disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chooses the rule CheckForFileAndDownloadIfNeeded applies to a file that already exists:
    ''' AnyVersion keeps any existing copy, SpecifedVersion keeps it only when its file version
    ''' string equals the expected one.
    ''' </summary>
    Private Enum EnumFileVersion
        AnyVersion = 0
        SpecifedVersion = 1
    End Enum
    'Required by the Component Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

#End Region

        ''' <summary>
        ''' Per-file download failures are absorbed inside CheckForFileAndDownloadIfNeeded, so what
        ''' reaches the caller is an exception from the connectivity check, from reading the server
        ''' paths, or from a GetFileVersion lookup.
        ''' </summary>
        Public Sub GetFiles()

            Try

                ' Without a connection the method returns quietly, with no registry write and no
                ' file checks.
                If Not IG_InternetConnectivity.ConnectedToInternet Then Exit Sub

                ' The base URL is the first server's shared-folder HTTP path, trimmed, with
                ' /Client appended, so a path P yields P/Client and each file is then fetched from
                ' P/Client/<name>.
                Dim FileLocation As String = BelreNo.WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath.Trim & "/Client"
                ' A non-blank second server path replaces the first one entirely; the first is
                ' used only when the second trims to an empty string.
                If BelreNo.WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderHTTPPath.Trim <> "" Then FileLocation = BelreNo.WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderHTTPPath.Trim & "/Client"

                WriteCrystalReportsReadUncommittedRegistrySettingIfNecessary()

            ' Each call pairs the server URL with the same file name in the startup folder; a
            ' pinned version string means a local copy with any other version, older or newer, is
            ' overwritten. The Boolean result is ignored, so a failed download is not reported and
            ' the next file is still tried.
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Grid.dll", Application.StartupPath & "\Xceed.Grid.dll", EnumFileVersion.SpecifedVersion, "3.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.UI.dll", Application.StartupPath & "\Xceed.UI.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.UI.WindowsXP.Blue.dll", Application.StartupPath & "\Xceed.UI.WindowsXP.Blue.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.UI.WindowsXP.OliveGreen.dll", Application.StartupPath & "\Xceed.UI.WindowsXP.OliveGreen.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.UI.WindowsXP.Silver.dll", Application.StartupPath & "\Xceed.UI.WindowsXP.Silver.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Pdf.dll", Application.StartupPath & "\Xceed.Pdf.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Grid.Reporting.dll", Application.StartupPath & "\Xceed.Grid.Reporting.dll", EnumFileVersion.SpecifedVersion, "3.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Editors.dll", Application.StartupPath & "\Xceed.Editors.dll", EnumFileVersion.SpecifedVersion, "2.0.6113.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Validation.dll", Application.StartupPath & "\Xceed.Validation.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
            
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Ftp.dll", Application.StartupPath & "\Xceed.Ftp.dll", EnumFileVersion.SpecifedVersion, "2.1.6061.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.FileSystem.dll", Application.StartupPath & "\Xceed.FileSystem.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Zip.dll", Application.StartupPath & "\Xceed.Zip.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Xceed.Compression.dll", Application.StartupPath & "\Xceed.Compression.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")

            CheckForFileAndDownloadIfNeeded(FileLocation & "/nsoftware.ipworks.dll", Application.StartupPath & "\nsoftware.ipworks.dll", EnumFileVersion.SpecifedVersion, "5.0.1237.0")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/DundasWinChart.dll", Application.StartupPath & "\DundasWinChart.dll", EnumFileVersion.SpecifedVersion, "5.5.1.1700")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/DundasWinGauge.dll", Application.StartupPath & "\DundasWinGauge.dll", EnumFileVersion.SpecifedVersion, "1.6.2.35")

            ' AnyVersion entries are downloaded only when the file is absent; an existing copy,
            ' however old, is never replaced by this method.
            CheckForFileAndDownloadIfNeeded(FileLocation & "/WC_Loader.exe", Application.StartupPath & "\WC_Loader.exe", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/WC_ClientUpdater.exe", Application.StartupPath & "\WC_ClientUpdater.exe", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/WC_ProgressBar.exe", Application.StartupPath & "\WC_ProgressBar.exe", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/gacutil.exe", Application.StartupPath & "\gacutil.exe", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/CustomValidation.dll", Application.StartupPath & "\CustomValidation.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Interop.QBFC4Lib.dll", Application.StartupPath & "\Interop.QBFC4Lib.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Interop.IWshRuntimeLibrary.dll", Application.StartupPath & "\Interop.IWshRuntimeLibrary.dll", EnumFileVersion.AnyVersion, "")

            ' Here the expected version is fetched from the web service before the check runs; if
            ' that lookup throws, GetFiles ends and none of the later files in this list are
            ' checked.
            CheckForFileAndDownloadIfNeeded(FileLocation & "/WC_Comm.dll", Application.StartupPath & "\WC_Comm.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("WC_Comm.dll"))
            CheckForFileAndDownloadIfNeeded(FileLocation & "/WC_HTMLparserLib.dll", Application.StartupPath & "\WC_HTMLparserLib.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("WC_HTMLparserLib.dll"))

            CheckForFileAndDownloadIfNeeded(FileLocation & "/msg2.exe", Application.StartupPath & "\msg2.exe", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Belbenix_Start.exe", Application.StartupPath & "\Belbenix_Start.exe", EnumFileVersion.SpecifedVersion, GetFileVersion("Belbenix_Start.exe"))
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Belbenix_Start.exe.manifest", Application.StartupPath & "\Belbenix_Start.exe.manifest", EnumFileVersion.AnyVersion, "")

            CheckForFileAndDownloadIfNeeded(FileLocation & "/paypal_base.dll", Application.StartupPath & "\paypal_base.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/log4net.dll", Application.StartupPath & "\log4net.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Microsoft.Web.Services3.dll", Application.StartupPath & "\Microsoft.Web.Services3.dll", EnumFileVersion.AnyVersion, "")

            CheckForFileAndDownloadIfNeeded(FileLocation & "/Comzept.Genesis.Core.dll", Application.StartupPath & "\Comzept.Genesis.Core.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Comzept.NetRix.Advanced.Editor.dll", Application.StartupPath & "\Comzept.NetRix.Advanced.Editor.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Comzept.Genesis.NetRix.UI.dll", Application.StartupPath & "\Comzept.Genesis.NetRix.UI.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")

            CheckForFileAndDownloadIfNeeded(FileLocation & "/ASP.dll", Application.StartupPath & "\ASP.dll", EnumFileVersion.AnyVersion, "")

            CheckForFileAndDownloadIfNeeded(FileLocation & "/Rebex.Net.Sftp.dll", Application.StartupPath & "\Rebex.Net.Sftp.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Rebex.Net.ProxySocket.dll", Application.StartupPath & "\Rebex.Net.ProxySocket.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Rebex.Net.Ssh.dll", Application.StartupPath & "\Rebex.Net.Ssh.dll", EnumFileVersion.AnyVersion, "")
            CheckForFileAndDownloadIfNeeded(FileLocation & "/Rebex.Security.dll", Application.StartupPath & "\Rebex.Security.dll", EnumFileVersion.AnyVersion, "")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a download was attempted and DownloadFile finished without an
    ''' exception. False covers both an acceptable local file and a failed download, so callers
    ''' cannot tell them apart from the result alone.
    ''' </summary>
    Private Function CheckForFileAndDownloadIfNeeded(ByVal ServerFileURL As String, ByVal LocalFile As String, ByVal FileVersion As EnumFileVersion, ByVal FileVersionNumber As String) As Boolean
        Dim IsDownloadSuccessful As Boolean = False
        Try
            Dim Filename As New FileInfo(LocalFile)
            If Filename.Exists Then
                If FileVersion = EnumFileVersion.SpecifedVersion Then
                    Dim FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Filename.FullName)
                    Dim FileVersionActual As String = FileVersionInfo.FileVersion.ToString
                    ' The match ignores case and surrounding spaces but is otherwise exact text: a
                    ' local 3.0.6113.0 against expected 3.0.6113.0 skips the download, while
                    ' 3.0.6113 or 3.0.6114.0 triggers one.
                    If FileVersionActual.ToUpper.Trim = FileVersionNumber.ToUpper.Trim Then
                        Return IsDownloadSuccessful
                    End If
                Else
                    Return IsDownloadSuccessful
                End If
            End If

            'If the file does not exists or if the file exists but is not of the right version then try to download the file.
            Dim client As New WebClient()
            ' Downloads straight onto the local path, replacing an existing file of the wrong
            ' version; any failure here, such as an unreachable URL, lands in the Catch and yields
            ' False.
            client.DownloadFile(ServerFileURL, LocalFile)

            IsDownloadSuccessful = True

            Return IsDownloadSuccessful

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Asks the internal web service, through the application instance, for the version it holds
    ''' for the given file name, sending a fixed request string as the first argument; the answer is
    ''' returned as is and any service error is passed on to GetFiles.
    ''' </summary>
    Private Function GetFileVersion(ByVal File As String) As String
        Dim VersionNumber As String = "XX"

        Dim WCInternalService As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService()

            Try
                VersionNumber = WCInternalService.GetFileVersion("evrator_request", File)
                Return VersionNumber
            Catch ex As Exception
                Throw ex
            End Try
    End Function

    ''' <summary>
    ''' Installs the given assembly into the global assembly cache by running gacutil with the /i
    ''' switch, relying on gacutil.exe being in the startup folder, which GetFiles downloads when
    ''' absent.
    ''' </summary>
    Private Sub UpdateGlabalAssemblyCacheReference(ByVal AssemblyPathToUpdate As String)
        'This subroutine assumes GACUTIL.EXE file has been copied to the EVRATOR folder.
        Dim Filename As New FileInfo(Application.StartupPath & "\gacutil.exe")
        If Filename.Exists = False Then
            MessageBox.Show("The GACUTIL.EXE file was not found.  Dependency file " & AssemblyPathToUpdate & " was not updated.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim p As New Process
        ' The name has no extension; with UseShellExecute off, Windows process creation appends
        ' .exe, so this starts the gacutil.exe checked above.
        p.StartInfo.FileName = Application.StartupPath & "\gacutil"
        ' Wraps the path in double quotes so spaces survive: C:\App Dir\A.dll becomes /i "C:\App
        ' Dir\A.dll". Every tilde in the string becomes a quote, including any inside the path
        ' itself.
        p.StartInfo.Arguments = Replace("/i ~" & AssemblyPathToUpdate & "~", "~", Chr(34))
        p.StartInfo.CreateNoWindow = True
        p.StartInfo.UseShellExecute = False
        ' Starts the tool and returns at once; the method neither waits for it to finish nor reads
        ' its exit code.
        p.Start()
    End Sub

    ''' <summary>
    ''' Runs gacutil /cdl, which deletes the contents of the downloaded-assembly cache, under the
    ''' same startup-folder requirement as the install helper.
    ''' </summary>
    Private Sub ClearDownloadedAssemblyCacheFile()
        'This subroutine assumes GACUTIL.EXE file has been copied to the EVRATOR folder.
        Dim Filename As New FileInfo(Application.StartupPath & "\gacutil.exe")
        If Filename.Exists = False Then
            MessageBox.Show("The GACUTIL.EXE file was not found.  Download Assembly Cache was not cleared.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim p As New Process
        p.StartInfo.FileName = Application.StartupPath & "\gacutil"
        p.StartInfo.Arguments = "/cdl"
        p.StartInfo.CreateNoWindow = True
        p.StartInfo.UseShellExecute = False
        p.Start()
    End Sub

    ''' <summary>
    ''' Opens the current user's key for writing and sets the ODBC value to 1. If the key does not
    ''' exist, OpenSubKey returns Nothing and SetValue throws; the empty Catch absorbs that, so the
    ''' value is written only for users who already have the key.
    ''' </summary>
    Private Sub WriteCrystalReportsReadUncommittedRegistrySettingIfNecessary()
        'This code sets the current user's Crystal Reports setting to allow read uncommitted.

        Try
            Dim MyReg As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Business Objects\Suite 11.0\Crystal Reports\Database", True)
            MyReg.SetValue("ODBC", 1)
        Catch ex As Exception
            'Just ignore any error.
        End Try
    End Sub
End Class
