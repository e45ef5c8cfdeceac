' Reads and removes the startup program's config file in the application folder. IsClientBeta
' parses the file as XML and looks for a setting named USEBETABUILD whose value child reads TRUE.
' MakeClientNotBeta deletes the file outright.
Imports System.Xml


''' <summary>
''' Beta status comes from Belbenix_Start.exe.config in the startup folder. Deleting that file takes
''' the client off beta.
''' </summary>
Public Class IG_BetaHelper
    Dim mstr_BelbenixStartConfigFilePath As String = ""
    Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        mstr_BelbenixStartConfigFilePath = Windows.Forms.Application.StartupPath & "\Belbenix_Start.exe.config"
    End Sub

    Public Sub MakeClientNotBeta(ByVal DateToStop As Date)
        'Skip if we are already out of beta
        Try
            ' The file is deleted only while today is earlier than DateToStop; on or after that
            ' date nothing happens.
            If Date.Today < DateToStop Then

                Dim objFileInfo As New System.IO.FileInfo(mstr_BelbenixStartConfigFilePath)
                If objFileInfo.Exists Then
                    objFileInfo.Delete()
                End If
                objFileInfo = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function IsClientBeta() As Boolean
        Dim bol As Boolean = False
        Try

            Dim objFileInfo As New System.IO.FileInfo(mstr_BelbenixStartConfigFilePath)
            If objFileInfo.Exists Then
                Dim strXmlDoc As String = My.Computer.FileSystem.ReadAllText(mstr_BelbenixStartConfigFilePath)
                Dim objXml As New Xml.XmlDocument
                ' With no resolver, external DTDs and entities referenced by the file are not
                ' fetched.
                objXml.XmlResolver = Nothing
                objXml.LoadXml(strXmlDoc)

                For Each node As Xml.XmlNode In objXml.GetElementsByTagName("setting")
                    If Not node.Attributes.GetNamedItem("name") Is Nothing Then
                        ' Setting names and the value element name are compared upper-cased, and
                        ' the value text is also trimmed, so a Value element holding " true "
                        ' counts.
                        If node.Attributes.GetNamedItem("name").Value.ToUpper = "USEBETABUILD" Then
                            For Each childnode As XmlNode In node.ChildNodes
                                If childnode.Name.ToUpper.Trim = "VALUE" Then
                                    Dim strText As String = childnode.InnerText
                                    If strText.Trim.ToUpper = "TRUE" Then
                                        bol = True
                                        ' Exit For leaves only the inner child loop. The outer
                                        ' loop keeps scanning, but bol can only stay True.
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If

            objFileInfo = Nothing

        Catch ex As Exception
            Throw ex
        End Try

        Return bol
    End Function

End Class
