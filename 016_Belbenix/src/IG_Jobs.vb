''' <summary>
''' Holds one row of the Jobs table in fields and writes it to the database through IG_Data,
''' building INSERT, UPDATE and DELETE statements from those fields. String setters store values
''' already quoted and escaped as SQL literals, so the statement builders paste string fields in
''' unchanged, while integer fields are rendered with ToString. SaveJobs drives the flow from a
''' DataTable: it loads each changed row into this same instance and then calls the matching
''' builder, so each row overwrites the state the previous row left. UpdateJobs and DeleteJobs act
''' on whatever JobID holds, so it must be set before either is called.
''' </summary>
Public Class IG_Jobs
    ''' <summary>
    ''' Key used in the WHERE clause of UpdateJobs and DeleteJobs; InsertJobs overwrites it with the
    ''' value its insert call returns.
    ''' </summary>
    Dim mint_JobID As Int32 = 0
    Dim mint_UserNum As Int32 = 0
    ''' <summary>
    ''' String fields start as two apostrophes, the same quoted form the setters produce, so an
    ''' unset field can still be concatenated into a statement as a literal.
    ''' </summary>
    Dim mstr_Title As String = "''"
    Dim mstr_Description As String = "''"
    Dim mstr_JobType As String = "''"
    Dim mstr_DeliveryType As String = "''"
    Dim mstr_DisplayType As String = "''"
    Dim mstr_SQL As String = "''"
    ''' <summary>
    ''' ValidateSQL, NoEndDate, Inactive and ShowSummary are integer flags that SaveJobs sets to 1
    ''' or 0 from Boolean columns.
    ''' </summary>
    Dim mint_ValidateSQL As Int32 = 0
    Dim mstr_Email As String = "''"
    Dim mstr_URL As String = "''"
    Dim mstr_Frequency As String = "''"
    Dim mint_DayOfWeek As Int32 = 0
    Dim mint_DayOfMonth As Int32 = 0
    Dim mint_NoEndDate As Int32 = 0
    Dim mstr_StartDate As String = "''"
    Dim mstr_EndDate As String = "''"
    Dim mint_Inactive As Int32 = 0
    Dim mintShowSummary As Int32 = 0

    Property JobID As Int32
        Get
            Return mint_JobID
        End Get
        Set(value As Int32)
            mint_JobID = value
        End Set
    End Property

    Property UserNum As Int32
        Get
            Return mint_UserNum
        End Get
        Set(value As Int32)
            mint_UserNum = value
        End Set
    End Property

    Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            ' Doubles any embedded single quote and wraps the result in quotes, so the getter
            ' returns SQL literal form rather than the raw text: setting O'Brien makes Title
            ' return 'O''Brien'. Assigning a getter's result back to a setter quotes it a second
            ' time.
            mstr_Title = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property JobType As String
        Get
            Return mstr_JobType
        End Get
        Set(value As String)
            mstr_JobType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property DeliveryType As String
        Get
            Return mstr_DeliveryType
        End Get
        Set(value As String)
            mstr_DeliveryType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property DisplayType As String
        Get
            Return mstr_DisplayType
        End Get
        Set(value As String)
            mstr_DisplayType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property SQL As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            ' Statement text gets the same escaping as every other string field, so quotes inside
            ' it are stored as data in the SQL column.
            mstr_SQL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ValidateSQL As Int32
        Get
            Return mint_ValidateSQL
        End Get
        Set(value As Int32)
            mint_ValidateSQL = value
        End Set
    End Property

    Property Email As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property URL As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property Frequency As String
        Get
            Return mstr_Frequency
        End Get
        Set(value As String)
            mstr_Frequency = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property DayOfWeek As Int32
        Get
            Return mint_DayOfWeek
        End Get
        Set(value As Int32)
            mint_DayOfWeek = value
        End Set
    End Property

    Property DayOfMonth As Int32
        Get
            Return mint_DayOfMonth
        End Get
        Set(value As Int32)
            mint_DayOfMonth = value
        End Set
    End Property

    Property NoEndDate As Int32
        Get
            Return mint_NoEndDate
        End Get
        Set(value As Int32)
            mint_NoEndDate = value
        End Set
    End Property

    Property StartDate As String
        Get
            Return mstr_StartDate
        End Get
        Set(value As String)
            ' Dates are kept as text and quoted exactly as given, with no parsing or format check,
            ' so the database receives whatever string the caller supplied.
            mstr_StartDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property EndDate As String
        Get
            Return mstr_EndDate
        End Get
        Set(value As String)
            mstr_EndDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property Inactive As Int32
        Get
            Return mint_Inactive
        End Get
        Set(value As Int32)
            mint_Inactive = value
        End Set
    End Property

    Property ShowSummary As Int32
        Get
            Return mintShowSummary
        End Get
        Set(value As Int32)
            mintShowSummary = value
        End Set
    End Property

    ''' <summary>
    ''' Builds one INSERT that lists every column except JobID and stores whatever integer
    ''' ExecuteInsertCommand returns in JobID.
    ''' </summary>
    Public Sub InsertJobs()

        Try
            Dim datData As New IG_Data("")
            Dim strSQL As String

            ' The column list and the VALUES list are matched by position, so a new column must be
            ' added at the same place in both.
            strSQL = "Insert Into Jobs(" & _
                "UserNum, " & _
                "Title, " & _
                "Description, " & _
                "JobType, " & _
                "DeliveryType, " & _
                "DisplayType, " & _
                "SQL, " & _
                "ValidateSQL, " & _
                "Email, " & _
                "URL, " & _
                "Frequency, " & _
                "DayOfWeek, " & _
                "DayOfMonth, " & _
                "NoEndDate, " & _
                "StartDate, " & _
                "EndDate, " & _
                "Inactive," & _
                "ShowSummary" & _
                ")" & _
                "VALUES(" & _
                mint_UserNum.ToString & ", " & _
                mstr_Title & ", " & _
                mstr_Description & ", " & _
                mstr_JobType & ", " & _
                mstr_DeliveryType & ", " & _
                mstr_DisplayType & ", " & _
                mstr_SQL & ", " & _
                mint_ValidateSQL.ToString & ", " & _
                mstr_Email & ", " & _
                mstr_URL & ", " & _
                mstr_Frequency & ", " & _
                mint_DayOfWeek.ToString & ", " & _
                mint_DayOfMonth.ToString & ", " & _
                mint_NoEndDate.ToString & ", " & _
                mstr_StartDate & ", " & _
                mstr_EndDate & ", " & _
                mint_Inactive.ToString & ", " & _
                mintShowSummary.ToString & _
                ")"

            ' The returned integer replaces JobID, so a later UpdateJobs or DeleteJobs on this
            ' instance targets that value.
            mint_JobID = datData.ExecuteInsertCommand(strSQL, Nothing, Nothing)

            datData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose JobID equals the current field; with the default of
    ''' 0, it matches only a row whose JobID is 0.
    ''' </summary>
    Public Sub UpdateJobs()

        Try
            Dim datData As New IG_Data("")
            Dim strSQL As String

            strSQL = "Update Jobs Set " & _
                "UserNum = " & mint_UserNum.ToString & " , " & _
                "Title = " & mstr_Title & " , " & _
                "Description = " & mstr_Description & " , " & _
                "JobType = " & mstr_JobType & " , " & _
                "DeliveryType = " & mstr_DeliveryType & " , " & _
                "DisplayType = " & mstr_DisplayType & " , " & _
                "SQL = " & mstr_SQL & " , " & _
                "ValidateSQL = " & mint_ValidateSQL.ToString & " , " & _
                "Email = " & mstr_Email & " , " & _
                "URL = " & mstr_URL & " , " & _
                "Frequency = " & mstr_Frequency & " , " & _
                "DayOfWeek = " & mint_DayOfWeek.ToString & " , " & _
                "DayOfMonth = " & mint_DayOfMonth.ToString & " , " & _
                "NoEndDate = " & mint_NoEndDate.ToString & " , " & _
                "StartDate = " & mstr_StartDate & " , " & _
                "EndDate = " & mstr_EndDate & " , " & _
                "Inactive = " & mint_Inactive.ToString & " ," & _
                "ShowSummary = " & mintShowSummary.ToString & " " & _
                "Where JobID = " & mint_JobID.ToString

            datData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            datData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DeleteJobs()

        Try
            Dim datData As New IG_Data("")
            Dim strSQL As String

            ' Deletes by JobID alone; every other field is ignored.
            strSQL = "Delete From Jobs Where JobID = " & mint_JobID.ToString

            datData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)

            datData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Pushes each pending row change to the database one statement at a time, reusing this
    ''' instance's fields as the buffer for the row being handled.
    ''' </summary>
    Public Sub SaveJobs(Table As DataTable)

        For Each R As DataRow In Table.Rows
            ' Unchanged rows have nothing to write.
            If R.RowState = DataRowState.Unchanged Then
                Continue For
            End If
            If R.RowState = DataRowState.Deleted Then
                ' A deleted row's current values cannot be read, so the key is taken from the
                ' Original version before DeleteJobs runs.
                JobID = CType(R.Item("JobID", DataRowVersion.Original), Int32)
                DeleteJobs()
                Continue For
            End If
            ' CType throws on a DBNull value, so DayOfMonth, DayOfWeek and UserNum must hold
            ' numbers in every added or modified row.
            DayOfMonth = CType(R.Item("DayOfMonth"), Int32)
            DayOfWeek = CType(R.Item("DayOfWeek"), Int32)
            DeliveryType = R.Item("DeliveryType").ToString
            Description = R.Item("Description").ToString
            DisplayType = R.Item("DisplayType").ToString
            Email = R.Item("Email").ToString
            EndDate = R.Item("EndDate").ToString
            Frequency = R.Item("Frequency").ToString
            ' Boolean columns are turned into 1 or 0 for the integer flag fields; a DBNull in any
            ' of these columns also throws.
            If CType(R.Item("Inactive"), Boolean) Then
                Inactive = 1
            Else
                Inactive = 0
            End If
            JobType = R.Item("JobType").ToString
            If CType(R.Item("NoEndDate"), Boolean) Then
                NoEndDate = 1
            Else
                NoEndDate = 0
            End If
            If CType(R.Item("ShowSummary"), Boolean) Then
                ShowSummary = 1
            Else
                ShowSummary = 0
            End If
            SQL = R.Item("SQL").ToString
            StartDate = R.Item("StartDate").ToString
            Title = R.Item("Title").ToString
            URL = R.Item("URL").ToString
            UserNum = CType(R.Item("UserNum"), Int32)
            If CType(R.Item("ValidateSQL"), Boolean) Then
                ValidateSQL = 1
            Else
                ValidateSQL = 0
            End If
            ' Added rows are inserted without reading JobID from the row, and the insert result
            ' becomes JobID instead. Modified rows take JobID from the current version before
            ' updating. Any other state falls through with no statement.
            Select Case R.RowState
                Case DataRowState.Added
                    InsertJobs()
                Case DataRowState.Modified
                    JobID = CType(R.Item("JobID"), Int32)
                    UpdateJobs()
            End Select
        Next
    End Sub
End Class
