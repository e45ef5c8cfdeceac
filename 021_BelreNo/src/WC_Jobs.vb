''' <summary>
''' Holds one row of the Jobs table and writes it to the database with hand-built SQL text. String
''' properties are stored already as SQL literals: each setter doubles any embedded single quotes
''' and wraps the value in quotes, the getter returns that quoted form, and InsertJobs, UpdateJobs
''' and DeleteJobs splice the fields straight into their statements. Integer properties, including
''' the 0/1 flags, go in unquoted through ToString. A caller sets the properties first and then
''' calls one of the three write methods. UpdateJobs and DeleteJobs find the row only by JobID,
''' while InsertJobs replaces JobID with the value returned by the insert.
''' </summary>
Public Class WC_Jobs
    ''' <summary>
    ''' Key of the row. InsertJobs ignores it and overwrites it with the insert result, while
    ''' UpdateJobs and DeleteJobs use it as their WHERE key.
    ''' </summary>
    Private mint_JobID As Integer = 0
    Public Property JobID() As Integer
        Get
            Return mint_JobID
        End Get
        Set(value As Integer)
            mint_JobID = value
        End Set
    End Property

    Private mint_UserNum As Integer = 0
    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(value As Integer)
            mint_UserNum = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty SQL string literal (two quote characters), so a title that is never set
    ''' is inserted as empty text and the VALUES list keeps its shape. Every other string field
    ''' follows the same rule.
    ''' </summary>
    Private mstr_Title As String = "''"
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            ' Example: setting O'Brien stores 'O''Brien', which the SQL text reads back as
            ' O'Brien. Reading the property gives the quoted form, so assigning Title = Title
            ' quotes it a second time. Passing Nothing raises NullReferenceException at Replace.
            mstr_Title = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_Description As String = "''"
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_JobType As String = "''"
    Public Property JobType() As String
        Get
            Return mstr_JobType
        End Get
        Set(value As String)
            mstr_JobType = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_DeliveryType As String = "''"
    Public Property DeliveryType() As String
        Get
            Return mstr_DeliveryType
        End Get
        Set(value As String)
            mstr_DeliveryType = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_DisplayType As String = "''"
    Public Property DisplayType() As String
        Get
            Return mstr_DisplayType
        End Get
        Set(value As String)
            mstr_DisplayType = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_SQL As String = "''"
    Public Property SQL() As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            mstr_SQL = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Stored as an integer flag, and WC_JobsManager.SaveJobs maps the row's Boolean to 1 or 0
    ''' before setting it. NoEndDate, Inactive and ShowSummary work the same way.
    ''' </summary>
    Private mint_ValidateSQL As Integer = 0
    Public Property ValidateSQL() As Integer
        Get
            Return mint_ValidateSQL
        End Get
        Set(value As Integer)
            mint_ValidateSQL = value
        End Set
    End Property

    Private mstr_Email As String = "''"
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_URL As String = "''"
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_Frequency As String = "''"
    Public Property Frequency() As String
        Get
            Return mstr_Frequency
        End Get
        Set(value As String)
            mstr_Frequency = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mint_DayOfWeek As Integer = 0
    Public Property DayOfWeek() As Integer
        Get
            Return mint_DayOfWeek
        End Get
        Set(value As Integer)
            mint_DayOfWeek = value
        End Set
    End Property

    Private mint_DayOfMonth As Integer = 0
    Public Property DayOfMonth() As Integer
        Get
            Return mint_DayOfMonth
        End Get
        Set(value As Integer)
            mint_DayOfMonth = value
        End Set
    End Property

    Private mint_NoEndDate As Integer = 0
    Public Property NoEndDate() As Integer
        Get
            Return mint_NoEndDate
        End Get
        Set(value As Integer)
            mint_NoEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text rather than a Date, so it is written as a quoted string literal and the
    ''' database converts it. Its format is whatever text the caller passes in. EndDate is handled
    ''' the same way.
    ''' </summary>
    Private mstr_StartDate As String = "''"
    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(value As String)
            mstr_StartDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mstr_EndDate As String = "''"
    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(value As String)
            mstr_EndDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mint_Inactive As Integer = 0
    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(value As Integer)
            mint_Inactive = value
        End Set
    End Property

    Private mint_ShowSummary As Integer = 0
    Public Property ShowSummary() As Integer
        Get
            Return mint_ShowSummary
        End Get
        Set(value As Integer)
            mint_ShowSummary = value
        End Set
    End Property
    
    ''' <summary>
    ''' Builds an INSERT of every field except JobID. The column list and the VALUES list must stay
    ''' in the same order, because values are matched to columns by position.
    ''' </summary>
    Public Sub InsertJobs(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim str_Sql As String = _
                "Insert Into Jobs(" & _
                "UserNum" & _
                ", Title" & _
                ", Description" & _
                ", JobType" & _
                ", DeliveryType" & _
                ", DisplayType" & _
                ", SQL" & _
                ", ValidateSQL" & _
                ", Email" & _
                ", URL" & _
                ", Frequency" & _
                ", DayOfWeek" & _
                ", DayOfMonth" & _
                ", NoEndDate" & _
                ", StartDate" & _
                ", EndDate" & _
                ", Inactive" & _
                ", ShowSummary)" & _
            "VALUES(" & _
                mint_UserNum.ToString & _
                ", " & mstr_Title & _
                ", " & mstr_Description & _
                ", " & mstr_JobType & _
                ", " & mstr_DeliveryType & _
                ", " & mstr_DisplayType & _
                ", " & mstr_SQL & _
                ", " & mint_ValidateSQL.ToString & _
                ", " & mstr_Email & _
                ", " & mstr_URL & _
                ", " & mstr_Frequency & _
                ", " & mint_DayOfWeek.ToString & _
                ", " & mint_DayOfMonth.ToString & _
                ", " & mint_NoEndDate.ToString & _
                ", " & mstr_StartDate & _
                ", " & mstr_EndDate & _
                ", " & mint_Inactive.ToString & _
                ", " & mint_ShowSummary.ToString & _
                ")"

            ' A WC_Data is created for each call with an empty argument and disposed once the
            ' command has run.
            Dim SF_Data As New WC_Data("")
            ' With a caller's connection, the insert runs on that connection and the given
            ' transaction. Otherwise both are passed as Nothing.
            If TransactionConnection IsNot Nothing Then
                ' Whatever ExecuteInsertCommand returns becomes JobID, so the same object can then
                ' be updated or deleted without reloading.
                Me.mint_JobID = SF_Data.ExecuteInsertCommand(str_Sql, TransactionConnection, TransactionObject)
            Else
                Me.mint_JobID = SF_Data.ExecuteInsertCommand(str_Sql, Nothing, Nothing)
            End If
            SF_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose JobID matches mint_JobID, so all fields must be set
    ''' first. Unset strings write empty text and unset integers write 0 over the stored values. If
    ''' no row has that JobID, the statement changes nothing.
    ''' </summary>
    Public Sub UpdateJobs(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim str_Sql As String = _
            "Update Jobs " & _
                "Set UserNum = " & mint_UserNum.ToString & _
                " , Title = " & mstr_Title & _
                " , Description = " & mstr_Description & _
                " , JobType = " & mstr_JobType & _
                " , DeliveryType = " & mstr_DeliveryType & _
                " , DisplayType = " & mstr_DisplayType & _
                " , SQL = " & mstr_SQL & _
                " , ValidateSQL = " & mint_ValidateSQL.ToString & _
                " , Email = " & mstr_Email & _
                " , URL = " & mstr_URL & _
                " , Frequency = " & mstr_Frequency & _
                " , DayOfWeek = " & mint_DayOfWeek.ToString & _
                " , DayOfMonth = " & mint_DayOfMonth.ToString & _
                " , NoEndDate = " & mint_NoEndDate.ToString & _
                " , StartDate = " & mstr_StartDate & _
                " , EndDate = " & mstr_EndDate & _
                " , Inactive = " & mint_Inactive.ToString & _
                " , ShowSummary = " & mint_ShowSummary.ToString & _
            " Where JobID = " & mint_JobID.ToString

            Dim SF_Data As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                SF_Data.ExecuteUpdateCommand(str_Sql, TransactionConnection, TransactionObject)
            Else
                SF_Data.ExecuteUpdateCommand(str_Sql, Nothing, Nothing)
            End If
            SF_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteJobs(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Deletes by JobID alone, so JobID is the only property that has to be set before
            ' calling.
            Dim str_Sql As String = _
                "Delete From Jobs " & _
                 "Where " & _
                "JobID = " & mint_JobID.ToString
            Dim SF_Data As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                SF_Data.ExecuteDeleteCommand(str_Sql, TransactionConnection, TransactionObject)
            Else
                SF_Data.ExecuteDeleteCommand(str_Sql, Nothing, Nothing)
            End If
            SF_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
