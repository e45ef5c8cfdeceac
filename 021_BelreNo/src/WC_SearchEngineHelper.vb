Imports System.Web
Imports System.Data

''' <summary>
''' Crawler checks based on ASP.NET browser capabilities, plus a filtered view of a local user-agent
''' list.
''' </summary>
Public Class WC_SearchEngineHelper

    Private Const mstr_UserAgentURLSource As String = "http://www.user-agents.org/allagents.xml"
    Private Const mstr_TempUserAgentXMLPath As String = "/app_code/allagents.xml"

#Region "IsRequestingClientASearchEngine"

    ''' <summary>
    ''' Returns True if the searching client is a known search engine
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsRequestingClientASearchEngine() As Boolean
        Dim bol_IsBot As Boolean = False
        ' HttpContext.Current must not be Nothing; only Request and Browser are checked.
        If Not Web.HttpContext.Current.Request Is Nothing AndAlso Not Web.HttpContext.Current.Request.Browser Is Nothing Then
            bol_IsBot = Web.HttpContext.Current.Request.Browser.Crawler
        End If
        Return bol_IsBot
    End Function

    ''' <summary>
    ''' Returns Dataview of all Bots whos user agent matches requesting clients user agent
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBotUserAgents() As DataView
        ' Returns Nothing when there is no user agent, no file, or no table in the XML. The file
        ' is read from disk on every call.
        If Not Web.HttpContext.Current.Request Is Nothing AndAlso Not Web.HttpContext.Current.Request.UserAgent Is Nothing Then
            Dim str_FilePath As String = System.Web.HttpContext.Current.Server.MapPath(mstr_TempUserAgentXMLPath)
            If str_FilePath.Trim <> "" Then
                Dim fi As New System.IO.FileInfo(str_FilePath)
                If fi.Exists Then
                    'Load the file content into a dataset.
                    Dim WC_DataSet As New DataSet("WC_UserAgents")
                    WC_DataSet.ReadXml(str_FilePath)
                    If WC_DataSet.Tables.Count > 0 Then
                        ' Keeps rows whose Type contains "R" and drops rows commented "Site is
                        ' dead".
                        WC_DataSet.Tables(0).DefaultView.RowFilter = "Type Like '%R%' and Comment <> 'Site is dead' "

                        Return WC_DataSet.Tables(0).DefaultView
                    End If
                End If


            End If

        End If
        Return Nothing
    End Function

#End Region

End Class
