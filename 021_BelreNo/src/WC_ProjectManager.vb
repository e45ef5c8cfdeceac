Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Reads projects (Project table).
''' </summary>
Public Class WC_ProjectManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The project; an empty WC_Project when there is none with that ID.
    ''' </summary>
    Public Function GetProject(ByVal ProjectID As Integer) As WC_Project
        Dim obj As WC_Project = WC_ManagerDataAccess.GetList(Of WC_Project)(Me, "SELECT * FROM Project WHERE ProjectID = @ProjectID", {WC_ManagerDataAccess.P("@ProjectID", ProjectID)}).FirstOrDefault
        Return If(obj, New WC_Project)
    End Function

    ''' <summary>
    ''' The project's name; "" when there is none with that ID.
    ''' </summary>
    Public Shared Function GetProjectName(ByVal ProjectID As Integer) As String
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Nothing, "SELECT ProjectName FROM Project WHERE ProjectID = @ProjectID", {WC_ManagerDataAccess.P("@ProjectID", ProjectID)})
        Return If(obj Is Nothing, "", obj.ToString)
    End Function

    ''' <summary>
    ''' The projects for a pick list (ID and name), open ones first, by name.
    ''' </summary>
    Public Function GetProjectsSelectorList() As List(Of WC_PickList)
        Dim dt As DataTable = WC_ManagerDataAccess.GetDataTable(Me, "SELECT ProjectID, ISNULL(ProjectName, '') AS ProjectName FROM Project ORDER BY ISNULL(Completed, 0), ProjectName", Nothing)
        Dim lst As New List(Of WC_PickList)
        For Each row As DataRow In dt.Rows
            lst.Add(New WC_PickList With {.ID = CInt(row("ProjectID")), .Description = row("ProjectName").ToString})
        Next
        Return lst
    End Function

End Class
