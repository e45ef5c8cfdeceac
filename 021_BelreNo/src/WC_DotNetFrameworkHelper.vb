' Reads the local machine's registry under the framework setup key "NDP" to report which runtime
' versions are installed. The instance methods list the version subkey names and look for "v3.5".
' The shared methods either test one key's Release and Install values, or gather installed entries
' into FrameworkVersion records and return the highest.
Imports System.Collections.Generic
Imports System.Linq
Imports System.DirectoryServices
Imports System.Environment
Imports Microsoft.Win32


Public Class WC_DotNetFrameworkHelper

    Public Sub New()

    End Sub

    Public Function IsFramework35Installed() As Boolean

        Dim blnResult As Boolean = False

        ' Scans every name without stopping early, and the upper-casing makes the match
        ' case-insensitive.
        For Each strFrameworkVersion As String In GetInstalledDotNetFrameworkVersions()

            If strFrameworkVersion.ToUpper = "V3.5" Then
                blnResult = True
            End If
        Next

        Return blnResult

    End Function


    Public Function GetInstalledDotNetFrameworkVersions() As String()
        ' Returns the raw subkey names under NDP with no filtering, so non-version entries are
        ' included alongside names such as "v4".
        Dim subKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP")
        Dim arrResult As String() = subKey.GetSubKeyNames

        Return arrResult

    End Function

    'This check is good for all versions of .Net 4.6.1
	Public Shared Function IsFramework4_6_1Installed() As Boolean
		Const subkey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full"

		' An empty machine name makes OpenRemoteBaseKey open the local registry; a missing subkey
		' yields Nothing and the method returns False.
		Using ndpKey As RegistryKey = RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "").OpenSubKey(subkey)
			If ndpKey IsNot Nothing Then

				Dim Result As Boolean = ndpKey IsNot Nothing

				Dim installedVersion As Integer = 0
				' Release falls back to 0 when absent, so such a key fails the threshold; the
				' Install value must also read "1".
				Integer.TryParse(ndpKey.GetValue("Release", 0), installedVersion)
				Result = installedVersion >= 394256 AndAlso ndpKey.GetValue("Install", "").ToString = "1"

				Return Result
			End If
		End Using
		Return False
	End Function

    'This check is good for all versions of .Net 4.5.2
	Public Shared Function IsFramework4_5_2Installed() As Boolean
		Const subkey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full\1033"

		Using ndpKey As RegistryKey = RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "").OpenSubKey(subkey)
			If ndpKey IsNot Nothing Then

				Dim Result As Boolean = ndpKey IsNot Nothing

				Dim installedVersion As Integer = 0
				Integer.TryParse(ndpKey.GetValue("Release", 0), installedVersion)
				' Same test as the 4.6.1 check, but made against the "1033" language subkey with a
				' lower Release threshold.
				Result = installedVersion >= 379893 AndAlso ndpKey.GetValue("Install", "").ToString = "1"

				Return Result
			End If
		End Using
		Return False
	End Function


	''' <summary>
	''' Walks version keys in descending name order and skips names not starting with "v". A key
	''' with a Version adds one entry when it has an SP and Install is "1". A key without a Version,
	''' such as "v4", instead adds each child whose Install is "1", and reads SP from a child only
	''' when that child has a Version.
	''' </summary>
	Public Shared Function GetLatestInstalledDotNetFrameworkVersions() As String       'Loop through all .Net Framework Versions to find the latest one installed
		Const subkey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\"
		Dim versions As New List(Of FrameworkVersion)
		Using ndpKey As RegistryKey = RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "").OpenSubKey(subkey)
			Try
				For Each versionKeyName As String In ndpKey.GetSubKeyNames().OrderByDescending(Function(x) x)
					If versionKeyName.StartsWith("v") Then
						Dim versionKey As RegistryKey = ndpKey.OpenSubKey(versionKeyName)
						Dim version As String = CType(versionKey.GetValue("Version", ""), String)
						Dim install As String = versionKey.GetValue("Install", "").ToString
						Dim servicePack As String = versionKey.GetValue("SP", "").ToString()
						Dim release As String
						If servicePack <> "" AndAlso install = "1" Then
							versions.Add(New FrameworkVersion() With {.ServicePack = servicePack, .Version = version})
						End If
						If version = "" Then

							For Each subKeyName As String In versionKey.GetSubKeyNames()
								Dim subkey1 As RegistryKey = versionKey.OpenSubKey(subKeyName)
								version = CType(subkey1.GetValue("Version", ""), String)
								install = subkey1.GetValue("Install", "").ToString
								release = subkey1.GetValue("Release", "").ToString
								If version <> "" Then
									servicePack = subkey1.GetValue("SP", "").ToString()
								End If

								If install = "1" Then
									versions.Add(New FrameworkVersion() With {.ServicePack = servicePack, .Version = version, .Release = release})
								End If
							Next
						End If
					End If
				Next
			Catch Exc As Exception
				' Any registry error abandons the scan and returns the running runtime's version
				' instead.
				Return Environment.Version.ToString()
			End Try
		End Using

		' Release and Version are compared as strings, so entries with a Release outrank those
		' without one, and ties go to the higher Version text. An empty list yields a default
		' record whose ToString is an empty string.
		Dim FirstWithMaxVersion As FrameworkVersion = versions.OrderByDescending(Function(x) x.Release).ThenByDescending(Function(x) x.Version).FirstOrDefault()
		Return FirstWithMaxVersion.ToString()

	End Function

	Private Structure FrameworkVersion
		Public Version As String
		Public ServicePack As String
		Public Release As String

		Public Overrides Function ToString() As String
			' Joins the non-blank fields with spaces: Version "3.5.30729.01" with SP "1" and no
			' Release gives "3.5.30729.01 1".
			Return String.Join(" ", {Version, ServicePack, Release}.Where(Function(x) Not String.IsNullOrWhiteSpace(x)))
		End Function
	End Structure
End Class
