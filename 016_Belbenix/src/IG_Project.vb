' Carries one Project row as fields and runs the SQL that inserts, deletes and updates projects
' and their Tasks rows. String properties store their values pre-quoted as SQL literals and
' integers are appended as text, so InsertProject builds its whole VALUES list by concatenating
' the fields in column order. Most methods share SqlConnection1 and SqlCommand1: each overwrites
' the command text, opens the connection, executes and closes it again in Finally.
' GetProjectsDataTable and AssignProjectToUser go through their own IG_Data object instead.
' InsertProject and DeleteProject report errors as returned message strings, while the other
' methods rethrow them.
Imports BelreNo
Imports System.Data.SqlClient

Partial Public Class IG_Project

#Region " Properties - Table: Project -  Schema: dbo "
    ''' <summary>
    ''' Zero means unset. DeleteProject refuses to run with it, and InsertProject neither uses it
    ''' nor fills it in.
    ''' </summary>
    Private mint_ProjectID As Integer = 0
    Public Property ProjectID() As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(ByVal value As Integer)
            mint_ProjectID = value
        End Set
    End Property

    ''' <summary>
    ''' String fields default to '', an empty SQL string literal, so an unset field still fills its
    ''' slot in the VALUES list.
    ''' </summary>
    Private mstr_ProjectType As String = "''"
    Public Property ProjectType() As String
        Get
            Return mstr_ProjectType
        End Get
        Set(ByVal value As String)
            ' Like every string setter here, this wraps the value in single quotes and doubles
            ' embedded quotes, so Smith's Job becomes 'Smith''s Job'. The getter hands back this
            ' quoted text.
            mstr_ProjectType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mint_ProfileID As Integer = 0
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Private mint_AssignedTo As Integer = 0
    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal value As Integer)
            mint_AssignedTo = value
        End Set
    End Property

    Private mint_SoldBy As Integer = 0
    Public Property SoldBy() As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(ByVal value As Integer)
            mint_SoldBy = value
        End Set
    End Property

    Private mstr_ProjectName As String = "''"
    Public Property ProjectName() As String
        Get
            Return mstr_ProjectName
        End Get
        Set(ByVal value As String)
            mstr_ProjectName = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Unlike most string fields, this one has no initial value, so it must be set before
    ''' InsertProject. An unset Nothing concatenates as empty text and leaves an empty slot between
    ''' commas in the VALUES list.
    ''' </summary>
    Private mstr_DateDue As String
    Public Property DateDue() As String
        Get
            Return mstr_DateDue
        End Get
        Set(ByVal Value As String)
            mstr_DateDue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mint_Started As Integer = 0
    Public Property Started() As Integer
        Get
            Return mint_Started
        End Get
        Set(ByVal value As Integer)
            mint_Started = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initial value, so it must be set before InsertProject, as with DateDue.
    ''' </summary>
    Private mstr_DateStarted As String
    Public Property DateStarted() As String
        Get
            Return mstr_DateStarted
        End Get
        Set(ByVal Value As String)
            mstr_DateStarted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Inserted as a plain number. GetProjectsDataTable treats Completed = 0 as an open project
    ''' when closed projects are excluded.
    ''' </summary>
    Private mint_Completed As Integer = 0
    Public Property Completed() As Integer
        Get
            Return mint_Completed
        End Get
        Set(ByVal value As Integer)
            mint_Completed = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initial value, so it must be set before InsertProject, as with DateDue.
    ''' </summary>
    Private mstr_DateCompleted As String
    Public Property DateCompleted() As String
        Get
            Return mstr_DateCompleted
        End Get
        Set(ByVal Value As String)
            mstr_DateCompleted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_NotesA As String = "''"
    Public Property NotesA() As String
        Get
            Return mstr_NotesA
        End Get
        Set(ByVal value As String)
            mstr_NotesA = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_NotesB As String = "''"
    Public Property NotesB() As String
        Get
            Return mstr_NotesB
        End Get
        Set(ByVal value As String)
            mstr_NotesB = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_NotesC As String = "''"
    Public Property NotesC() As String
        Get
            Return mstr_NotesC
        End Get
        Set(ByVal value As String)
            mstr_NotesC = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the time this object was created, formatted by the thread culture in effect at
    ''' that moment and quoted without escaping. An insert that never sets it therefore records
    ''' construction time, not insert time.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Gets the same construction-time default as DateCreated.
    ''' </summary>
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_ChangedBy As String = "''"
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom1 As String = "''"
    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal value As String)
            mstr_Custom1 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom2 As String = "''"
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal value As String)
            mstr_Custom2 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom3 As String = "''"
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal value As String)
            mstr_Custom3 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom4 As String = "''"
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal value As String)
            mstr_Custom4 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom5 As String = "''"
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal value As String)
            mstr_Custom5 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom6 As String = "''"
    Public Property Custom6() As String
        Get
            Return mstr_Custom6
        End Get
        Set(ByVal value As String)
            mstr_Custom6 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom7 As String = "''"
    Public Property Custom7() As String
        Get
            Return mstr_Custom7
        End Get
        Set(ByVal value As String)
            mstr_Custom7 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom8 As String = "''"
    Public Property Custom8() As String
        Get
            Return mstr_Custom8
        End Get
        Set(ByVal value As String)
            mstr_Custom8 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom9 As String = "''"
    Public Property Custom9() As String
        Get
            Return mstr_Custom9
        End Get
        Set(ByVal value As String)
            mstr_Custom9 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Custom10 As String = "''"
    Public Property Custom10() As String
        Get
            Return mstr_Custom10
        End Get
        Set(ByVal value As String)
            mstr_Custom10 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mint_EventID As Integer = 0
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal value As Integer)
            mint_EventID = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to '', so an insert that never sets it sends an empty string literal for
    ''' EstimatedStartDate.
    ''' </summary>
    Private mstr_EstimatedStartDate As String = "''"
    Public Property EstimatedStartDate() As String
        Get
            Return mstr_EstimatedStartDate
        End Get
        Set(ByVal Value As String)
            mstr_EstimatedStartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_OriginalDateDue As String = "''"
    Public Property OriginalDateDue() As String
        Get
            Return mstr_OriginalDateDue
        End Get
        Set(ByVal Value As String)
            mstr_OriginalDateDue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_PublicStatus As String = "''"
    Public Property PublicStatus() As String
        Get
            Return mstr_PublicStatus
        End Get
        Set(ByVal Value As String)
            mstr_PublicStatus = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mint_MainContactProfileID As Integer = 0
    Public Property MainContactProfileID() As Integer
        Get
            Return mint_MainContactProfileID
        End Get
        Set(ByVal value As Integer)
            mint_MainContactProfileID = value
        End Set
    End Property

    Private mstr_InternalStatus As String = "''"
    Public Property InternalStatus() As String
        Get
            Return mstr_InternalStatus
        End Get
        Set(ByVal value As String)
            ' Uses String.Replace rather than the Replace function, so assigning Nothing throws a
            ' NullReferenceException here.
            mstr_InternalStatus = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mint_ProjectStatusID As Integer = 0
    Public Property ProjectStatusID() As Integer
        Get
            Return mint_ProjectStatusID
        End Get
        Set(ByVal value As Integer)
            mint_ProjectStatusID = value
        End Set
    End Property


#End Region

#Region " Methods "
    Public Function InsertProject() As String
        Dim strSQLInsert As String
        Dim strSQL As String
        ' The column list and the value list pair up by position, 34 of each, and ProjectID is
        ' left out. Adding a column means adding its value at the same position.
        ' EstimatedStartDate is read through its property, which returns the same quoted field.
        strSQLInsert = "INSERT INTO Project" & _
                       "(ProjectType, ProfileID, AssignedTo, SoldBy, ProjectName, Descr, DateDue, Started, DateStarted, " & _
                       "Completed, DateCompleted, NotesA, NotesB, NotesC, DateCreated, DateChanged, ChangedBy, Custom1, " & _
                       "Custom2, Custom3, Custom4, Custom5, Custom6, Custom7, Custom8, Custom9, Custom10, EventID, " & _
                       "EstimatedStartDate, OriginalDateDue, PublicStatus, MainContactProfileID, InternalStatus, ProjectStatusID)" & _
                       "Values(" & _
                       mstr_ProjectType & ", " & _
                       mint_ProfileID & ", " & _
                       mint_AssignedTo & ", " & _
                       mint_SoldBy & ", " & _
                       mstr_ProjectName & ", " & _
                       mstr_Descr & ", " & _
                       mstr_DateDue & ", " & _
                       mint_Started & ", " & _
                       mstr_DateStarted & ", " & _
                       mint_Completed & ", " & _
                       mstr_DateCompleted & ", " & _
                       mstr_NotesA & ", " & _
                       mstr_NotesB & ", " & _
                       mstr_NotesC & ", " & _
                       mstr_DateCreated & ", " & _
                       mstr_DateChanged & ", " & _
                       mstr_ChangedBy & ", " & _
                       mstr_Custom1 & ", " & _
                       mstr_Custom2 & ", " & _
                       mstr_Custom3 & ", " & _
                       mstr_Custom4 & ", " & _
                       mstr_Custom5 & ", " & _
                       mstr_Custom6 & ", " & _
                       mstr_Custom7 & ", " & _
                       mstr_Custom8 & ", " & _
                       mstr_Custom9 & ", " & _
                       mstr_Custom10 & ", " & _
                       mint_EventID.ToString & ", " & _
                       EstimatedStartDate & ", " & _
                       mstr_OriginalDateDue & ", " & _
                       mstr_PublicStatus & ", " & _
                       mint_MainContactProfileID.ToString & ", " & _
                       mstr_InternalStatus & ", " & _
                       mint_ProjectStatusID & ")"
        Try
            ' Closes a connection left open by an earlier call, so the Open below does not fail on
            ' an already-open connection.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlCommand1.CommandText = strSQLInsert
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Dim strInsertID As String = ""
            ' Runs on the same open connection, so @@identity returns the last identity value
            ' generated there, normally by the insert just run. For example, ID 42 yields Project
            ' Saved - Project ID 42. mint_ProjectID is not updated with it.
            Me.SqlCommand1.CommandText = "Select @@identity"
            ' If no identity value was produced, ExecuteScalar returns DBNull, whose text is
            ' empty, so the message ends with no ID.
            strInsertID = Me.SqlCommand1.ExecuteScalar.ToString
            strSQL = "Project Saved - Project ID " & strInsertID
        Catch ex As Exception
            ' Failures are not thrown. The caller must inspect the returned text, which holds
            ' either the saved message or the exception message.
            strSQL = ex.Message.ToString
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
        Return strSQL

    End Function


    Public Function DeleteProject() As String
        Dim strDeleteProject As String
        Dim strDeleteProjectTasks As String
        ' With no ProjectID set, this returns the message without touching the database.
        If mint_ProjectID = 0 Then
            Return "Project ID Property Must Be set"
        Else
            strDeleteProject = "DELETE FROM Project WHERE ProjectID = " & mint_ProjectID.ToString
        End If
        strDeleteProjectTasks = " DELETE FROM Tasks WHERE ProjectID =  " & mint_ProjectID.ToString
        ' Both statements run as one batch in a single ExecuteNonQuery. For ID 5 the batch is
        ' DELETE FROM Project WHERE ProjectID = 5 followed by DELETE FROM Tasks WHERE ProjectID =
        ' 5. The success message is returned even when no row matched.
        Me.SqlCommand1.CommandText = strDeleteProject & strDeleteProjectTasks
        Try
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Project and all Project Tasks deleted"
        Catch ex As Exception
            Return (ex.Message)
        Finally
            ' Finally still runs after the Return statements above, so the connection is closed on
            ' both paths.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function
    Public Function UpdateAllProjectTaskProfileIDs(ByVal iProjectID As Integer, ByVal iOLDProfileID As Integer, ByVal iNewProfileID As Integer) As String
        Try
            ' Moves the project's tasks from the old profile to the new one and also claims tasks
            ' with ProfileID 0. For example, project 7 with old 3 and new 9 sets every task of
            ' project 7 whose ProfileID is 3 or 0 to 9, and leaves tasks of other profiles alone.
            Me.SqlCommand1.CommandText = " Update Tasks Set ProfileID = " & iNewProfileID.ToString & " WHERE (ProjectID = " & iProjectID.ToString & " AND ProfileID = " & iOLDProfileID.ToString & ") OR (ProjectID = " & iProjectID.ToString & " AND ProfileID = 0)"
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
            Return "ProfileIDs updated on Project Tasks"
        Catch ex As Exception
            ' Unlike in InsertProject and DeleteProject, failures here propagate to the caller.
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function
    Public Function IsValidProjectID(ByVal iProjectID As Integer) As Boolean
        Try
            Dim bolReturn As Boolean = False
            ' Only positive IDs are looked up. An ID of 0 counts as valid without a query, and
            ' negative IDs return False.
            If iProjectID > 0 Then
                Me.SqlCommand1.CommandText = "Select count(ProjectID) From Project Where ProjectID = " & iProjectID.ToString
                ' Opens without first closing, so the connection must be closed on entry or Open
                ' throws.
                Me.SqlConnection1.Open()
                ' The query counts matching rows, and any count above 0 makes the ID valid.
                If CInt(Me.SqlCommand1.ExecuteScalar) > 0 Then bolReturn = True
                Me.SqlConnection1.Close()
            End If
            If iProjectID = 0 Then bolReturn = True
            Return bolReturn
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function
    Public Function GetProjectsDataTable(Optional ByVal IncludeBlankRow As Boolean = False, Optional ByVal IncludeCloasedProjects As Boolean = False, Optional ByVal ProjectsForProfileID As Integer = 0) As DataTable
        ' The table and its two columns are built locally, so callers get the same shape whether
        ' or not the optional row is added or any project matches.
        Dim dTable As DataTable = New DataTable("Project")
        Try
            Dim dColumnProjectName As DataColumn = New DataColumn("ProjectName", GetType(System.String))
            Dim dColumnProjectID As DataColumn = New DataColumn("ProjectID", GetType(System.Int32))
            dTable.Columns.Add(dColumnProjectName)
            dTable.Columns.Add(dColumnProjectID)
            ' The optional None row with ID 0 is added before Fill, so it sits first, ahead of the
            ' name-sorted projects. Its ID 0 is the value IsValidProjectID accepts as valid.
            If IncludeBlankRow Then
                Dim dRow As DataRow = dTable.NewRow
                dRow.Item("ProjectName") = "None"
                dRow.Item("ProjectID") = 0
                dTable.Rows.Add(dRow)
            End If
            'End of prep work, call the data object to fill the table
            Dim wcData As New IG_Data("")
            Dim strSelect As String = ""
            Dim strWhereClause As String = ""

            ' The profile filter is added only for positive IDs, so 0 or a negative value returns
            ' projects of all profiles.
            If ProjectsForProfileID > 0 Then
                strWhereClause = " AND ProfileID = " & ProjectsForProfileID.ToString
            End If

            If IncludeCloasedProjects = False Then
                strSelect = "Select Distinct ProjectName, ProjectID From Project Where Completed = 0 " & strWhereClause & " Order By Projectname ASC"
            Else
                ' 1 = 1 is a WHERE condition that always holds, so the same AND ProfileID = n text
                ' can be appended in both branches.
                strSelect = "Select Distinct ProjectName, ProjectID From Project Where 1 = 1 " & strWhereClause & " Order By Projectname ASC"
            End If
            ' Fill appends the query rows into dTable's existing ProjectName and ProjectID
            ' columns, after any None row.
            wcData.GetDataAdapter(strSelect, Nothing, Nothing, System.Data.CommandType.Text, Nothing).Fill(dTable)
            wcData.Dispose()
        Catch exError As Exception
            Throw exError
        End Try
        'Return the datatable
        Return dTable
    End Function

    Public Function UpdateProjectTasksStartDateAndDateDue(ByVal projectStartDate As Date, ByVal projectID As Integer, ByVal daysToExtend As Integer) As String
        Try
            ' Applies only to open tasks (Closed = 0) of the given project. DateStarted becomes
            ' projectStartDate, formatted on the client with the thread culture, and DateDue has
            ' daysToExtend added on the server, which for a SQL Server datetime column counts
            ' days, so 3 moves each due date three days later. ChangedBy is the current user name
            ' with its quotes doubled.
            SqlCommand1.CommandText = " Update Tasks Set DateStarted = '" & projectStartDate.ToString & "', DateChanged = '" & Date.Now.ToString & "', ChangedBy = '" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "', DateDue = DateDue + " & daysToExtend.ToString & " WHERE Closed = 0 AND ProjectID = " & projectID.ToString
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            ' Closes here on success, and Finally covers the failure path.
            SqlConnection1.Close()
            Return "Start Date and Due Date have been updated on Project Tasks"
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' AssignedTo receives UserNum for every ProjectID listed in aryProjectIDs.
    ''' </summary>
    Public Sub AssignProjectToUser(ByVal UserNum As Integer, ByVal aryProjectIDs As ArrayList)
        Try
            Dim DataObject As New IG_Data("")
            Dim strProjectIDCommaSeperatedList As String = DataObject.ConvertArraylistToCommaSeperatedString(aryProjectIDs)
            ' Updates all listed projects in one statement through an IN list. DateChanged is
            ' stamped with the server's GetDate() rather than a client-formatted Date.Now as in
            ' the Tasks update above.
            Dim sqlString As String = "Update Project Set AssignedTo = " & UserNum.ToString & ", DateChanged = GetDate(), ChangedBy = '" & Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "' Where ProjectID in (" & strProjectIDCommaSeperatedList & ")"
            DataObject.ExecuteUpdateCommand(sqlString, Nothing, Nothing)
            DataObject.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region
End Class
