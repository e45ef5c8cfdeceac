' Keeps the client's executables and libraries in step with copies published under "/Client" in a
' server's shared HTTP folder. The public update methods and GetFiles each pass a remote URL, a
' local path beside the running executable and an expected version to
' CheckForFileAndDownloadIfNeeded. That method downloads a file when it is missing, or, for pinned
' files, when the local version text differs from the expected one. Expected versions come from
' literals or from the internal web service through GetFileVersion, and helpers can run
' gacutil.exe from the same folder.
Imports Microsoft.Win32

Public Class WC_DependencyFileDownload
    ''' <summary>
    ''' Sets how an existing local file is judged: AnyVersion keeps any copy that exists and is
    ''' never replaced, while SpecifedVersion keeps it only when its file version text matches the
    ''' expected string.
    ''' </summary>
    Private Enum EnumFileVersion
        AnyVersion = 0
        SpecifedVersion = 1
    End Enum

	''' <summary>
	''' Set once in the constructor to the folder of the current process's main module. Every local
	''' target path appends "\" and a file name to it, so files land beside the running executable
	''' and not in the working directory.
	''' </summary>
	Private mstr_StartUpPath As String
    Public Sub New()
        mstr_StartUpPath = System.IO.Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
    End Sub
    ''' <summary>
    ''' Always uses the first server's folder. It asks the web service for the expected version
    ''' while the arguments are evaluated, so a service error reaches the caller before any download
    ''' is tried.
    ''' </summary>
    Public Sub UpdateBelbenixStartFileIfNecessary()
        Dim strDirectory As String = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath.Trim & "/Client"
        CheckForFileAndDownloadIfNeeded(strDirectory & "/Belbenix_Start.exe", mstr_StartUpPath & "\Belbenix_Start.exe", EnumFileVersion.SpecifedVersion, GetFileVersion("Belbenix_Start.exe"))
    End Sub

    ''' <summary>
    ''' Refreshes only the three compression-related libraries from the first server, pinned to a
    ''' literal version; the same three entries appear in GetFiles, where the second server may be
    ''' used instead.
    ''' </summary>
    Public Sub UpdateBelbenixDependencyXceedFilesIfNecessary()
        'Xceed.FileSystem.dll
        'Xceed.Zip.dll
        'Xceed.Compression.dll

        Dim strDirectory As String = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath.Trim & "/Client"
        CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.FileSystem.dll", mstr_StartUpPath & "\Xceed.FileSystem.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
        CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Zip.dll", mstr_StartUpPath & "\Xceed.Zip.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
        CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Compression.dll", mstr_StartUpPath & "\Xceed.Compression.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
    End Sub

    ''' <summary>
    ''' Does nothing when no internet connection is reported. Entries are handled one at a time in
    ''' list order. A failed download is absorbed inside CheckForFileAndDownloadIfNeeded and the
    ''' later entries still run, but an exception from GetFileVersion, used for the two in-house
    ''' libraries, skips the remaining entries and is rethrown.
    ''' </summary>
    Public Sub GetFiles()
        Try
			If WC_WebUtilities.ConnectedToInternet() Then
				Dim strDirectory As String = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath.Trim + "/Client"
				' A non-blank second server path replaces the first entirely: when both are set,
				' only the second server's "/Client" folder is used, with no fallback to the
				' first.
				If WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderHTTPPath.Trim <> "" Then
					strDirectory = WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderHTTPPath.Trim + "/Client"
				End If

				'Must do this first or users receive the read uncommitted crystal reports registry error
				WriteCrystalReportsReadUncommittedRegistrySettingIfNecessary()

				' A pinned entry is downloaded whenever the local version text differs from this
				' literal in any way. If the server copy's own version does not equal the literal,
				' the freshly downloaded file still mismatches and is fetched again on every run.
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Grid.dll", mstr_StartUpPath & "\Xceed.Grid.dll", EnumFileVersion.SpecifedVersion, "3.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.UI.dll", mstr_StartUpPath & "\Xceed.UI.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.UI.WindowsXP.Blue.dll", mstr_StartUpPath & "\Xceed.UI.WindowsXP.Blue.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.UI.WindowsXP.OliveGreen.dll", mstr_StartUpPath & "\Xceed.UI.WindowsXP.OliveGreen.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.UI.WindowsXP.Silver.dll", mstr_StartUpPath & "\Xceed.UI.WindowsXP.Silver.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Pdf.dll", mstr_StartUpPath & "\Xceed.Pdf.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Grid.Reporting.dll", mstr_StartUpPath & "\Xceed.Grid.Reporting.dll", EnumFileVersion.SpecifedVersion, "3.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Editors.dll", mstr_StartUpPath & "\Xceed.Editors.dll", EnumFileVersion.SpecifedVersion, "2.0.6113.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Validation.dll", mstr_StartUpPath & "\Xceed.Validation.dll", EnumFileVersion.SpecifedVersion, "1.0.6113.0")

				' These four libraries use a different build number from the group above, and each
				' literal must equal the file's version resource exactly, in all four parts.
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Ftp.dll", mstr_StartUpPath & "\Xceed.Ftp.dll", EnumFileVersion.SpecifedVersion, "2.1.6061.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.FileSystem.dll", mstr_StartUpPath & "\Xceed.FileSystem.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Zip.dll", mstr_StartUpPath & "\Xceed.Zip.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")
				CheckForFileAndDownloadIfNeeded(strDirectory & "/Xceed.Compression.dll", mstr_StartUpPath & "\Xceed.Compression.dll", EnumFileVersion.SpecifedVersion, "2.3.6061.0")

                'nsoftware.ipworks.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/nsoftware.ipworks.dll", mstr_StartUpPath & "\nsoftware.ipworks.dll", EnumFileVersion.SpecifedVersion, "5.0.1237.0")

                'DundasWinChart.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/DundasWinChart.dll", mstr_StartUpPath & "\DundasWinChart.dll", EnumFileVersion.SpecifedVersion, "5.5.1.1700")

                'DundasWinGauge.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/DundasWinGauge.dll", mstr_StartUpPath & "\DundasWinGauge.dll", EnumFileVersion.SpecifedVersion, "1.6.2.35")

                ' WC_Loader.exe
                CheckForFileAndDownloadIfNeeded(strDirectory & "/WC_Loader.exe", mstr_StartUpPath & "\WC_Loader.exe", EnumFileVersion.AnyVersion)

                'WC_ClientUpdater.exe
                CheckForFileAndDownloadIfNeeded(strDirectory & "/WC_ClientUpdater.exe", mstr_StartUpPath & "\WC_ClientUpdater.exe", EnumFileVersion.AnyVersion)

                '----------------------------------------------------------------
                'WC_ProgressBar.exe
                CheckForFileAndDownloadIfNeeded(strDirectory & "/WC_ProgressBar.exe", mstr_StartUpPath & "\WC_ProgressBar.exe", EnumFileVersion.AnyVersion)

                'gacutil.exe
                CheckForFileAndDownloadIfNeeded(strDirectory & "/gacutil.exe", mstr_StartUpPath & "\gacutil.exe", EnumFileVersion.AnyVersion)

                'CustomValidation.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/CustomValidation.dll", mstr_StartUpPath & "\CustomValidation.dll", EnumFileVersion.AnyVersion)

                'Interop.QBFC4Lib.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/Interop.QBFC4Lib.dll", mstr_StartUpPath & "\Interop.QBFC4Lib.dll", EnumFileVersion.AnyVersion)

                'Interop.IWshRuntimeLibrary.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/Interop.IWshRuntimeLibrary.dll", mstr_StartUpPath & "\Interop.IWshRuntimeLibrary.dll", EnumFileVersion.AnyVersion)

                'WC_Comm.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/WC_Comm.dll", mstr_StartUpPath & "\WC_Comm.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("WC_Comm.dll"))

                'WC_HTMLparserLib.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/WC_HTMLparserLib.dll", mstr_StartUpPath & "\WC_HTMLparserLib.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("WC_HTMLparserLib.dll"))

                'msg2.exe
                CheckForFileAndDownloadIfNeeded(strDirectory & "/msg2.exe", mstr_StartUpPath & "\msg2.exe", EnumFileVersion.AnyVersion)

                'Belbenix_Start.exe.manifest
                CheckForFileAndDownloadIfNeeded(strDirectory & "/Belbenix_Start.exe.manifest", mstr_StartUpPath & "\Belbenix_Start.exe.manifest", EnumFileVersion.AnyVersion)

                'paypal_base.dll
                CheckForFileAndDownloadIfNeeded(strDirectory & "/paypal_base.dll", mstr_StartUpPath & "\paypal_base.dll", EnumFileVersion.AnyVersion)

                'log4net.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/log4net.dll", mstr_StartUpPath & "\log4net.dll", EnumFileVersion.AnyVersion)

                'Microsoft.Web.Services3.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Microsoft.Web.Services3.dll", mstr_StartUpPath & "\Microsoft.Web.Services3.dll", EnumFileVersion.AnyVersion)

                'Comzept
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Comzept.Genesis.Core.dll", mstr_StartUpPath & "\Comzept.Genesis.Core.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")
			' The related editor libraries share one expected version string, but each is checked
			' and downloaded on its own.
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Comzept.NetRix.Advanced.Editor.dll", mstr_StartUpPath & "\Comzept.NetRix.Advanced.Editor.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Comzept.Genesis.NetRix.UI.dll", mstr_StartUpPath & "\Comzept.Genesis.NetRix.UI.dll", EnumFileVersion.SpecifedVersion, "1.5.2005.816")

                'ASP.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/ASP.dll", mstr_StartUpPath & "\ASP.dll", EnumFileVersion.AnyVersion)

                'Rebex.Net.Sftp.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Rebex.Net.Sftp.dll", mstr_StartUpPath & "\Rebex.Net.Sftp.dll", EnumFileVersion.AnyVersion)

                'Rebex.Net.ProxySocket.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Rebex.Net.ProxySocket.dll", mstr_StartUpPath & "\Rebex.Net.ProxySocket.dll", EnumFileVersion.AnyVersion)

                'Rebex.Net.Ssh.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Rebex.Net.Ssh.dll", mstr_StartUpPath & "\Rebex.Net.Ssh.dll", EnumFileVersion.AnyVersion)

                'Rebex.Security.dll
			CheckForFileAndDownloadIfNeeded(strDirectory & "/Rebex.Security.dll", mstr_StartUpPath & "\Rebex.Security.dll", EnumFileVersion.AnyVersion)

			End If

		Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetAllDependencyFileVersions() As DataSet
        Try
            ' Passes a fixed request string to the internal web service and returns its DataSet
            ' unchanged; service errors go to the caller.
            Return WC_ApplicationManager.ApplicationInstance.WCInternalService.GetAllDependencyFileVersions("evrator_request")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when a download completed. A missing file is downloaded, an existing
    ''' AnyVersion file is kept, and an existing SpecifedVersion file is replaced on any text
    ''' difference found by NeedUpdatedVersion. FileVersionNumber defaults to "" and is read only in
    ''' the SpecifedVersion case.
    ''' </summary>
    Private Function CheckForFileAndDownloadIfNeeded(ByVal ServerFileURL As String, ByVal LocalFile As String, ByVal FileVersion As EnumFileVersion, Optional ByVal FileVersionNumber As String = "") As Boolean
		Dim blnDidDownloadFile As Boolean = False
		Try

			Dim fiFileInfo As New System.IO.FileInfo(LocalFile)
			If fiFileInfo.Exists Then
				If FileVersion = EnumFileVersion.SpecifedVersion Then
					' A local file with no version resource makes this line throw. The exception
					' lands in the Catch below, which returns False without downloading.
					Dim strLocalFileVersion As String = System.Diagnostics.FileVersionInfo.GetVersionInfo(fiFileInfo.FullName).FileVersion.ToString
					If NeedUpdatedVersion(strLocalFileVersion, FileVersionNumber) = False Then
						Return blnDidDownloadFile
					End If
				Else
					Return blnDidDownloadFile
				End If
			End If

			Dim clDownload As New System.Net.WebClient
			' DownloadFile writes directly to LocalFile and overwrites the old copy. If the file
			' cannot be written, the exception is caught and the method returns False.
			clDownload.DownloadFile(ServerFileURL, LocalFile)
			blnDidDownloadFile = True
			Return blnDidDownloadFile

		Catch e As Exception
			' Any failure, whether reading the version, connecting or writing, becomes False, so
			' the caller's sequence of downloads carries on.
			Return False
		End Try
	End Function

    ''' <summary>
    ''' Compares dotted versions part by part, walking only as many parts as the client string has,
    ''' and the first differing part decides. For client "1.2.3" and server "1.3.0", part 0 is equal
    ''' and part 1 has 3 &gt; 2, so the result is True. Equal versions leave the default False, and
    ''' a non-numeric part makes CInt throw.
    ''' </summary>
    Private Function IsServerWCNewer(ByVal strClientVersion As String, ByVal strServerVersion As String) As Boolean
        Dim blnIsServerFileVersionNewer As Boolean = False
        Try
            Dim idx As Integer = 0

            Dim arrClient As String() = strClientVersion.Split(".")
            Dim arrServer As String()
            arrServer = strServerVersion.Split(".")

            For idx = 0 To arrClient.Length - 1

                If CInt(arrServer(idx)) > CInt(arrClient(idx)) Then
                    blnIsServerFileVersionNewer = True
                    Exit For
                ElseIf CInt(arrServer(idx)) < CInt(arrClient(idx)) Then
                    blnIsServerFileVersionNewer = False
                    Exit For
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return blnIsServerFileVersionNewer

    End Function

    ''' <summary>
    ''' Treats versions as text: after trimming and lower-casing, any difference counts. So
    ''' "2.3.6061.0" against "2.3.6062.0", and also against an older "2.3.6060.0", returns True,
    ''' while "2.3.6061.0 " against "2.3.6061.0" returns False.
    ''' </summary>
    Private Function NeedUpdatedVersion(ByVal strClientVersion As String, ByVal strServerVersion As String) As Boolean
        Dim blnNeedUpdatedVersion As Boolean = False
        Try
            'Compare the old version number to the new version number.
            If strClientVersion.ToString.ToLower.Trim <> strServerVersion.ToLower.Trim Then
                blnNeedUpdatedVersion = True
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return blnNeedUpdatedVersion
    End Function

    ''' <summary>
    ''' Gets the expected version of the named file from the internal web service, using the same
    ''' fixed request string as GetAllDependencyFileVersions; exceptions are rethrown to the caller.
    ''' </summary>
    Private Function GetFileVersion(ByVal File As String) As String
        Dim wsWC_Service As BelreNo.ws_WCInternalService.WCInternalService = WC_ApplicationManager.ApplicationInstance.WCInternalService

        Dim strVersion As String
        Try
            strVersion = wsWC_Service.GetFileVersion("evrator_request", File)

        Catch ex As Exception
            Throw ex
        End Try
        Return strVersion
    End Function

    ''' <summary>
    ''' Throws when gacutil.exe is absent from the startup folder; GetFiles downloads that file as
    ''' an AnyVersion entry.
    ''' </summary>
    Private Sub UpdateGlabalAssemblyCacheReference(ByVal AssemblyPathToUpdate As String)
        Try
            Dim fiFileInfo As New System.IO.FileInfo(mstr_StartUpPath & "\gacutil.exe")
            If fiFileInfo.Exists = False Then
                Throw New Exception("The GACUTIL.EXE file was not found.  Dependency file " & AssemblyPathToUpdate & " was not updated.")
            End If

            Dim prcAPP As New System.Diagnostics.Process
            prcAPP.StartInfo.FileName = mstr_StartUpPath & "\gacutil"
            ' The "~" placeholders become double quotes so a path with spaces stays one argument:
            ' C:\App\x.dll becomes /i "C:\App\x.dll".
            prcAPP.StartInfo.Arguments = Replace("/i ~" & AssemblyPathToUpdate & "~", "~", Chr(34))

            prcAPP.StartInfo.CreateNoWindow = True
            prcAPP.StartInfo.UseShellExecute = False
            ' Starts the process in a hidden window and returns at once, without waiting for it to
            ' exit or reading its exit code.
            prcAPP.Start()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearDownloadedAssemblyCacheFile()
        Try
            Dim fiFileInfo As New System.IO.FileInfo(mstr_StartUpPath & "\gacutil.exe")
            If fiFileInfo.Exists = False Then
                Throw New Exception("The GACUTIL.EXE file was not found.  Download Assembly Cache was not cleared.")
            End If

            Dim prcAPP As New System.Diagnostics.Process
            prcAPP.StartInfo.FileName = mstr_StartUpPath & "\gacutil"
            ' Runs gacutil with "/cdl", under the same existence check and hidden-window start,
            ' again without waiting for completion.
            prcAPP.StartInfo.Arguments = "/cdl"

            prcAPP.StartInfo.CreateNoWindow = True
            prcAPP.StartInfo.UseShellExecute = False
            prcAPP.Start()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' GetFiles calls this before downloading anything. It opens the report database key under the
    ''' current user's hive for writing and sets the value "ODBC" to 1.
    ''' </summary>
    Private Sub WriteCrystalReportsReadUncommittedRegistrySettingIfNecessary()

        Try
            Dim mtxt_RegistrySettingBodyBlank As String = "Software\Business Objects\Suite 11.0\Crystal Reports\Database"
            ' When the key does not exist, OpenSubKey returns Nothing and the chained SetValue
            ' throws. The empty Catch discards that exception, so the value is never created on
            ' machines without the key.
            My.Computer.Registry.CurrentUser.OpenSubKey(mtxt_RegistrySettingBodyBlank, True).SetValue("ODBC", 1)
        Catch ex As Exception

        End Try

    End Sub
End Class
