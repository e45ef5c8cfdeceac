' Wraps one SQL Server connection and one reusable SqlCommand so that callers can run selects,
' scalar queries, inserts, updates and deletes, with optional transactions and background
' execution. The constructor builds the connection and command, and every Execute method then
' reuses that same command. Each method either opens and closes the shared connection around its
' own call, or runs on a caller-supplied connection and transaction and leaves it open. The select
' methods pass their SQL through IG_SQLValidator unless ValidateSQLExpression is turned off. The
' BackgroundWorker regions run the synchronous methods off-thread and report back through fields
' and events.
Imports BelreNo

Public Class IG_Data

#Region "Member Variables"

    ''' <summary>
    ''' Holds the caller's string or the application-wide default; ParseConnectionString reads the
    ''' server, database and credential fields from it.
    ''' </summary>
    Private mstr_ConnectionString As String
    Private mobj_SqlConnection As SqlClient.SqlConnection
    Private mstr_DatabaseName As String 'Derived From ConnectionString
    Private mstr_ServerName As String 'Derived From ConnectionString
    Private mstr_Username As String 'Derived From ConnectionString
    Private mstr_Password As String 'Derived From ConnectionString
    ''' <summary>
    ''' Shared by OpenDataReader, ExecuteScalarCommand and the insert, update and delete methods, so
    ''' CommandText, Parameters, Connection and Transaction carry over from one call to the next.
    ''' </summary>
    Private mobj_SqlCommand As SqlClient.SqlCommand
    ''' <summary>
    ''' Set by OpenDataReader and stays open, along with the connection, until CloseDataReader or
    ''' Dispose.
    ''' </summary>
    Private mobj_DataReader As SqlClient.SqlDataReader
    Private mobj_DataAdapter As SqlClient.SqlDataAdapter
    Private mobj_Transaction As SqlClient.SqlTransaction
    ''' <summary>
    ''' Seconds; copied onto the shared command and onto each adapter's SelectCommand, so
    ''' SetCommandTimeout affects later calls as well as the current command.
    ''' </summary>
    Private mint_CommandTimeout As Integer = 120
    Private mbol_ValidateSQLExpression As Boolean = True

#End Region

#Region "Constructor"

    ''' <summary>
    ''' An empty argument falls back to the application's configured connection string, so New() and
    ''' New("") behave the same.
    ''' </summary>
    Public Sub New(Optional ByVal ConnectionString As String = "")
        Try

            ' Fixes number and date formatting on the calling thread to en-US, which governs how
            ' values this class turns into text are written.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

            If ConnectionString <> "" Then
                mstr_ConnectionString = ConnectionString
            Else
                mstr_ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            End If

            mobj_SqlConnection = New SqlClient.SqlConnection(mstr_ConnectionString)
            mobj_SqlCommand = New SqlClient.SqlCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            mobj_SqlCommand.Connection = mobj_SqlConnection
            ' Runs last because it parses mstr_ConnectionString, which only exists once the branch
            ' above has chosen it.
            Call ParseConnectionString()
        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception carrying only the inner message, so the
            ' original exception type is lost to the caller.
            Throw New Exception("Error initializing data class." & vbCrLf & ex.Message)
        End Try
    End Sub

#End Region

#Region "Destructor"

    Public Sub Dispose()

        Try

            If mobj_SqlConnection IsNot Nothing Then
                ' A State of 0 is ConnectionState.Closed, so only an open or busy connection is
                ' closed before it is disposed.
                If mobj_SqlConnection.State <> 0 Then
                    mobj_SqlConnection.Close()
                End If
                mobj_SqlConnection.Dispose()
            End If

            If mobj_SqlCommand IsNot Nothing Then
                mobj_SqlCommand.Dispose()
            End If

            If mobj_DataReader IsNot Nothing Then
                ' The reader is closed but not disposed; it is checked first so that a reader
                ' closed earlier through CloseDataReader is not closed twice.
                If Me.mobj_DataReader.IsClosed = False Then Me.mobj_DataReader.Close()
            End If

        Catch ex As Exception
            Throw New Exception("Error disposing data class." & vbCrLf & ex.Message)
        End Try
    End Sub

#End Region

#Region "Connection Handling"

    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return mobj_SqlConnection
        End Get
        Set(ByVal Value As SqlClient.SqlConnection)
            ' Replacing the connection does not update the shared command, which keeps the
            ' connection it was given in the constructor or by a transactional call.
            mobj_SqlConnection = Value
        End Set
    End Property

    Public Property Transaction() As SqlClient.SqlTransaction
        Get
            Return mobj_Transaction
        End Get
        Set(ByVal Value As SqlClient.SqlTransaction)
            mobj_Transaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Updates both the stored value and the shared command right away; adapters that
    ''' GetDataAdapter has already built keep the timeout they were created with.
    ''' </summary>
    Public Sub SetCommandTimeout(ByVal Timeout As Integer)
        Try
            Me.mint_CommandTimeout = Timeout
            Me.mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Validation"

    ''' <summary>
    ''' When False, GetDataAdapter, OpenDataReader and ExecuteScalarCommand send SQL without
    ''' checking it with IG_SQLValidator; the insert, update and delete methods never check their
    ''' SQL.
    ''' </summary>
    Public Property ValidateSQLExpression() As Boolean
        Get
            Return Me.mbol_ValidateSQLExpression
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_ValidateSQLExpression = Value
        End Set
    End Property

#End Region

#Region "GetDataAdapter"

    ''' <summary>
    ''' Builds an adapter for a select and stores it in mobj_DataAdapter, so each call replaces the
    ''' previous one. Without a transaction it uses this instance's connection, which Fill opens and
    ''' closes on its own. With a transaction it uses the supplied connection and transaction, which
    ''' the caller must keep open. CommandParameters must hold only SqlParameter objects.
    ''' </summary>
    Public Function GetDataAdapter(ByVal SelectCommand As String, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal CommandType As CommandType = CommandType.Text, Optional ByVal CommandParameters As ArrayList = Nothing) As SqlClient.SqlDataAdapter

        Dim obj_SQLValidator As IG_SQLValidator
        Dim obj_SqlParam As SqlClient.SqlParameter

        Try

            'Validate SQL Statement
            obj_SQLValidator = New IG_SQLValidator
            ' The check runs before the adapter is built, so rejected SQL leaves mobj_DataAdapter
            ' as it was.
            If Me.mbol_ValidateSQLExpression = True Then
                If obj_SQLValidator.IsValidSQL(SelectCommand) = False Then
                    Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & obj_SQLValidator.InvalidCharacter & " is invalid.")
                End If
            End If

            'Nobody needs to use TableDirect
            If CommandType = CommandType.TableDirect Then
                Throw New Exception("CommandType TableDirect not allowed.")
            End If

            'NOTE: You must explicitly set your own SelectCommand during the update process
            If TransactionObject IsNot Nothing Then
                mobj_DataAdapter = New SqlClient.SqlDataAdapter
                mobj_DataAdapter.SelectCommand = New SqlClient.SqlCommand(SelectCommand, TransactionConnection, TransactionObject)
            Else
                ' This constructor already sets CommandText; the next line assigns the same text
                ' again.
                mobj_DataAdapter = New SqlClient.SqlDataAdapter(SelectCommand, Me.mobj_SqlConnection)
                mobj_DataAdapter.SelectCommand.CommandText = SelectCommand
            End If

            'Set Parameters
            mobj_DataAdapter.SelectCommand.CommandTimeout = Me.mint_CommandTimeout
            ' Timeout and command type are applied after either branch, so both paths get the
            ' instance timeout; a stored procedure call passes CommandType.StoredProcedure and the
            ' procedure name as SelectCommand.
            mobj_DataAdapter.SelectCommand.CommandType = CommandType
            If CommandParameters IsNot Nothing Then
                ' Each item is cast to SqlParameter as the loop runs, so an item of any other type
                ' throws InvalidCastException and aborts the call.
                For Each obj_SqlParam In CommandParameters
                    mobj_DataAdapter.SelectCommand.Parameters.Add(obj_SqlParam)
                Next
            End If

        Catch ex As Exception
            Throw (ex)
        End Try

        Return mobj_DataAdapter

    End Function

#End Region

#Region "DB Connection Parsing"

    Public ReadOnly Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
    End Property

    Public ReadOnly Property ServerName() As String
        Get
            Return mstr_ServerName
        End Get
    End Property

    Public ReadOnly Property DatabaseName() As String
        Get
            Return mstr_DatabaseName
        End Get
    End Property

    Public ReadOnly Property Username() As String
        Get
            Return mstr_Username
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return mstr_Password
        End Get
    End Property

    ''' <summary>
    ''' Runs from the constructor but is public, so it can be called again; it only ever sets fields
    ''' and never clears them, so a key missing from the string leaves the earlier value in place.
    ''' </summary>
    Public Sub ParseConnectionString()

        Dim arr_ConnectionData() As String
        Dim str_Table As String
        Dim str_ConnectionParameter As String
        Dim li_ValueStart As Integer
        Dim str_ConnectionValue As String

        Try

            ' Example: "Data Source=srv;Initial Catalog=db;" splits into "Data Source=srv",
            ' "Initial Catalog=db" and a trailing "". For the first segment IndexOf("=") is 11, so
            ' Substring(12) gives "srv".
            arr_ConnectionData = mstr_ConnectionString.Split(CChar(";"))

            ' A segment with no "=" gives an index of -1, so Substring(0) returns the whole
            ' segment. The empty trailing segment matches no key and changes nothing.
            For Each str_Table In arr_ConnectionData

                'Get Start of Value
                li_ValueStart = str_Table.IndexOf("=")

                'Get Value
                str_ConnectionValue = str_Table.Substring(li_ValueStart + 1)

                ' Keys are matched by case-insensitive containment anywhere in the segment, so
                ' spacing variants such as "DataSource" or aliases such as "Server" are not picked
                ' up.
                If str_Table.ToUpper.IndexOf("DATA SOURCE") >= 0 Then
                    mstr_ServerName = str_ConnectionValue
                End If
                If str_Table.ToUpper.IndexOf("INITIAL CATALOG") >= 0 Then
                    mstr_DatabaseName = str_ConnectionValue
                End If
                If str_Table.ToUpper.IndexOf("USER ID") >= 0 Then
                    mstr_Username = str_ConnectionValue
                End If
                If str_Table.ToUpper.IndexOf("PASSWORD") >= 0 Then
                    mstr_Password = str_ConnectionValue
                End If
            Next

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

#End Region

#Region "DataReader "

    ''' <summary>
    ''' Exposes the reader most recently opened by OpenDataReader, or Nothing before the first call.
    ''' </summary>
    Public ReadOnly Property DataReader() As SqlClient.SqlDataReader
        Get
            Return mobj_DataReader
        End Get
    End Property

    ''' <summary>
    ''' Leaves the shared connection open so the caller can iterate the returned reader;
    ''' CloseDataReader must follow. A second call before then fails on Open, because the connection
    ''' is already open.
    ''' </summary>
    Public Function OpenDataReader(ByVal SelectCommand As String) As SqlClient.SqlDataReader
        Try
            Dim obj_SQLValidator As New IG_SQLValidator

            'Validate SQL Statement
            If Me.mbol_ValidateSQLExpression = True Then
                If obj_SQLValidator.IsValidSQL(SelectCommand) = False Then
                    Throw New Exception("The SQL contains one or more reserved keywords that are not allowed in this context.  Keyword/Character " & obj_SQLValidator.InvalidCharacter & " is invalid.")
                End If
            End If

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            ' The shared connection is used even if a transactional call has pointed the shared
            ' command at another connection.
            mobj_SqlConnection.Open()
            mobj_DataReader = mobj_SqlCommand.ExecuteReader()
        Catch ex As Exception
            ' On any failure, validation included, the connection is closed if it is not already
            ' Closed, then the original exception is rethrown.
            If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
            Throw (ex)
        End Try

        Return mobj_DataReader
    End Function

    ''' <summary>
    ''' Closes the reader before the connection; if OpenDataReader never ran, mobj_DataReader is
    ''' Nothing, and the catch closes the connection and rethrows.
    ''' </summary>
    Public Sub CloseDataReader()
        Try
            mobj_DataReader.Close()
            mobj_SqlConnection.Close()
        Catch ex As Exception
            If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
            Throw (ex)
        End Try
    End Sub


#End Region

#Region "Execute SELECT Scalar Command"

    ''' <summary>
    ''' Tells GetObjectDefaultValue which empty value to return when a scalar query yields no row or
    ''' NULL.
    ''' </summary>
    Public Enum ExpectedType
        StringType
        NumberType
        DateType
        BooleanType
        ImageType
    End Enum

    Public Function GetObjectDefaultValue(ByVal ExpectedType As ExpectedType) As Object
        Select Case ExpectedType
            Case ExpectedType.NumberType
                Return 0
            Case ExpectedType.DateType
                Return "1/1/1900"
            Case ExpectedType.BooleanType
                Return False
            Case ExpectedType.ImageType
                Return 0
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or the default for ExpectedType when there is no
    ''' row or the value is NULL. Without a transaction it opens and closes the shared connection
    ''' itself. With one, it runs on the supplied connection and transaction and leaves them open.
    ''' </summary>
    Public Function ExecuteScalarCommand(ByVal SelectCommand As String, ByVal ExpectedType As ExpectedType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Object

        Dim obj_ReturnObject As Object

        Try
            'Validate SQL Statement
            Dim obj_SQLValidator As New IG_SQLValidator
            ' A query that fails validation throws, so the default assigned just before the throw
            ' is never returned.
            If Me.mbol_ValidateSQLExpression = True Then
                If obj_SQLValidator.IsValidSQL(SelectCommand) = False Then
                    obj_ReturnObject = Me.GetObjectDefaultValue(ExpectedType)
                    Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & obj_SQLValidator.InvalidCharacter & " is invalid.")
                End If
            End If

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            ' These assignments stay on the shared command after the call returns, so later
            ' commands run against the transaction connection until something reassigns it.
            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If
            obj_ReturnObject = mobj_SqlCommand.ExecuteScalar()

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If

            'Set Defaults Based On Expected Type
            If obj_ReturnObject Is Nothing Then
                ' ExecuteScalar returns Nothing when the query yields no rows.
                obj_ReturnObject = Me.GetObjectDefaultValue(ExpectedType)
            End If
            ' Example: SELECT MAX(Amount) over no rows returns one row holding NULL, which arrives
            ' as DBNull.Value, so NumberType turns it into 0.
            If obj_ReturnObject Is DBNull.Value Then
                obj_ReturnObject = Me.GetObjectDefaultValue(ExpectedType)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return obj_ReturnObject

    End Function
#End Region

#Region "Asynchronous Read - GetDataTable"

    'Define the event handlers that are raised when the asynchronous operation completes
    Public Event Async_GetDataTableEnded()

    'Declare the BackgroundWorker to do the work.
    Private WithEvents mobj_AsyncGetDataTableBackgroundWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Copied in by Async_BeginGetDataTable and read by the worker; a second begin before the first
    ''' ends overwrites it.
    ''' </summary>
    Private mstr_AsyncGetDataTableSelectCommand As String = ""
    Private mobj_AsyncGetDataTableResult As DataTable = Nothing
    Private mbol_AsyncGetDataTableHasErrors As Boolean = False
    Private mobj_AsyncGetDataTableExpection As Exception = Nothing

    ''' <summary>
    ''' Holds the table from the most recent successful background fill; it is not cleared when a
    ''' later fill fails.
    ''' </summary>
    Public ReadOnly Property AsyncGetDataTableResult() As DataTable
        Get
            Return mobj_AsyncGetDataTableResult
        End Get
    End Property

    Public ReadOnly Property AsyncGetDataTableHasErrors() As Boolean
        Get
            Return mbol_AsyncGetDataTableHasErrors
        End Get
    End Property

    Public ReadOnly Property AsyncGetDataTableExpection() As Exception
        Get
            Return mobj_AsyncGetDataTableExpection
        End Get
    End Property

    ''' <summary>
    ''' Starts a fill on a background thread and returns at once. Completion is signalled by
    ''' Async_GetDataTableEnded, after which AsyncGetDataTableHasErrors, AsyncGetDataTableExpection
    ''' and AsyncGetDataTableResult hold the outcome.
    ''' </summary>
    Public Sub Async_BeginGetDataTable(ByVal SelectCommand As String)

        Try

            'Set Variables
            mstr_AsyncGetDataTableSelectCommand = SelectCommand

            'Begin Aysnc Execute
            mobj_AsyncGetDataTableBackgroundWorker = New System.ComponentModel.BackgroundWorker
            ' Assigning a new worker to the WithEvents field attaches the DoWork handler below, so
            ' every call gets a fresh worker with the handler attached.
            mobj_AsyncGetDataTableBackgroundWorker.RunWorkerAsync()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. Errors are stored rather than thrown, because an exception
    ''' here would otherwise surface only through the worker's completion arguments, which nothing
    ''' reads.
    ''' </summary>
    Private Sub Async_GetDataTableBackgroundWorkerDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mobj_AsyncGetDataTableBackgroundWorker.DoWork

        Dim obj_DataTable As DataTable
        Dim obj_Exception As Exception

        Try

            'Create And Fill Datatable
            obj_DataTable = New DataTable
            ' Uses GetDataAdapter with no transaction, so the SQL is validated and Fill opens and
            ' closes the shared connection around the read.
            GetDataAdapter(mstr_AsyncGetDataTableSelectCommand).Fill(obj_DataTable)
            mobj_AsyncGetDataTableResult = obj_DataTable
            mbol_AsyncGetDataTableHasErrors = False

        Catch ex As Exception
            mbol_AsyncGetDataTableHasErrors = True
            mobj_AsyncGetDataTableExpection = ex
        End Try

        'Raise Event To Begin Processing
        RaiseEvent Async_GetDataTableEnded()

    End Sub

#End Region

#Region "Asynchronous Read - ExecuteScalarCommand"

    'Define the event handlers that are raised when the asynchronous operation completes
    Public Event Async_ExecuteScalarCommandEnded()

    'Declare the BackgroundWorker to do the work.
    Private WithEvents mobj_AsyncExecuteScalarCommandBackgroundWorker As System.ComponentModel.BackgroundWorker
    Private mstr_AsyncExecuteScalarCommandSelectCommand As String = ""
    ''' <summary>
    ''' Copied in by Async_BeginExecuteScalarCommand so the worker can pass it to
    ''' ExecuteScalarCommand.
    ''' </summary>
    Private mobj_AsyncExecuteScalarCommandExpectedType As ExpectedType = ExpectedType.StringType
    Private mobj_AsyncExecuteScalarCommandResult As Object = Nothing
    Private mbol_AsyncExecuteScalarCommandHasErrors As Boolean = False
    Private mbol_AsyncExecuteScalarCommandExpection As Exception = Nothing

    Public ReadOnly Property AsyncExecuteScalarCommandResult() As Object
        Get
            Return mobj_AsyncExecuteScalarCommandResult
        End Get
    End Property

    Public ReadOnly Property AsyncExecuteScalarCommandHasErrors() As Boolean
        Get
            Return mbol_AsyncExecuteScalarCommandHasErrors
        End Get
    End Property

    Public ReadOnly Property AsyncExecuteScalarCommandExpection() As Exception
        Get
            Return mbol_AsyncExecuteScalarCommandExpection
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as Async_BeginGetDataTable: store the inputs, start a fresh worker, then wait
    ''' for Async_ExecuteScalarCommandEnded and read the result, error flag and exception
    ''' properties.
    ''' </summary>
    Public Sub Async_BeginExecuteScalarCommand(ByVal SelectCommand As String, ByVal ExpectedType As ExpectedType)

        Try

            'Set Variables
            mstr_AsyncExecuteScalarCommandSelectCommand = SelectCommand
            mobj_AsyncExecuteScalarCommandExpectedType = ExpectedType

            'Begin Aysnc Execute
            mobj_AsyncExecuteScalarCommandBackgroundWorker = New System.ComponentModel.BackgroundWorker()
            mobj_AsyncExecuteScalarCommandBackgroundWorker.RunWorkerAsync()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub Async_ExecuteScalarBackgroundWorkerDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mobj_AsyncExecuteScalarCommandBackgroundWorker.DoWork

        Dim obj_Exception As Exception

        Try

            'Execute And sets The Result Variable
            mobj_AsyncExecuteScalarCommandResult = ExecuteScalarCommand(mstr_AsyncExecuteScalarCommandSelectCommand, mobj_AsyncExecuteScalarCommandExpectedType)
            ' Reached only when ExecuteScalarCommand returns, so the result already has NULL or no
            ' row replaced by the default for the expected type.
            mbol_AsyncExecuteScalarCommandHasErrors = False

        Catch ex As Exception
            mbol_AsyncExecuteScalarCommandHasErrors = True
            mbol_AsyncExecuteScalarCommandExpection = ex
        End Try

        'Raise Event To Begin Processing
        RaiseEvent Async_ExecuteScalarCommandEnded()

    End Sub

#End Region

#Region "Execute INSERT Command"

    ''' <summary>
    ''' Parameters accumulate on the shared command and are sent with every later Execute call until
    ''' they are removed; add each name once before setting its value.
    ''' </summary>
    Public Sub AddParameterToSQLCommand(ByVal ParameterName As String, ByVal ParameterType As System.Data.SqlDbType)
        Try
            mobj_SqlCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter(ParameterName, ParameterType))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetSQLCommandParameterValue(ByVal ParameterName As String, ByVal Value As Object)
        Try
            ' Looks the parameter up by name; a name that was never added makes the collection
            ' indexer throw, and that exception is rethrown.
            mobj_SqlCommand.Parameters(ParameterName).Value = Value
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function ExecuteInsertCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer

        Dim int_NewPrimaryKey As Integer = 0
        Dim obj_Temp As Object

        Try
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If
            mobj_SqlCommand.ExecuteNonQuery()

            'Get Identity
            mobj_SqlCommand.CommandText = "Select @@Identity"
            obj_Temp = mobj_SqlCommand.ExecuteScalar()
            If TypeOf obj_Temp Is DBNull Then
                int_NewPrimaryKey = 0
            Else
                ' @@IDENTITY comes back as a numeric value; CInt converts it and throws
                ' OverflowException for values outside the Integer range.
                int_NewPrimaryKey = CInt(obj_Temp)
            End If

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If

        Catch ex As Exception
            ' A caller's transaction connection is left open on failure so the caller can still
            ' roll back; only the connection this method opened is closed.
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return int_NewPrimaryKey

    End Function

#End Region

#Region "Execute DELETE Command"

    ''' <summary>
    ''' Returns ExecuteNonQuery's row count, so 0 means no rows matched. The open, close and
    ''' transaction rules are the same as in ExecuteInsertCommand.
    ''' </summary>
    Public Function ExecuteDeleteCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer

        Dim int_RecordsAffected As Integer = 0

        Try
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If
            int_RecordsAffected = mobj_SqlCommand.ExecuteNonQuery()
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return int_RecordsAffected

    End Function

#End Region

#Region "Execute UPDATE Command"

    ''' <summary>
    ''' Identical in flow to ExecuteDeleteCommand; returns the number of rows affected.
    ''' </summary>
    Public Function ExecuteUpdateCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer

        Dim int_RecordsAffected As Integer = 0

        Try
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If
            int_RecordsAffected = mobj_SqlCommand.ExecuteNonQuery

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If

        Catch ex As Exception
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return int_RecordsAffected

    End Function

    ''' <summary>
    ''' Requires a connection and transaction that are already open and never opens or closes
    ''' anything itself, so the caller owns the connection's lifetime.
    ''' </summary>
    Public Function ExecuteUpdateCommand_Transaction(ByVal Command As String, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Integer

        Dim int_RecordsAffected As Integer = 0

        Try
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = Me.mint_CommandTimeout
            mobj_SqlCommand.Transaction = TransactionObject
            mobj_SqlCommand.Connection = TransactionConnection
            int_RecordsAffected = mobj_SqlCommand.ExecuteNonQuery
        Catch ex As Exception
            Throw ex
        End Try

        Return int_RecordsAffected

    End Function


#End Region

#Region "Transaction Handling"

    ''' <summary>
    ''' Opens the shared connection and leaves it open for the whole transaction; pass Connection
    ''' and Transaction to the Execute methods, then call CommitTransaction. The default isolation
    ''' level allows dirty reads. A failure closes the connection without rethrowing, and
    ''' mobj_Transaction keeps its earlier value.
    ''' </summary>
    Public Sub BeginTransaction(Optional ByVal IsolationLevel As IsolationLevel = Data.IsolationLevel.ReadUncommitted)

        Try
            mobj_SqlConnection.Open()
            mobj_Transaction = mobj_SqlConnection.BeginTransaction(IsolationLevel)
        Catch ex As Exception
            If mobj_SqlConnection.State <> 0 Then mobj_SqlConnection.Close()
        End Try

    End Sub

    Public Sub CommitTransaction()

        Try
            'Commit Transaction
            mobj_Transaction.Commit()
        Catch ex As Exception
            ' A failed commit is rolled back and not rethrown, so callers cannot tell from this
            ' method whether the commit succeeded.
            RollBackTransaction(mobj_Transaction, ex)
        Finally
            ' The Finally block closes the connection whether the commit succeeded or was rolled
            ' back, ending the connection BeginTransaction opened.
            If mobj_SqlConnection.State <> 0 Then
                mobj_SqlConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it can roll back any transaction without an instance. Rollback errors are
    ''' swallowed, so a transaction that has already ended or whose connection has dropped does not
    ''' raise a second exception.
    ''' </summary>
    Public Shared Sub RollBackTransaction(ByVal Tran As SqlClient.SqlTransaction, ByVal ExceptionThrown As System.Exception)

        'Purpose:  To rollback the transaction.  A detailed message identifying the type of exception is generated.

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Working Variables
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim str_Temp As String           'Temporary work string
        Dim str_LogMessage As String = "The database transaction has been rolled back due to an error."

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Dimension The Log Message
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        str_Temp = ""

        ' Matches the exact runtime type name, so a subclass of either exception type falls
        ' through to Case Else.
        Select Case ExceptionThrown.GetType.ToString
            Case "System.Data.DBConcurrencyException"
                str_Temp += vbCrLf & "A database concurrency error has occurred." & _
                    "  One of the records you are updating has been changed in the database since" & _
                    " the last time you retrieved it.  This could have been done by another user" & _
                    " or one of the system's offline updating functions."
                str_Temp += vbCrLf & vbCrLf & DirectCast(ExceptionThrown, DBConcurrencyException).Message
            Case "System.Net.WebException"
                str_Temp += vbCrLf & "A web request exception has occurred.  This error is a possible" & _
                    " indication of a problem with your network's ability to communicate with a web service" & _
                    " (sometimes this is related to a proxy server).  If you see this message frequently, notfy your" & _
                    " network administrator."
                str_Temp += vbCrLf & vbCrLf & DirectCast(ExceptionThrown, System.Net.WebException).Message
            Case Else
                str_Temp += vbCrLf & ExceptionThrown.Message
        End Select

        str_LogMessage += vbCrLf & str_Temp

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Execute Rollback
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Not Tran Is Nothing Then
            Try
                Tran.Rollback()
            Catch
                'Do Nothing.  Just Eat Error.
            End Try
        End If

    End Sub

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Produces a readable copy of a parameterized command by replacing each parameter name in
    ''' CommandText with its value as SQL literal text. Text and date types are quoted, with
    ''' embedded quotes doubled, while numbers are inserted as-is. A parameter type outside the
    ''' listed ones throws.
    ''' </summary>
    Public Function ConvertDataAdapterUpdateCommandToRawText(ByVal SQLCOmmand As SqlClient.SqlCommand) As String

        Dim str_Return As String = ""

        Dim obj_Param As System.Data.SqlClient.SqlParameter
        Dim str_ParameterName As String
        Dim str_NewValue As String
        Dim str_DefaultValue As String

        Try

            str_Return = SQLCOmmand.CommandText

            For Each obj_Param In SQLCOmmand.Parameters
                str_ParameterName = obj_Param.ParameterName
                str_NewValue = "'"
                str_DefaultValue = ""

                'Find The Default Value
                Select Case obj_Param.SqlDbType
                    ' Picks the literal that is used when a parameter's Value is Nothing; Nothing
                    ' is different from DBNull.Value, which goes down the other branch.
                    Case SqlDbType.Bit, SqlDbType.Decimal, SqlDbType.Float, SqlDbType.Image, SqlDbType.Int, SqlDbType.Money, SqlDbType.SmallInt, SqlDbType.SmallMoney, SqlDbType.TinyInt
                        str_DefaultValue = "0"
                    Case SqlDbType.Char, SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, SqlDbType.Text, SqlDbType.VarChar
                        str_DefaultValue = "''"
                    Case SqlDbType.DateTime, SqlDbType.SmallDateTime
                        str_DefaultValue = "1/1/1900'"
                    Case Else
                        Throw New Exception("The sqldb type for this parameter is not specified in the case statement.")
                End Select

                'Fix the Parameter Value
                If obj_Param.Value IsNot Nothing Then
                    Select Case obj_Param.SqlDbType
                        Case SqlDbType.Char, SqlDbType.DateTime, SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, SqlDbType.SmallDateTime, SqlDbType.Text, SqlDbType.VarChar
                            ' Example: an NVarChar value it's becomes 'it''s', so the doubled
                            ' quote stays valid inside a SQL string literal.
                            str_NewValue = "'" & obj_Param.Value.ToString.Replace("'", "''") & "'"
                        Case Else
                            str_NewValue = obj_Param.Value.ToString
                    End Select
                Else
                    str_NewValue = str_DefaultValue
                End If


                'Replace
                str_Return = str_Return.Replace(obj_Param.ParameterName, str_NewValue)
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return str_Return

    End Function

    ''' <summary>
    ''' Strips every leading and trailing single quote, not just one. Example: "''abc'" becomes
    ''' "abc", and "'" becomes "". An empty string ends both loops at once.
    ''' </summary>
    Public Function RemoveLeadingAndTrailingSingleQuotes(ByVal Text As String) As String

        Dim str_NewText As String = Text

        Try

            While Left(str_NewText, 1) = "'"
                str_NewText = Mid(str_NewText, 2)
            End While

            While Right(str_NewText, 1) = "'"
                str_NewText = Mid(str_NewText, 1, str_NewText.Length - 1)
            End While

        Catch ex As Exception
            'Ignore Errors
        End Try

        Return str_NewText

    End Function

    ''' <summary>
    ''' Reverses SQL string quoting. Example: "'it''s'" has its outer quotes stripped to "it''s",
    ''' and the doubled quote is collapsed to give "it's".
    ''' </summary>
    Public Function ConvertSQLReadyTextToStandard(ByVal Text As String) As String

        Dim str_ReturnValue As String = ""

        Try

            str_ReturnValue = RemoveLeadingAndTrailingSingleQuotes(Text)

            str_ReturnValue = str_ReturnValue.Replace("''", "'")

        Catch ex As Exception
            'ignore errors
        End Try

        Return str_ReturnValue

    End Function

    ''' <summary>
    ''' Joins items with commas and no spaces. Example: {1, 2, 3} gives "1,2,3". An empty first item
    ''' leaves the builder empty, so the next item is appended without a leading comma.
    ''' </summary>
    Public Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList) As String

        Dim obj_String As New System.Text.StringBuilder
        Dim obj_Item As Object

        Try
            For Each obj_Item In ArraylistObject
                If obj_String.Length = 0 Then
                    obj_String.Append(obj_Item.ToString)
                Else
                    obj_String.Append("," & obj_Item.ToString)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return obj_String.ToString

    End Function

    ''' <summary>
    ''' Splits on commas. String values are trimmed; integer values go through CInt, which throws on
    ''' an empty or non-numeric piece, for example the single "" that an empty input string
    ''' produces.
    ''' </summary>
    Public Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String, Optional ByVal ValuesAreIntegers As Boolean = False) As ArrayList

        Dim obj_ArrayList As New ArrayList
        Dim str_Work As String
        Dim i As Integer
        Dim arr_Temp() As String

        Try

            arr_Temp = CommaSeperatedString.Split(",".ToCharArray)

            For Each str_Work In arr_Temp
                If ValuesAreIntegers = True Then
                    obj_ArrayList.Add(CInt(str_Work))
                Else
                    obj_ArrayList.Add(str_Work.Trim)
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return obj_ArrayList

    End Function

    ''' <summary>
    ''' Replaces every ampersand with the word "and"; example: "A &amp; B" becomes "A and B". A
    ''' Nothing argument throws and is rethrown.
    ''' </summary>
    Public Function ReplaceSpecialCharacters(ByVal StrText As String) As String
        Dim str As String = ""
        Dim ch As Char

        Try
            str = StrText.Replace("&", "and")

        Catch ex As Exception
            Throw ex
        End Try

        Return str
    End Function

    ''' <summary>
    ''' Returns the quote character needed around a literal of the given type when SQL is built as
    ''' text. Example: NVarChar gives "'" and Int gives "". The result is meant to go on both sides
    ''' of the value.
    ''' </summary>
    Public Shared Function GetSQLCharacterWrap(ByVal DataType As SqlDbType) As String

        Dim str_Return As String = ""

        Try
            Select Case DataType
                Case SqlDbType.DateTime, SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, SqlDbType.SmallDateTime, SqlDbType.Text, SqlDbType.VarChar, SqlDbType.DateTime2
                    str_Return = "'"
                Case Else
                    str_Return = ""
            End Select
        Catch ex As Exception
            Throw ex
        End Try

        Return str_Return

    End Function
#End Region



End Class
