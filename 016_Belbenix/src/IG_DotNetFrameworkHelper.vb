' Lists the .NET Framework version subkeys registered under HKLM and checks that list for 3.5;
' creating the helper switches the calling thread's culture to en-US.
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization

Public Class IG_DotNetFrameworkHelper
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Function IsFramework35Installed() As Boolean
        Dim FrameworkInstalled As Boolean = False
        Dim i As String

        For Each i In GetInstalledDotNetFrameworkVersions()
            ' Only a subkey named exactly v3.5, in any letter case, counts; v3.0 or v4 do not.
            If i.ToUpper = "V3.5" Then
                FrameworkInstalled = True
            End If
        Next

        Return FrameworkInstalled
    End Function

    Public Function GetInstalledDotNetFrameworkVersions() As String()
        Dim key As RegistryKey = Registry.LocalMachine
        key = key.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP")
        Return key.GetSubKeyNames()
    End Function
End Class
