' Reads the .NET Framework setup entries under HKEY_LOCAL_MACHINE to report installed framework
' versions and their service pack counts. The version list is the subkey names of the NDP key. The
' 3.5 check scans that list, and the service pack count reads one version subkey's SP value.
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Threading

Public Class WC_DotNetFrameworkHelper

    Public Sub New()
        ' Sets the culture for the whole calling thread, not just this object.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub


    Public Function IsFramework35Installed() As Boolean
        Dim bRet As Boolean = False
        Dim strFrameworkVersions() As String = GetInstalledDotNetFrameworkVersions()
        For i = 0 To strFrameworkVersions.Length - 1
            ' Uppercasing makes the match case-insensitive, so "v3.5" matches.
            If strFrameworkVersions(i).ToUpper = "V3.5" Then bRet = True
        Next
        Return bRet
    End Function

    Public Function GetInstalledDotNetFrameworkVersions() As String()
        'Get All Sub Keys of  the registry key: HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP

        Dim DotNetFrameworkVersions As String()

        Dim rk_DotNetFrameWorkSetupSoftware As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP")
        DotNetFrameworkVersions = rk_DotNetFrameWorkSetupSoftware.GetSubKeyNames()
        Return DotNetFrameworkVersions
    End Function


    Public Function GetInstalledDotNetFrameworkVersionServicePackCount(ByVal strFrameworkVersion As String) As Integer
        'Get the service pack value of the registry key: HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\<version>
        Dim rk_DotNetFrameWorkSetupSoftwareVersion As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\" & strFrameworkVersion)
        Dim objSPCount As Object = rk_DotNetFrameWorkSetupSoftwareVersion.GetValue("SP")
        Dim inSPCount As Integer = 0
        If objSPCount IsNot Nothing Then
            ' With no SP value the count stays 0.
            inSPCount = CInt(objSPCount)
        End If

        Return inSPCount
    End Function

End Class
