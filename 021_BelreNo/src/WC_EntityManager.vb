Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Entities (separately branded parts of one association, each with its own web domains) and
''' their web addresses (Entity and EntityDomains tables).
''' </summary>
Public Class WC_EntityManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The entities by name (the profile's report name) with their EntityID as value.
    ''' </summary>
    Public Function GetEntities() As List(Of WC_NameValue)
        Dim dt As DataTable = WC_ManagerDataAccess.GetDataTable(Me, "SELECT Entity.EntityID, ISNULL(Profile.ReportName, '') AS ReportName FROM Entity LEFT OUTER JOIN Profile ON Entity.ProfileID = Profile.ProfileID ORDER BY Profile.ReportName", Nothing)
        Dim lst As New List(Of WC_NameValue)
        For Each row As DataRow In dt.Rows
            lst.Add(New WC_NameValue(row("ReportName").ToString, CInt(row("EntityID"))))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' The entity's first own domain (one that does not redirect, DomainTypeID 2); Nothing when it
    ''' has none.
    ''' </summary>
    Private Shared Function GetEntityDomainRow(ByVal EntityID As Integer) As DataRow
        If EntityID <= 0 Then Return Nothing
        Dim dt As DataTable = WC_ManagerDataAccess.GetDataTable(Nothing, "SELECT TOP 1 Domain, PathFromRootToEntityPagesFolder FROM EntityDomains WHERE EntityID = @EntityID AND ISNULL(DomainTypeID, 0) <> 2 ORDER BY EntityDomainID", {WC_ManagerDataAccess.P("@EntityID", EntityID)})
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' "http://" and the entity's domain; the application's web root when the entity has no domain.
    ''' </summary>
    Public Shared Function GetEntityWebRoot(ByVal EntityID As Integer) As String
        Dim row As DataRow = GetEntityDomainRow(EntityID)
        If row Is Nothing OrElse row("Domain").ToString.Trim = "" Then Return WC_ApplicationManager.ApplicationInstance.WebRoot
        Return "http://" & row("Domain").ToString.Trim.ToLower
    End Function

    ''' <summary>
    ''' "/" and the entity's pages folder; the application's pages folder when the entity has no
    ''' domain or folder.
    ''' </summary>
    Public Shared Function GetEntityPathToWCPagesFolder_RootRelative(ByVal EntityID As Integer) As String
        Dim row As DataRow = GetEntityDomainRow(EntityID)
        If row Is Nothing OrElse row("PathFromRootToEntityPagesFolder").ToString.Trim.Trim("/"c) = "" Then Return WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToWCPagesDirectory
        Return "/" & row("PathFromRootToEntityPagesFolder").ToString.Trim.Trim("/"c).ToLower
    End Function

End Class
