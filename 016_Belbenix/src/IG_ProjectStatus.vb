' Holds one project status record as ready-to-use SQL text and runs insert, update and delete
' statements on the ProjectStatus table through IG_Data. It also has a lookup that reads statuses
' into a DataTable. The string properties store their values already quoted, so the insert and
' update methods paste the fields straight into the statement text. ProjectStatusID picks the row
' for update and delete. A caller sets the properties, then calls one write method;
' GetProjectStatuses ignores these fields and uses only the connection and command passed in.
Imports System.Data.SqlClient

Public Class IG_ProjectStatus

#Region "CLASS ELEMENTS"

    ''' <summary>
    ''' Defaults to 0, so an update or delete run without setting it targets ProjectStatusID 0.
    ''' </summary>
    Dim mint_ProjectStatusID As Integer = 0
    ''' <summary>
    ''' Each string field holds a quoted SQL literal, and the two-quote default is what gets written
    ''' for any property never set.
    ''' </summary>
    Dim mstr_ProjectStatus As String = "''"
    Dim mstr_Descr As String = "''"
    Dim mstr_DateCreated As String = "''"
    Dim mstr_DateChanged As String = "''"
    Dim mstr_ChangedBy As String = "''"

    Public Property ProjectStatusID() As Integer
        Get
            Return mint_ProjectStatusID
        End Get
        Set(ByVal value As Integer)
            mint_ProjectStatusID = value
        End Set
    End Property
    Public Property ProjectStatus() As String
        Get
            Return mstr_ProjectStatus
        End Get
        Set(ByVal value As String)
            ' Wraps the value in single quotes and doubles each embedded quote, so it's becomes
            ' 'it''s'. The getter returns this quoted form, not the text that was passed in.
            mstr_ProjectStatus = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal value As String)
            ' The date is kept as the caller's text inside quotes and is never parsed here, so the
            ' database must accept the string exactly as given.
            mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal value As String)
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

#End Region

#Region "CLASS METHODS"

    ' NEW
    Public Sub New()
        ' Changes the culture of the whole calling thread, not just this object, so later number
        ' and date formatting on that thread follows en-US.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ' INSERT
    Public Function InsertProjectStatus() As String
        Try
            Dim gdat_Dataset As New IG_Data("")

            ' ProjectStatusID is not written by the insert, so setting it has no effect here.
            gdat_Dataset.ExecuteInsertCommand("Insert Into ProjectStatus(ProjectStatus, Descr, DateCreated, DateChanged, ChangedBy)" & _
                                              "VALUES(" & mstr_ProjectStatus & ", " & mstr_Descr & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & _
                                              mstr_ChangedBy & ")", Nothing, Nothing)
            gdat_Dataset.Dispose()
            Return "Project Status Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' UPDATE
    Public Function UpdateProjectStatus() As String
        Try
            Dim gdat_Dataset As New IG_Data("")

            ' Every column is rewritten, including DateCreated, so any property left unset
            ' overwrites its column with the default literal.
            gdat_Dataset.ExecuteUpdateCommand("Update ProjectStatus Set ProjectStatus = " & mstr_ProjectStatus & " , Descr = " & mstr_Descr & " , " & _
                                "DateCreated = " & mstr_DateCreated & " , DateChanged = " & mstr_DateChanged & " , " & _
                                "ChangedBy = " & mstr_ChangedBy & " Where ProjectStatusID = " & mint_ProjectStatusID.ToString, Nothing, Nothing)
            gdat_Dataset.Dispose()
            Return "Project Status Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' DELETE
    Public Function DeleteProjectStatus() As String
        Try
            Dim gdat_Dataset As New IG_Data("")

            ' The delete goes through the update executor, and only ProjectStatusID affects which
            ' row is removed.
            gdat_Dataset.ExecuteUpdateCommand("Delete From ProjectStatus Where ProjectStatusID = " & mint_ProjectStatusID.ToString, Nothing, Nothing)
            gdat_Dataset.Dispose()
            Return "Project Status Deleted"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' GETPROJECTSTATUSES
    Public Function GetProjectStatuses(
        ByVal SqlConnection1 As SqlConnection,
        ByVal SqlCommand1 As SqlCommand) _
    As DataTable

        Try

            ' PROJECTSTATUS OBJECTS
            Dim dtProjStatus As New DataTable
            Dim drProjStatus As DataRow
            Dim colProjStatusID As New DataColumn With {.ColumnName = "ProjectStatusID", .DataType = GetType(Integer)}
            Dim colProjectStatus As New DataColumn With {.ColumnName = "ProjectStatus", .DataType = GetType(String)}

            ' ADD COLUMNS
            dtProjStatus.Columns.Add(colProjStatusID)
            dtProjStatus.Columns.Add(colProjectStatus)

            ' SET FIRST ROW TO "NONE"
            drProjStatus = dtProjStatus.NewRow
            ' This row is added before any database rows, so ID 0 with text None is always first,
            ' even when the table has no rows.
            drProjStatus("ProjectStatusID") = 0
            drProjStatus("ProjectStatus") = "None"
            dtProjStatus.Rows.Add(drProjStatus)

            ' CHECK STATE OF CONNECTION
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            ' Only CommandText is set here, so SqlCommand1 must already be bound to SqlConnection1
            ' for ExecuteReader below to use it.
            SqlCommand1.CommandText = "SELECT ProjectStatusID, ProjectStatus FROM ProjectStatus ORDER BY ProjectStatus ASC"

            ' OPEN SQL CONNECTION
            SqlConnection1.Open()
            Dim dtrProjStats As SqlDataReader = SqlCommand1.ExecuteReader

            ' LOOK THROUGH RECORDS UNTIL REACHING END
            If dtrProjStats.HasRows Then
                While dtrProjStats.Read
                    drProjStatus = dtProjStatus.NewRow
                    ' CInt needs a non-null ID, while ToString on the next line turns a DBNull
                    ' name into an empty string.
                    drProjStatus("ProjectStatusID") = CInt(dtrProjStats("ProjectStatusID"))
                    drProjStatus("ProjectStatus") = dtrProjStats("ProjectStatus").ToString
                    dtProjStatus.Rows.Add(drProjStatus)
                End While
            End If

            ' CLOSE SQL DATA READER CONNECTION
            dtrProjStats.Close()

            ' CLOSE SQL CONNECTION
            SqlConnection1.Close()

            'RETURN OUTPUT
            Return dtProjStatus

        Catch ex As Exception
            ' After this rethrow, the Finally block still closes the connection if it is open.
            Throw ex

        Finally
            ' ENSURE NO CONNECTIONS TO THE DATABASE ARE OPEN 
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

#End Region

End Class
