' Reads the Belbenix_Start.exe.config file that sits beside the running process's main executable
' and reports whether its USEBETABUILD setting holds TRUE. The path is fixed per instance when the
' object is built. IsClientBeta loads the file as XML, scans the "setting" elements and their
' "value" children, and matches names and text without regard to case. A missing file yields
' False, and load or parse errors are rethrown to the caller.
Imports System.Configuration
Imports System.Xml
Imports System.IO

Public Class WC_BetaHelper

#Region " Member Variables "

    ''' <summary>
    ''' Built from the main module's folder, not the current working directory, so the lookup does
    ''' not depend on where the process was started from.
    ''' </summary>
    Private mstr_BelbenixStartConfigFilePath As String = Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName) & "\Belbenix_Start.exe.config"

#End Region

#Region " Methods "

    Public Function IsClientBeta() As Boolean
        Dim ret As Boolean = False

        Try
            If New System.IO.FileInfo(mstr_BelbenixStartConfigFilePath).Exists Then
                Dim config As String = My.Computer.FileSystem.ReadAllText(mstr_BelbenixStartConfigFilePath)
                Dim xmlDoc As New XmlDocument()
                xmlDoc.LoadXml(config)

                For Each n As XmlNode In xmlDoc.GetElementsByTagName("setting")
                    ' Settings without a name attribute are skipped rather than failing on a null
                    ' value.
                    If (Not n.Attributes.GetNamedItem("name") Is Nothing) Then
                        If n.Attributes.GetNamedItem("name").Value.ToUpper() = "USEBETABUILD" Then
                            For Each c As XmlNode In n.ChildNodes
                                If c.Name.ToUpper().Trim() = "VALUE" Then
                                    If c.InnerText.Trim().ToUpper() = "TRUE" Then
                                        ret = True
                                        ' Exit For leaves only the inner child loop, and later
                                        ' settings are still scanned, but nothing sets ret back to
                                        ' False.
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next n
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return ret
    End Function

#End Region

End Class
