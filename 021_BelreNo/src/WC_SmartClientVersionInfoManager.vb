' Finds web servers through an LDAP search of computer objects and collects version details of the
' SelvaTix.exe and setup.exe files on each one. For every computer whose name contains "wliweb",
' it inspects the Alpha, Beta and Release folders under a fixed administrative share path. Each
' folder becomes one WC_SmartClientVersionInfo record holding the server name, the file versions
' and the last write times. Records come out three per server, in discovery order and then in
' Alpha, Beta, Release order, and directory or file errors are rethrown.
Imports WelviNo
Imports System.DirectoryServices
Imports System.IO

Public Class WC_SmartClientVersionInfoManager

#Region " Ctor "

#End Region

#Region " Methods "

    Public Function GetWC_SmartClientVersionInfo() As List(Of WelviNo.WC_SmartClientVersionInfo)
        Dim ret As New List(Of WelviNo.WC_SmartClientVersionInfo)
        Dim wliwebServers As New List(Of String)

        ' The search root is a fixed LDAP path, so the server list comes only from that directory.
        Dim de As New DirectoryEntry("LDAP://PELNOVEL")

        Dim search As New DirectorySearcher(de)
        search.Filter = "(objectClass=computer)"

        Try
            For Each result As SearchResult In search.FindAll
                ' The match is lowercased and trimmed, so "WLIWEB01" and "wliweb01" both qualify.
                If result.GetDirectoryEntry().Name.ToLower().Trim().Contains("wliweb") Then
                    ' Replace is case-sensitive, so only an uppercase "CN=" prefix is removed; for
                    ' example "CN=WLIWEB02" becomes "WLIWEB02".
                    wliwebServers.Add(result.GetDirectoryEntry().Name.Replace("CN=", ""))
                End If
            Next

            For Each s As String In wliwebServers
                Dim smartClientAlphaPath As String = s & "\D$\WCWebComp\WC_Shared\Client"
                Dim smartClientPath As String = s & "\D$\WCWebComp\WC_Shared\Client"
                ' A bare host name is turned into a UNC path, for example "WLIWEB02" becomes
                ' "\\WLIWEB02\D$\WCWebComp\WC_Shared\Client"; a name that already starts with "\\"
                ' is used as given.
                If Not s.StartsWith("\\") Then
                    smartClientAlphaPath = "\\" & smartClientAlphaPath
                    smartClientPath = "\\" & smartClientPath
                End If

                ' All six file checks build on smartClientAlphaPath, and each differs only in the
                ' Alpha, Beta or Release subfolder and the file name.
                Dim alphaEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Alpha\SelvaTix.exe")
                Dim betaEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Beta\SelvaTix.exe")
                Dim releaseEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Release\SelvaTix.exe")

                Dim setupWindowsAlphaEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Alpha\setup.exe")
                Dim setupWindowsBetaEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Beta\setup.exe")
                Dim setupWindowsReleaseEXE As New System.IO.FileInfo(smartClientAlphaPath & "\Release\setup.exe")

                ' ServerName and ServerURL both receive the same server string.
                Dim alphaRecord As New WC_SmartClientVersionInfo
                alphaRecord.VersionGroup = "Alpha"
                alphaRecord.ServerName = s
                alphaRecord.ServerURL = s
                If setupWindowsAlphaEXE.Exists Then
                    ' The date is set only when the file exists; otherwise it keeps the record's
                    ' default and only the version is marked "None".
                    alphaRecord.SetupEXEDateChanged = setupWindowsAlphaEXE.LastWriteTime
                    ' FileVersion is read from the executable's version resource, so a file with
                    ' no version resource gives no version text.
                    alphaRecord.SetupeEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(setupWindowsAlphaEXE.FullName).FileVersion
                Else
                    alphaRecord.SetupeEXEVersion = "None"
                End If
                If alphaEXE.Exists Then
                    alphaRecord.SelvaTixEXEDateChanged = alphaEXE.LastWriteTime
                    alphaRecord.SelvaTixEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(alphaEXE.FullName).FileVersion
                Else
                    alphaRecord.SelvaTixEXEVersion = "None"
                End If

                Dim betaRecord As New WC_SmartClientVersionInfo
                betaRecord.VersionGroup = "Beta"
                betaRecord.ServerName = s
                betaRecord.ServerURL = s
                If setupWindowsBetaEXE.Exists Then
                    betaRecord.SetupEXEDateChanged = setupWindowsBetaEXE.LastWriteTime
                    betaRecord.SetupeEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(setupWindowsBetaEXE.FullName).FileVersion
                Else
                    betaRecord.SetupeEXEVersion = "None"
                End If
                If betaEXE.Exists Then
                    betaRecord.SelvaTixEXEDateChanged = betaEXE.LastWriteTime
                    betaRecord.SelvaTixEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(betaEXE.FullName).FileVersion
                Else
                    betaRecord.SelvaTixEXEVersion = "None"
                End If

                Dim releaseRecord As New WC_SmartClientVersionInfo
                releaseRecord.VersionGroup = "Release"
                releaseRecord.ServerName = s
                releaseRecord.ServerURL = s
                If setupWindowsReleaseEXE.Exists Then
                    releaseRecord.SetupEXEDateChanged = setupWindowsReleaseEXE.LastWriteTime
                    releaseRecord.SetupeEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(setupWindowsReleaseEXE.FullName).FileVersion
                Else
                    releaseRecord.SetupeEXEVersion = "None"
                End If
                If releaseEXE.Exists Then
                    releaseRecord.SelvaTixEXEDateChanged = releaseEXE.LastWriteTime
                    releaseRecord.SelvaTixEXEVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(releaseEXE.FullName).FileVersion
                Else
                    releaseRecord.SelvaTixEXEVersion = "None"
                End If

                ' The order of these three calls fixes the Alpha, Beta, Release order that callers
                ' see for each server.
                ret.Add(alphaRecord)
                ret.Add(betaRecord)
                ret.Add(releaseRecord)

            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return ret
    End Function

#End Region

End Class
