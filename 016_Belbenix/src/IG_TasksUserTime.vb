' Represents one user's time entry on a task and keeps the parent Tasks row consistent with it.
' Insert, update and delete each write TasksUserTime through IG_Data inside a transaction. Each
' then recomputes the parent task's Hours as the sum of its entries, and insert and update can
' also prepend a dated copy of the description to the task's Notes or PublicNotes. The commit
' comes only after all these steps, so the helpers take the connection and transaction to join it.
' String properties store quoted, quote-doubled SQL literals, and only InsertTasksUserTime can
' join a transaction supplied by the caller.
Imports System.Data.SqlClient
Public Class IG_TasksUserTime

    Private mint_ID As Integer = 0
    Private mint_TaskID As Integer = 0
    Private mint_Usernum As Integer = 0
    ''' <summary>
    ''' String fields start as the empty SQL literal '' so they can be spliced into statements
    ''' before they are set.
    ''' </summary>
    Private mstr_Date As String = "''"
    Private mdec_Hours As Decimal = 0
    Private mstr_Descr As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Flags that make insert and update copy the description into the parent task's internal or
    ''' public notes.
    ''' </summary>
    Private mbol_AppendDescriptionToInternalNotes As Boolean = False
    Private mbol_AppendDescriptionToExternalNotes As Boolean = False

    Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
        End Set
    End Property
    Property TaskID() As Integer
        Get
            Return mint_TaskID
        End Get
        Set(value As Integer)
            mint_TaskID = value
        End Set
    End Property
    Property Usernum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(value As Integer)
            mint_Usernum = value
        End Set
    End Property
    Property ActivityDate() As String
        Get
            Return mstr_Date
        End Get
        Set(ByVal value As String)
            ' The stored value carries its own quotes, so the statements below splice it in
            ' without adding any.
            mstr_Date = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Property Hours() As Decimal
        Get
            Return mdec_Hours
        End Get
        Set(value As Decimal)
            mdec_Hours = value
        End Set
    End Property
    Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            ' A description of it's done is stored as 'it''s done'.
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal value As String)
            mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal value As String)
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Property AppendDescriptionToInternalNotes() As Boolean
        Get
            Return mbol_AppendDescriptionToInternalNotes
        End Get
        Set(value As Boolean)
            mbol_AppendDescriptionToInternalNotes = value
        End Set
    End Property
    Property AppendDescriptionToExternalNotes() As Boolean
        Get
            Return mbol_AppendDescriptionToExternalNotes
        End Get
        Set(value As Boolean)
            mbol_AppendDescriptionToExternalNotes = value
        End Set
    End Property
    Sub New()
        ' Setting en-US on the thread fixes the decimal point in Hours.ToString and the date
        ' parsing and formatting done by CDate and ToShortDateString.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Sub InsertTasksUserTime(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only TaskID is checked; ID is not, so updating or deleting with ID at 0 depends on
            ' what the database holds under that key.
            If Not mint_TaskID > 0 Then
                Throw New Exception("A valid TaskID Property Must Be Set.")
            End If
            Dim AppData As New IG_Data("")
            ' A caller's connection and transaction are handed to IG_Data so this write can join a
            ' larger unit of work.
            If Not TransactionConnection Is Nothing Then
                AppData.Connection = TransactionConnection
                AppData.Transaction = TransactionObject
            End If
            AppData.BeginTransaction(IsolationLevel.ReadUncommitted)
            ' The value ExecuteInsertCommand returns is kept as ID, which later update and delete
            ' calls on the same object use as their key.
            mint_ID = AppData.ExecuteInsertCommand("Insert Into TasksUserTime" & _
                                                  "( TaskID, Usernum, Date, Hours, Descr, DateCreated, DateChanged, ChangedBy)" & _
                                                  "VALUES(" & _
                                                       mint_TaskID.ToString & ", " & _
                                                       mint_Usernum.ToString & ", " & _
                                                       mstr_Date & ", " & _
                                                       mdec_Hours.ToString & ", " & _
                                                       mstr_Descr & ", " & _
                                                       mstr_DateCreated & ", " & _
                                                       mstr_DateChanged & ", " & _
                                                       mstr_ChangedBy & ")", AppData.Connection, AppData.Transaction)
            ' The total is recomputed after the write, on the same connection and transaction, so
            ' it includes this entry.
            UpdateParentTaskTotalHours(mint_TaskID, AppData.Connection, AppData.Transaction)
            ' Stripping the quotes turns the unset '' into an empty string, so nothing is appended
            ' when there is no description.
            If Not mstr_Descr.Replace("'", "").Trim = "" Then
                If mbol_AppendDescriptionToInternalNotes Then
                    ' All quotes are stripped from ActivityDate before CDate, which throws when
                    ' the text is not a date, and that aborts the whole operation before the
                    ' commit.
                    Dim sText As String = CDate(mstr_Date.Replace("'", "")).ToShortDateString & vbCrLf & AppData.RemoveLeadingAndTrailingSingleQuotes(mstr_Descr)
                    UpdateParentInternalNotes(mint_TaskID, sText, AppData.Connection, AppData.Transaction)
                End If
                If mbol_AppendDescriptionToExternalNotes Then
                    Dim sText As String = CDate(mstr_Date.Replace("'", "")).ToShortDateString & vbCrLf & AppData.RemoveLeadingAndTrailingSingleQuotes(mstr_Descr)
                    UpdateParentExternalNotes(mint_TaskID, sText, AppData.Connection, AppData.Transaction)
                End If
            End If
            ' Committing only after the hours and notes updates keeps the entry and its parent
            ' task changing together.
            AppData.CommitTransaction()
            AppData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Unlike insert, this opens its own transaction and does not rewrite DateCreated.
    ''' </summary>
    Sub UpdateTasksUserTime()
        Try
            If Not mint_TaskID > 0 Then
                Throw New Exception("A valid TaskID Property Must Be Set.")
            End If
            Dim AppData As New IG_Data("")
            AppData.BeginTransaction(IsolationLevel.ReadUncommitted)
            AppData.ExecuteUpdateCommand("Update TasksUserTime Set " & _
                                               "TaskID = " & mint_TaskID.ToString & " , " & _
                                               "Usernum = " & mint_Usernum.ToString & " , " & _
                                               "Date = " & mstr_Date & " , " & _
                                               "Hours = " & mdec_Hours.ToString & " , " & _
                                               "Descr = " & mstr_Descr & " , " & _
                                               "DateChanged = " & mstr_DateChanged & " , " & _
                                               "ChangedBy = " & mstr_ChangedBy & " " & _
                                               "Where ID = " & mint_ID.ToString, AppData.Connection, AppData.Transaction)
            UpdateParentTaskTotalHours(mint_TaskID, AppData.Connection, AppData.Transaction)
            ' The notes are prepended again on each update while a flag stays set, so saving the
            ' same entry twice adds the text twice.
            If Not mstr_Descr.Replace("'", "").Trim = "" Then
                If mbol_AppendDescriptionToInternalNotes Then
                    Dim sText As String = CDate(mstr_Date.Replace("'", "")).ToShortDateString & vbCrLf & AppData.RemoveLeadingAndTrailingSingleQuotes(mstr_Descr)
                    UpdateParentInternalNotes(mint_TaskID, sText, AppData.Connection, AppData.Transaction)
                End If
                If mbol_AppendDescriptionToExternalNotes Then
                    Dim sText As String = CDate(mstr_Date.Replace("'", "")).ToShortDateString & vbCrLf & AppData.RemoveLeadingAndTrailingSingleQuotes(mstr_Descr)
                    UpdateParentExternalNotes(mint_TaskID, sText, AppData.Connection, AppData.Transaction)
                End If
            End If
            AppData.CommitTransaction()
            AppData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' TaskID must still be set, even though the row is found by ID, because the parent total is
    ''' recomputed from it afterwards.
    ''' </summary>
    Sub DeleteTasksUserTime()
        Try
            If Not mint_TaskID > 0 Then
                Throw New Exception("A valid TaskID Property Must Be Set.")
            End If
            Dim AppData As New IG_Data("")
            AppData.BeginTransaction(IsolationLevel.ReadUncommitted)
            AppData.ExecuteDeleteCommand("Delete From TasksUserTime Where ID = " & mint_ID.ToString, AppData.Connection, AppData.Transaction)
            UpdateParentTaskTotalHours(mint_TaskID, AppData.Connection, AppData.Transaction)
            AppData.CommitTransaction()
            AppData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sets the task's Hours to the sum of its entries, for example 1.5 and 2.25 give 3.75, and
    ''' ISNULL makes it 0 once none remain.
    ''' </summary>
    Sub UpdateParentTaskTotalHours(iTaskID As Integer, TransactionConnection As SqlConnection, TransactionObject As SqlTransaction)
        Try
            Dim avData As New IG_Data("")
            avData.ExecuteUpdateCommand("Update Tasks Set " & _
                                        "Hours = ISNULL((Select SUM(Hours) From TasksUserTime Where TasksUserTime.TaskID = " & iTaskID.ToString & "),0) " & _
                                        "Where Tasks.TaskID = " & iTaskID.ToString, TransactionConnection, TransactionObject)
            avData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Sub UpdateParentInternalNotes(iTaskID As Integer, sNotes As String, TransactionConnection As SqlConnection, TransactionObject As SqlTransaction)
        Try
            Dim avData As New IG_Data("")
            ' The current notes are read inside the caller's transaction, so the rewrite builds on
            ' the latest text.
            Dim sPriorNotes As String = avData.ExecuteScalarCommand("Select Notes From Tasks Where taskID = " & iTaskID.ToString, IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString
            ' The new text goes before the old notes with a blank line between, so the newest
            ' entry appears first.
            sNotes = avData.ConvertSQLReadyTextToStandard(sNotes & vbCrLf & vbCrLf & sPriorNotes)
            ' The combined text is quote-doubled and wrapped by hand here, because it comes from a
            ' text helper and not from the quoting setters.
            Dim sSQL As String = "Update Tasks Set Notes = '" & sNotes.Replace("'", "''") & "' " & _
                                 "Where Tasks.TaskID = " & iTaskID.ToString
            avData.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
            avData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Sub UpdateParentExternalNotes(iTaskID As Integer, sNotes As String, TransactionConnection As SqlConnection, TransactionObject As SqlTransaction)
        Try
            Dim avData As New IG_Data("")
            ' Same flow as the internal notes helper, but it reads and writes the PublicNotes
            ' column.
            Dim sPriorNotes As String = avData.ExecuteScalarCommand("Select PublicNotes From Tasks Where taskID = " & iTaskID.ToString, IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString
            sNotes = avData.ConvertSQLReadyTextToStandard(sNotes & vbCrLf & vbCrLf & sPriorNotes)
            Dim sSQL As String = "Update Tasks Set PublicNotes = '" & sNotes.Replace("'", "''") & "' " & _
                                 "Where Tasks.TaskID = " & iTaskID.ToString
            avData.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
            avData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
