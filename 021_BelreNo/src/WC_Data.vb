' Wraps one SQL Server connection and one reusable command, and offers read helpers (adapters,
' readers, scalars) and write helpers (insert, update, delete, plus async variants) that
' reconfigure those shared objects on each call. Reads first switch to the application's read-only
' login when one is configured. Writes switch back to the application's full connection string.
' Transactions come either from BeginTransaction through the Transaction property, or from a
' connection and transaction passed into a call. A method opens and closes the connection itself
' only when no transaction is involved. Shared helpers format values as SQL literals, replace
' DBNull with type defaults and list field-level changes in a DataTable. A reader from
' OpenDataReader keeps the shared connection open until CloseDataReader is called.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Net
Imports System.Threading
Imports System.Web
Imports WelviNo

<WelviNo.WC_APIAccessAttribute(WelviNo.WC_APIAccessAttribute.AccessTypeEnum.InternalAccess)>
Public Class WC_Data
    ''' <summary>
    ''' Current connection string. UseReadOnlyCredentialsIfAvailable and UseFullRightsCredentials
    ''' can replace it, so after a read or write it may differ from the string the constructor
    ''' received.
    ''' </summary>
    Private mstr_ConnectionString As String
    Private mobj_SqlConnection As SqlConnection
    Private mstr_DatabaseName As String
    Private mstr_ServerName As String
    Private mstr_Username As String
    Private mstr_Password As String
    ''' <summary>
    ''' Reused by OpenDataReader, ExecuteScalarCommand, the write methods and the async writes. Each
    ''' call overwrites CommandText and the timeout, but parameters and any transaction assigned
    ''' earlier stay on the command.
    ''' </summary>
    Private mobj_SqlCommand As SqlCommand
    Private mobj_DataReader As SqlDataReader
    Private mobj_DataAdapter As SqlDataAdapter
    Private mobj_Transaction As SqlTransaction
    ''' <summary>
    ''' Timeout in seconds. It is copied onto the shared command and onto every select command that
    ''' the adapter methods build.
    ''' </summary>
    Private mint_CommandTimeout As Integer = 30
    ''' <summary>
    ''' When True, the read methods pass their SQL to WC_SQL.IsValidSQL and throw if it fails. The
    ''' write methods never run this check.
    ''' </summary>
    Private mbol_ValidateSQLExpression As Boolean = True
    Private mbol_UseReadOnlyCredentialsWhenPossible As Boolean = True
    ''' <summary>
    ''' False only when the constructor received an explicit connection string. Both
    ''' credential-switch methods do nothing in that case.
    ''' </summary>
    Private mbol_UsingApplicationConnectionString As Boolean = True

    ''' <summary>
    ''' Holds the adapter most recently returned by GetDataAdapter_CacheEnabled. Each call replaces
    ''' it.
    ''' </summary>
    Private mobj_DataAdapter_CacheEnabled As WC_DataAdapter

    ''' <summary>
    ''' These fields carry the table, SQL and dispose flag from FillDataTableAsync to the worker
    ''' thread, because a ThreadStart delegate takes no arguments.
    ''' </summary>
    Private mstr_FillDataTableAync_SQL As String = ""
    Private mobj_FillDataTableAync_DataTable As DataTable = Nothing
    Private mbol_FillDataTableAync_DisposeOnCompletion As Boolean = True
    ''' <summary>
    ''' True from just before the worker thread starts until the worker's Finally block runs. While
    ''' it is True, Dispose skips all cleanup.
    ''' </summary>
    Private mbol_FillDataTableAsync_InProcess As Boolean = False

    ''' <summary>
    ''' Holds the IAsyncResult from BeginExecuteNonQuery. The row count beside it is written by the
    ''' callback, so it holds a real value only after the callback has run.
    ''' </summary>
    Private mobj_ExecuteInsertCommand_AsyncResut As IAsyncResult
    Private mint_ExecuteInsertCommand_AsyncRowsEffected As Integer = 0

    Private mobj_ExecuteUpdateCommand_AsyncResut As IAsyncResult
    Private mint_ExecuteUpdateCommand_AsyncRowsEffected As Integer = 0

    ''' <summary>
    ''' A blank argument, or Nothing (which VB compares equal to ""), selects the application's
    ''' connection string and leaves the credential switching enabled.
    ''' </summary>
    Public Sub New(Optional ByVal ConnectionString As String = "")
        Try
            If ConnectionString <> "" Then
                mstr_ConnectionString = ConnectionString
                mbol_UsingApplicationConnectionString = False
            Else
                mstr_ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            End If

            ' The shared command is bound to this connection once, here. Later calls change the
            ' command's connection only on the transaction paths.
            mobj_SqlConnection = New SqlConnection(mstr_ConnectionString)
            mobj_SqlCommand = New SqlCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            mobj_SqlCommand.Connection = mobj_SqlConnection

            ' Parsing runs after the string is chosen so that ServerName and DatabaseName are
            ' filled. UseReadOnlyCredentialsIfAvailable rebuilds its connection string from those
            ' two values.
            ParseConnectionString()
        Catch ex As Exception
            ' The new exception keeps only the inner exception's message text.
            Throw New Exception("Error initializing data class." + vbCrLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the field as well as the shared command, so adapters built later also pick up the
    ''' new value.
    ''' </summary>
    Public Sub SetCommandTimeout(Timeout As Integer)
        Try
            mint_CommandTimeout = Timeout
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the connection, disposes the shared command, and closes any reader left
    ''' open. All of this is skipped while an async fill is running, so the worker thread keeps its
    ''' connection.
    ''' </summary>
    Public Sub Dispose()
        Try
            If Not mbol_FillDataTableAsync_InProcess Then
                If mobj_SqlConnection IsNot Nothing Then
                    If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
                    mobj_SqlConnection.Dispose()
                End If

                If mobj_SqlCommand IsNot Nothing Then
                    mobj_SqlCommand.Dispose()
                End If

                If mobj_DataReader IsNot Nothing Then
                    If Not mobj_DataReader.IsClosed Then mobj_DataReader.Close()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Error disposing data class." + vbCrLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replacing the connection here does not rebind the shared command. That command still points
    ''' at the connection assigned in the constructor.
    ''' </summary>
    Public Property Connection As SqlConnection
        Get
            Return mobj_SqlConnection
        End Get
        Set(value As SqlConnection)
            mobj_SqlConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Read by OpenDataReader and ExecuteScalarCommand. BeginTransaction sets it. The write methods
    ''' ignore it and use only their own transaction arguments.
    ''' </summary>
    Public Property Transaction As SqlTransaction
        Get
            Return mobj_Transaction
        End Get
        Set(value As SqlTransaction)
            mobj_Transaction = value
        End Set
    End Property

    Public Property ValidateSQLExpression As Boolean
        Get
            Return mbol_ValidateSQLExpression
        End Get
        Set(value As Boolean)
            mbol_ValidateSQLExpression = value
        End Set
    End Property

    Public Property UseReadOnlyCredentialsWhenPossible As Boolean
        Get
            Return mbol_UseReadOnlyCredentialsWhenPossible
        End Get
        Set(value As Boolean)
            mbol_UseReadOnlyCredentialsWhenPossible = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new SqlDataAdapter for a select statement, stores it in mobj_DataAdapter and
    ''' returns it. The caller then runs Fill, which opens and closes a closed connection by itself.
    ''' </summary>
    Public Function GetDataAdapter(ByVal SelectCommand As String, Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal CommandType As CommandType = System.Data.CommandType.Text, Optional ByVal CommandParameters As List(Of SqlParameter) = Nothing) As SqlDataAdapter
        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression Then
                If Not objSQL.IsValidSQL(SelectCommand) Then Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
            End If

            ' The switch happens before the adapter is built, so a non-transaction adapter runs
            ' under the read-only login when one is configured.
            UseReadOnlyCredentialsIfAvailable()

            'You can not use table direct because you can not control the column state item for inserts and updates in this state.
            If CommandType = CommandType.TableDirect Then Throw New Exception("CommandType TableDirect not allowed.")

            ' With a transaction, the select command runs on the caller's connection and
            ' transaction, and this instance's connection is not used.
            If TransactionObject IsNot Nothing Then
                mobj_DataAdapter = New SqlDataAdapter()
                mobj_DataAdapter.SelectCommand = New SqlCommand(SelectCommand, TransactionConnection, TransactionObject)
            Else
                mobj_DataAdapter = New SqlDataAdapter(SelectCommand, mobj_SqlConnection)
                mobj_DataAdapter.SelectCommand.CommandText = SelectCommand
            End If

            mobj_DataAdapter.SelectCommand.CommandTimeout = mint_CommandTimeout
            mobj_DataAdapter.SelectCommand.CommandType = CommandType

            ' Parameters go onto the adapter's own new select command. An SqlParameter can belong
            ' to only one collection, so the same parameter objects cannot be passed to a second
            ' call.
            If CommandParameters IsNot Nothing Then
                For Each CommandParameter As SqlParameter In CommandParameters
                    mobj_DataAdapter.SelectCommand.Parameters.Add(CommandParameter)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return mobj_DataAdapter
    End Function

    ''' <summary>
    ''' Same steps as GetDataAdapter, but it builds a WC_DataAdapter and keeps it in
    ''' mobj_DataAdapter_CacheEnabled.
    ''' </summary>
    Public Function GetDataAdapter_CacheEnabled(ByVal SelectCommand As String, Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal CommandType As CommandType = System.Data.CommandType.Text, Optional ByVal CommandParameters As List(Of SqlParameter) = Nothing) As WC_DataAdapter
        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression Then
                If Not objSQL.IsValidSQL(SelectCommand) Then Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
            End If

            UseReadOnlyCredentialsIfAvailable()

            'You can not use table direct because you can not control the column state item for inserts and updates in this state.
            If CommandType = CommandType.TableDirect Then Throw New Exception("CommandType TableDirect not allowed.")

            If TransactionObject IsNot Nothing Then
                mobj_DataAdapter_CacheEnabled = New WC_DataAdapter
                mobj_DataAdapter_CacheEnabled.SelectCommand = New SqlCommand(SelectCommand, TransactionConnection, TransactionObject)
            Else
                mobj_DataAdapter_CacheEnabled = New WC_DataAdapter(SelectCommand, mobj_SqlConnection)
                mobj_DataAdapter_CacheEnabled.SelectCommand.CommandText = SelectCommand
            End If

            mobj_DataAdapter_CacheEnabled.SelectCommand.CommandTimeout = mint_CommandTimeout
            mobj_DataAdapter_CacheEnabled.SelectCommand.CommandType = CommandType

            If CommandParameters IsNot Nothing Then
                For Each CommandParameter As SqlParameter In CommandParameters
                    mobj_DataAdapter_CacheEnabled.SelectCommand.Parameters.Add(CommandParameter)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return mobj_DataAdapter_CacheEnabled
    End Function

    Public ReadOnly Property ConnectionString As String
        Get
            Return mstr_ConnectionString
        End Get
    End Property

    Public ReadOnly Property ServerName As String
        Get
            Return mstr_ServerName
        End Get
    End Property

    Public ReadOnly Property DatabaseName As String
        Get
            Return mstr_DatabaseName
        End Get
    End Property

    Public ReadOnly Property Username As String
        Get
            Return mstr_Username
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            Return mstr_Password
        End Get
    End Property

    ''' <summary>
    ''' Splits the string on semicolons and stores the text after the first "=" of each segment. For
    ''' example, "Data Source=srv;Initial Catalog=db;User ID=app" gives ServerName "srv",
    ''' DatabaseName "db" and Username "app".
    ''' </summary>
    Public Sub ParseConnectionString()
        Try
            Dim ConnectionValues As String() = mstr_ConnectionString.Split(CChar(";"))
            Dim Value As String
            For Each ConnectionValue As String In ConnectionValues
                ' A segment with no "=" gives an index of -1, so Substring(0) keeps the whole
                ' segment as its value. An empty trailing segment matches no key.
                Dim intEqualLocation As Integer = ConnectionValue.IndexOf("=")
                Value = ConnectionValue.Substring(intEqualLocation + 1)

                ' Keys are matched as case-insensitive substrings, and values are not trimmed.
                ' "Data Source = srv" therefore yields " srv" with a leading space.
                If ConnectionValue.ToUpper.IndexOf("DATA SOURCE") >= 0 Then mstr_ServerName = Value
                If ConnectionValue.ToUpper.IndexOf("INITIAL CATALOG") >= 0 Then mstr_DatabaseName = Value
                If ConnectionValue.ToUpper.IndexOf("USER ID") >= 0 Then mstr_Username = Value
                If ConnectionValue.ToUpper.IndexOf("PASSWORD") >= 0 Then mstr_Password = Value
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the instance uses the application's connection string and
    ''' UseReadOnlyCredentialsWhenPossible is True. The read-only username and password must both be
    ''' non-Nothing and non-blank.
    ''' </summary>
    Public Sub UseReadOnlyCredentialsIfAvailable()
        Try
            If mbol_UsingApplicationConnectionString AndAlso mbol_UseReadOnlyCredentialsWhenPossible Then
                If (WC_ApplicationManager.ApplicationInstance.ROSqlUsername IsNot Nothing And WC_ApplicationManager.ApplicationInstance.ROSqlPassword IsNot Nothing) AndAlso (WC_ApplicationManager.ApplicationInstance.ROSqlUsername.Trim <> "" And WC_ApplicationManager.ApplicationInstance.ROSqlPassword.Trim <> "") Then
                    Dim strUsername As String = WC_ApplicationManager.ApplicationInstance.ROSqlUsername
                    Dim strPassword As String = WC_ApplicationManager.ApplicationInstance.ROSqlPassword

                    ' The rebuilt string holds only these four keywords, so any other setting in
                    ' the original application string is absent while read-only credentials are in
                    ' use.
                    Dim strConnectionString As String = "Data Source=" & mstr_ServerName & ";Initial Catalog=" & mstr_DatabaseName & ";User ID=" & strUsername & ";Password=" & strPassword
                    ' The string is assigned only when it differs, because SqlConnection refuses a
                    ' ConnectionString change while the connection is open. Repeated reads on an
                    ' open connection therefore pass through without error.
                    If mstr_ConnectionString <> strConnectionString Then
                        mstr_ConnectionString = strConnectionString
                        mobj_SqlConnection.ConnectionString = mstr_ConnectionString
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Restores the application's connection string before each write. The comparison is trimmed
    ''' and case-insensitive, and an instance built with an explicit string is left unchanged.
    ''' </summary>
    Public Sub UseFullRightsCredentials()
        Try
            If Me.mbol_UsingApplicationConnectionString Then
                If mstr_ConnectionString.ToLower.Trim <> WC_ApplicationManager.ApplicationInstance.ConnectionString.ToLower.Trim Then
                    mstr_ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
                    mobj_SqlConnection.ConnectionString = mstr_ConnectionString
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public ReadOnly Property DataReader() As SqlDataReader
        Get
            Return mobj_DataReader
        End Get
    End Property

    ''' <summary>
    ''' Runs a select on the shared command and returns a reader that stays open together with its
    ''' connection. Callers must finish with CloseDataReader.
    ''' </summary>
    Public Function OpenDataReader(ByVal SelectCommand As String, Optional ByVal CommandType As CommandType = System.Data.CommandType.Text, Optional ByVal CommandParameters As List(Of SqlParameter) = Nothing) As SqlDataReader
        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression Then
                If Not objSQL.IsValidSQL(SelectCommand) Then Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
            End If

            UseReadOnlyCredentialsIfAvailable()

            'You can not use table direct because you can not control the column state item for inserts and updates in this state.
            If CommandType = CommandType.TableDirect Then Throw New Exception("CommandType TableDirect not allowed.")

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            mobj_SqlCommand.CommandType = CommandType

            ' The shared command's parameter collection is not cleared here, so parameters from
            ' earlier calls stay on it alongside these.
            If CommandParameters IsNot Nothing Then
                For Each CommandParameter As SqlParameter In CommandParameters
                    mobj_SqlCommand.Parameters.Add(CommandParameter)
                Next
            End If

            ' When the Transaction property is set, the reader runs on that transaction's
            ' connection. Otherwise the shared connection is opened only if it is not already
            ' open.
            If Transaction IsNot Nothing Then
                mobj_SqlCommand.Connection = Transaction.Connection
                mobj_SqlCommand.Transaction = Transaction
            Else
                If mobj_SqlConnection.State <> ConnectionState.Open Then mobj_SqlConnection.Open()
            End If

            ' The reader is also kept in the field behind the DataReader property, so
            ' CloseDataReader can close it later.
            mobj_DataReader = mobj_SqlCommand.ExecuteReader
        Catch ex As Exception
            ' Errors from the close attempt are discarded so that the original exception is the
            ' one rethrown.
            Try
                If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            Catch

            End Try

            Throw ex
        End Try

        Return mobj_DataReader
    End Function

    ''' <summary>
    ''' If no reader was opened, the call on Nothing throws. The Catch block then closes the
    ''' connection and rethrows.
    ''' </summary>
    Public Sub CloseDataReader()
        Try
            mobj_DataReader.Close()
            mobj_SqlConnection.Close()
        Catch ex As Exception
            If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Default used in place of Nothing or DBNull. For DateType it returns a String, not a Date,
    ''' and for ImageType it returns a single zero Byte rather than an array.
    ''' </summary>
    Public Function GetObjectDefaultValue(ByVal ExpectedType As ExpectedType) As Object
        Select Case ExpectedType
            Case ExpectedType.NumberType
                Return 0
            Case ExpectedType.DateType
                Return "1/1/1900"
            Case ExpectedType.BooleanType
                Return False
            Case ExpectedType.ImageType
                Dim bytDefault As Byte
                Return bytDefault
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or the ExpectedType default when the result is
    ''' empty or NULL. The read-only switch and the open/close happen only when no transaction is in
    ''' play.
    ''' </summary>
    Public Function ExecuteScalarCommand(ByVal SelectCommand As String, ByVal ExpectedType As ExpectedType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Object
        Dim Obj As Object

        Try
            Dim ObjSQL As New WC_SQL
            If mbol_ValidateSQLExpression Then
                If Not ObjSQL.IsValidSQL(SelectCommand) Then Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & ObjSQL.InvalidCharacter & " is invalid.")
            End If

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            ' The Transaction property is applied first, and a passed TransactionConnection then
            ' overrides it. Because the command is shared, a transaction set by an earlier call is
            ' still on it here.
            If Transaction IsNot Nothing Then
                mobj_SqlCommand.Connection = Transaction.Connection
                mobj_SqlCommand.Transaction = Transaction
            End If

            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If

            ' Without a transaction the connection is opened unconditionally, so it must be closed
            ' on entry, for example with no reader from OpenDataReader still open.
            If mobj_SqlCommand.Transaction Is Nothing Then
                UseReadOnlyCredentialsIfAvailable()
                mobj_SqlConnection.Open()
            End If

            Obj = mobj_SqlCommand.ExecuteScalar

            If mobj_SqlCommand.Transaction Is Nothing Then
                mobj_SqlConnection.Close()
            End If

            ' ExecuteScalar gives Nothing when there are no rows and DBNull for a NULL value. For
            ' example, "SELECT MAX(Id)" over an empty table returns DBNull, which becomes 0 for
            ' NumberType.
            If Obj Is Nothing Or TypeOf Obj Is DBNull Then
                Obj = GetObjectDefaultValue(ExpectedType)
            End If
        Catch ex As Exception
            ' The connection is closed only when the caller did not supply its own.
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return Obj
    End Function

    ''' <summary>
    ''' Adds a typed parameter to the shared command. It remains there for every later call on this
    ''' instance that uses that command, reads included.
    ''' </summary>
    Public Sub AddParameterToSQLCommand(ByVal ParameterName As String, ByVal ParameterType As SqlDbType)
        Try
            mobj_SqlCommand.Parameters.Add(New SqlParameter(ParameterName, ParameterType))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The name must already have been added with AddParameterToSQLCommand, otherwise the
    ''' collection indexer throws.
    ''' </summary>
    Public Sub SetSQLCommandParameterValue(ByVal ParameterName As String, ByVal Value As Object)
        Try
            mobj_SqlCommand.Parameters.Item(ParameterName).Value = Value
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function ExecuteInsertCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim intNewIdentity As Integer = 0
        Try
            UseFullRightsCredentials()

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            ' With no transaction connection, the shared connection is opened and must be closed
            ' on entry. Otherwise the command moves onto the caller's connection and transaction.
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Open()
            Else
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If

            mobj_SqlCommand.ExecuteNonQuery()

            ' @@Identity is scoped to the session, so it must run on the same connection as the
            ' insert, which is why the shared command is reused here.
            mobj_SqlCommand.CommandText = "Select @@Identity"
            intNewIdentity = mobj_SqlCommand.ExecuteScalar

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return intNewIdentity
    End Function

    ''' <summary>
    ''' Returns ExecuteNonQuery's count, which is -1 when the statement reports no affected rows,
    ''' for example under SET NOCOUNT ON.
    ''' </summary>
    Public Function ExecuteDeleteCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim intRowsEffected As Integer = 0

        Try
            UseFullRightsCredentials()

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            If TransactionConnection IsNot Nothing Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If

            intRowsEffected = mobj_SqlCommand.ExecuteNonQuery

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return intRowsEffected
    End Function

    ''' <summary>
    ''' Same flow as ExecuteDeleteCommand, returning the affected-row count from ExecuteNonQuery.
    ''' </summary>
    Public Function ExecuteUpdateCommand(ByVal Command As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim intRowsEffected As Integer = 0

        Try
            UseFullRightsCredentials()

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Open()
            Else
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If

            intRowsEffected = mobj_SqlCommand.ExecuteNonQuery

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            If TransactionConnection Is Nothing Then
                If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
            End If
            Throw ex
        End Try

        Return intRowsEffected
    End Function

    ''' <summary>
    ''' Opens the shared connection and stores a new transaction in the Transaction property. The
    ''' default isolation level is ReadUncommitted.
    ''' </summary>
    Public Sub BeginTransaction(Optional ByVal IsolationLevel As IsolationLevel = IsolationLevel.ReadUncommitted)
        Try
            ' Open fails if the connection is already open. Any failure here is swallowed after
            ' closing the connection, so the Transaction property keeps its previous value and the
            ' caller gets no exception.
            mobj_SqlConnection.Open()
            mobj_Transaction = mobj_SqlConnection.BeginTransaction(IsolationLevel)
        Catch ex As Exception
            If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Commits the stored transaction. A failed commit is handed to RollBackTransaction and does
    ''' not propagate from this method.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            mobj_Transaction.Commit()
        Catch ex As Exception
            RollBackTransaction(mobj_Transaction, ex)
        Finally
            ' The connection is closed whether the commit succeeded or not.
            If mobj_SqlConnection.State <> ConnectionState.Closed Then mobj_SqlConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rolls back Tran when it is not Nothing. Any error from Rollback is ignored and nothing is
    ''' rethrown, so the caller continues after the call.
    ''' </summary>
    Public Shared Sub RollBackTransaction(ByVal Tran As SqlTransaction, ByVal ExceptionThrown As Exception)
        Dim strError As String = "The database transaction has been rolled back due to an error."

        Dim strExplanation As String = ""
        Dim strExceptionType As String = ExceptionThrown.GetType.ToString
        Select Case strExceptionType
            Case "System.Data.DBConcurrencyException"
                strExplanation += vbCrLf + "A database concurrency error has occurred.  The record(s) you are updating have been changed in the database since the last time you retrived them.  This could have been done by another user or one of the system's offline updating functions."
                strExplanation += vbCrLf + vbCrLf + DirectCast(ExceptionThrown, DBConcurrencyException).Message
            Case "System.Net.WebException"
                strExplanation += vbCrLf + "A web request exception has occurred.  This error is a possible indication of a problem with your network's ability to communicate with a web service (sometimes this is related to a proxy server).  If you see this message frequently, notfy your network administrator."
                strExplanation += vbCrLf + vbCrLf + DirectCast(ExceptionThrown, WebException).Message
            Case Else
                strExplanation += vbCrLf + ExceptionThrown.Message
        End Select

        strError += vbCrLf + strExplanation

        If Tran IsNot Nothing Then
            Try
                Tran.Rollback()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Thin wrapper over WC_ArrayListHelper that passes False as its second argument.
    ''' </summary>
    Public Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList) As String
        Dim str As String = ""
        Try
            str = WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ArraylistObject, False)
        Catch ex As Exception
            Throw ex
        End Try
        Return str
    End Function

    Public Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String) As ArrayList
        Dim Arr As New ArrayList
        Try
            Arr = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(CommaSeperatedString, False)
        Catch ex As Exception
            Throw ex
        End Try

        Return Arr
    End Function

    Public Function ConvertDataAdapterUpdateCommandToRawText(ByVal SQLCOmmand As SqlCommand) As String
        Dim strCommand As String = ""
        Try
            strCommand = SQLCOmmand.CommandText
            For Each param As SqlParameter In SQLCOmmand.Parameters
                Dim strParamName As String = param.ParameterName
                Dim strEndingQuote As String = "'"
                Dim strReturnText As String = ""
                ' This fallback literal is chosen before the value is checked. A parameter whose
                ' type is not listed, such as BigInt or UniqueIdentifier, throws even when it has
                ' a value.
                Select Case param.SqlDbType
                    Case SqlDbType.Bit, SqlDbType.Decimal, SqlDbType.Float, SqlDbType.Image, SqlDbType.Int, SqlDbType.Money, SqlDbType.SmallInt, SqlDbType.SmallMoney, SqlDbType.TinyInt
                        strReturnText = "0"
                    Case SqlDbType.Char, SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, SqlDbType.Text, SqlDbType.VarChar
                        strReturnText = "''"
                    Case SqlDbType.DateTime, SqlDbType.SmallDateTime
                        strReturnText = "'1/1/1900'"
                    Case Else
                        Throw New Exception("The sqldb type for this parameter is not specified in the case statement.")
                End Select

                If param.Value IsNot Nothing Then
                    Select Case param.SqlDbType
                        ' Text and date values are quoted with their single quotes doubled. Every
                        ' other type is inserted with ToString and no quotes.
                        Case SqlDbType.Char, SqlDbType.DateTime, SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, SqlDbType.SmallDateTime, SqlDbType.Text, SqlDbType.VarChar

                            strEndingQuote = "'" + param.Value.ToString.Replace("'", "''") + "'"
                        Case Else
                            strEndingQuote = param.Value.ToString
                    End Select
                Else
                    strEndingQuote = strReturnText
                End If

                ' A plain text replacement changes every occurrence of the parameter name in the
                ' command text.
                strCommand = strCommand.Replace(strParamName, strEndingQuote)
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return strCommand
    End Function

    ''' <summary>
    ''' Escapes by doubling single quotes and wraps the result in quotes. Nothing becomes an empty
    ''' literal rather than NULL.
    ''' </summary>
    Public Function GetSQLReadyString(ByVal str As String) As String
        If str IsNot Nothing Then
            Return "'" & str.Replace("'", "''") & "'"
        Else
            Return "''"
        End If
    End Function

    ''' <summary>
    ''' Replaces DBNull in each column of the row with a value chosen by the column's type name. For
    ''' example, an Int32 column gets 0, a Boolean gets False, a DateTime gets the 1900 default and
    ''' unlisted types get "".
    ''' </summary>
    Public Shared Sub ConvertRowDBNullValuesToDefault(ByVal Row As DataRow)
        Dim tab As DataTable = Row.Table
        For Each col As DataColumn In tab.Columns
            If Row.Item(col.ColumnName) IsNot Nothing Then
                If TypeOf Row.Item(col.ColumnName) Is DBNull Then
                    Select Case col.DataType.ToString.ToUpper.Trim
                        Case "SYSTEM.STRING"
                            Row.Item(col.ColumnName) = ""
                        Case "SYSTEM.INT64", "SYSTEM.DOUBLE", "SYSTEM.DECIMAL", "SYSTEM.INT32", "SYSTEM.INTEGER", "SYSTEM.INT16", "SYSTEM.INT8"
                            Row.Item(col.ColumnName) = 0
                        Case "SYSTEM.BOOLEAN"
                            Row.Item(col.ColumnName) = False
                        Case "SYSTEM.DATETIME", "SYSTEM.DATE"
                            Row.Item(col.ColumnName) = #1/1/1900#
                        Case Else
                            Row.Item(col.ColumnName) = ""
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It builds its adapter through GetDataAdapter, so SQL validation
    ''' and the read-only switch apply, and Fill opens and closes the connection itself.
    ''' </summary>
    Private Sub FillDataTableForAsyncMethod()
        Try
            Dim Adapter As SqlDataAdapter = GetDataAdapter(mstr_FillDataTableAync_SQL, Nothing, Nothing, Data.CommandType.Text, Nothing)
            Adapter.Fill(mobj_FillDataTableAync_DataTable)

            If mbol_FillDataTableAync_DisposeOnCompletion = True Then
                Me.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Clears the flag whatever the outcome, so a later Dispose can release the connection.
            mbol_FillDataTableAsync_InProcess = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns at once while the table fills on a background thread. The table may still be empty
    ''' or partly filled when this returns, and a second call before the first finishes overwrites
    ''' the shared fields.
    ''' </summary>
    Public Sub FillDataTableAsync(ByVal DataTable As DataTable, ByVal SQL As String, Optional ByVal DisposeOnCompletion As Boolean = True)
        Try
            mobj_FillDataTableAync_DataTable = DataTable
            mstr_FillDataTableAync_SQL = SQL
            mbol_FillDataTableAync_DisposeOnCompletion = DisposeOnCompletion

            Dim D As ThreadStart = New ThreadStart(AddressOf FillDataTableForAsyncMethod)
            Dim thread As New Thread(D)
            ' A background thread does not keep the process alive, so the fill may be abandoned if
            ' the application exits.
            thread.IsBackground = True
            ' The flag is set before Start so the worker's Finally cannot clear it before it has
            ' been set.
            mbol_FillDataTableAsync_InProcess = True
            thread.Start()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Starts a non-query under full-rights credentials without waiting. The row count arrives
    ''' later through ExecuteInsertCommand_HandleCallback.
    ''' </summary>
    Public Sub ExecuteInsertCommand_Async(ByVal Command As String)
        Try
            UseFullRightsCredentials()

            ' The async=true keyword enables asynchronous command execution in SqlClient. It is
            ' appended only if it is absent, and the connection must still be closed here because
            ' its string cannot change once open.
            If Not mobj_SqlConnection.ConnectionString.ToLower.Trim.Contains("async=true") Then
                mobj_SqlConnection.ConnectionString = mobj_SqlConnection.ConnectionString & ";async=true"
            End If

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            mobj_SqlConnection.Open()
            Dim callback As AsyncCallback = New AsyncCallback(AddressOf ExecuteInsertCommand_HandleCallback)
            ' The command is passed as the async state so the callback can end the call and reach
            ' the connection without using fields.
            mobj_ExecuteInsertCommand_AsyncResut = mobj_SqlCommand.BeginExecuteNonQuery(callback, mobj_SqlCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread when the command completes. It stores the row count and closes
    ''' the connection in Finally. A failure is rethrown on that thread, not to the code that
    ''' started the insert.
    ''' </summary>
    Public Sub ExecuteInsertCommand_HandleCallback(ByVal result As IAsyncResult)
        Dim command As SqlCommand = Nothing
        Try
            command = DirectCast(result.AsyncState, SqlCommand)
            mint_ExecuteInsertCommand_AsyncRowsEffected = command.EndExecuteNonQuery(result)
        Catch ex As Exception
            Throw ex
        Finally
            If command IsNot Nothing AndAlso command.Connection IsNot Nothing Then
                command.Connection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as ExecuteInsertCommand_Async, but it keeps its own result and row-count fields
    ''' and uses its own callback.
    ''' </summary>
    Public Sub ExecuteUpdateCommand_Async(ByVal Command As String)
        Try
            UseFullRightsCredentials()

            If Not mobj_SqlConnection.ConnectionString.ToLower.Trim.Contains("async=true") Then
                mobj_SqlConnection.ConnectionString = mobj_SqlConnection.ConnectionString & ";async=true"
            End If

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            mobj_SqlConnection.Open()
            Dim callback As AsyncCallback = New AsyncCallback(AddressOf ExecuteUpdateCommand_HandleCallback)
            mobj_ExecuteUpdateCommand_AsyncResut = mobj_SqlCommand.BeginExecuteNonQuery(callback, mobj_SqlCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stores the update's row count and closes the connection. Exceptions surface on the callback
    ''' thread.
    ''' </summary>
    Public Sub ExecuteUpdateCommand_HandleCallback(ByVal result As IAsyncResult)
        Dim command As SqlCommand = Nothing
        Try
            command = DirectCast(result.AsyncState, SqlCommand)
            mint_ExecuteUpdateCommand_AsyncRowsEffected = command.EndExecuteNonQuery(result)
        Catch ex As Exception
            Throw ex
        Finally
            If command IsNot Nothing AndAlso command.Connection IsNot Nothing Then
                command.Connection.Close()
            End If
        End Try
    End Sub

    Public Enum CRUDActionType
        Insert
        Update
        Delete
    End Enum

    ''' <summary>
    ''' True when GetDataRowChanges lists any item. A modified row whose values were set back to
    ''' their originals yields no items, so such a table reports False.
    ''' </summary>
    Public Shared Function DataTableHasChanges(ByVal Table As DataTable) As Boolean
        Dim bol As Boolean = False

        Dim changes As List(Of WC_DataRowChangedItem) = GetDataRowChanges(Table)

        If changes.Count > 0 Then bol = True

        Return bol
    End Function

    Public Shared Function GetBooleanSQLValue(ByVal bol As Boolean) As String
        If bol = True Then
            Return "1"
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Example: "O'Brien" gives 'O''Brien'. Nothing gives an empty literal.
    ''' </summary>
    Public Shared Function GetStringSQLValue(ByVal str As String) As String
        If str IsNot Nothing Then
            Return "'" & str.Replace("'", "''") & "'"
        Else
            Return "''"
        End If
    End Function

    ''' <summary>
    ''' Removes spaces after commas, splits through WC_ListHelper, then quotes and escapes each
    ''' entry. For example, "a, b" yields 'a','b' before the trailing comma goes to
    ''' WC_TextUtilities.
    ''' </summary>
    Public Shared Function GetStringListForSQL(ByVal strList As String) As String
        Dim strStringList As List(Of String) = WC_ListHelper.ConvertCommaSeperatedStringToList(strList.Trim.Replace(", ", ","), False)

        Dim strFinalString As String = ""
        For Each str As String In strStringList
            ' HttpUtility.UrlEncode("'") is "%27", so URL-encoded quotes are also turned into
            ' doubled quotes.
            strFinalString += "'" & str.Replace("'", "''").Replace(HttpUtility.UrlEncode("'"), "''") & "',"
        Next
        ' An empty list gives a single empty literal, so an IN clause still receives one value.
        If strFinalString = "" Then
            strFinalString = "''"
        Else
            strFinalString = WC_TextUtilities.GetStringBeforeLastCharacter(strFinalString)
        End If

        Return strFinalString
    End Function

    ''' <summary>
    ''' Same quoting as the string overload, for a list the caller has already built.
    ''' </summary>
    Public Shared Function GetStringListForSQL(ByVal ListOfString As List(Of String)) As String
        Dim strFinalString As String = ""
        For Each str As String In ListOfString
            strFinalString += "'" & str.Replace("'", "''").Replace(HttpUtility.UrlEncode("'"), "''") & "',"
        Next
        If strFinalString = "" Then
            strFinalString = "''"
        Else
            strFinalString = WC_TextUtilities.GetStringBeforeLastCharacter(strFinalString)
        End If

        Return strFinalString
    End Function

    ''' <summary>
    ''' Truncation by Left happens before escaping, so the result can exceed the limit. For example,
    ''' "O'Brien" with 3 becomes 'O''B'.
    ''' </summary>
    Public Shared Function GetStringSQLValue(ByVal str As String, ByVal NumberOfCharacters As Integer) As String
        Return "'" & Left(str, NumberOfCharacters).Replace("'", "''") & "'"
    End Function

    Public Shared Function GetDateSQLValue(ByVal dte As Date) As String
        Return GetDateSQLValueWithNoTime(dte)
    End Function

    ''' <summary>
    ''' ToShortDateString follows the current thread culture, so the literal's format depends on
    ''' where the code runs.
    ''' </summary>
    Public Shared Function GetDateSQLValueWithNoTime(ByVal dte As Date) As String
        Return "'" & dte.ToShortDateString.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Uses the default Date.ToString, which is culture-dependent and includes the time of day.
    ''' </summary>
    Public Shared Function GetDateSQLValueWithTime(ByVal dte As Date) As String
        Return "'" & dte.ToString.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Writes the date as eight digits followed by a 24-hour time with milliseconds, for example
    ''' "yyyyMMdd HH:mm:ss.fff".
    ''' </summary>
    Public Shared Function GetDateWithMillisecondsSQLValue(ByVal dte As Date) As String
        Return "'" & dte.ToString("yyyyMMdd HH:mm:ss.fff").Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' For a DBNull column, looks up the column's DataType in the reader's schema table and hands
    ''' that type to WC_DataStructureBase.GetObjectDefaultValue. Otherwise it returns the raw value.
    ''' </summary>
    Public Shared Function GetDataReaderItemValue(ByVal ColumnName As String, ByVal DataReader As SqlDataReader) As Object
        If DataReader.Item(ColumnName).GetType Is GetType(DBNull) Then
            DataReader.GetSchemaTable.DefaultView.RowFilter = " ColumnName = '" & ColumnName & "'"
            Return WC_DataStructureBase.GetObjectDefaultValue(Type.GetType(DataReader.GetSchemaTable.DefaultView(0).Item("DataType").ToString))
        Else
            Return DataReader.Item(ColumnName)
        End If
    End Function

    ''' <summary>
    ''' Reads the requested row version and swaps DBNull for the default of the column's DataType
    ''' through WC_DataStructureBase.
    ''' </summary>
    Public Shared Function GetDataRowItemValue(ColumnName As String, ByVal Row As DataRow, Optional ByVal RowVersion As DataRowVersion = DataRowVersion.Current) As Object
        If Row.Item(ColumnName, RowVersion).GetType Is GetType(DBNull) Then
            Return WC_DataStructureBase.GetObjectDefaultValue(Row.Table.Columns(ColumnName).DataType)
        Else
            Return Row.Item(ColumnName, RowVersion)
        End If
    End Function

    ''' <summary>
    ''' Filters the reader's schema table by column name and returns True when at least one schema
    ''' row matches.
    ''' </summary>
    Public Shared Function DataReaderHasColumn(ByVal ColumnName As String, ByVal DataReader As SqlDataReader)
        Dim bol As Boolean = False
        DataReader.GetSchemaTable.DefaultView.RowFilter = " ColumnName = '" & ColumnName & "'"
        If DataReader.GetSchemaTable.DefaultView.Count > 0 Then bol = True

        Return bol
    End Function

    Public Shared Function DataRowHasColumn(ByVal ColumnName As String, ByVal Row As DataRow)
        Dim bol As Boolean = False
        If Row.RowState <> DataRowState.Detached AndAlso Row.Item(ColumnName) IsNot Nothing Then
            bol = True
        End If

        Return bol
    End Function

    ''' <summary>
    ''' Lists field-level changes for every row in Table.GetChanges. Added and deleted rows
    ''' contribute one item per column, while other rows contribute only the columns whose values
    ''' differ.
    ''' </summary>
    Public Shared Function GetDataRowChanges(ByVal Table As DataTable) As List(Of WC_DataRowChangedItem)
        Dim Changes As New List(Of WC_DataRowChangedItem)

        If Table.GetChanges IsNot Nothing Then
            For Each drw As DataRow In Table.GetChanges.Rows
                For Each col As DataColumn In Table.Columns
                    Dim item As New WC_DataRowChangedItem
                    item.FieldName = col.ColumnName

                    ' Added rows have no original version, so the original is recorded as "".
                    If drw.RowState = DataRowState.Added Then
                        item.OriginalValue = ""
                        item.ProposedValue = GetDataRowItemValue(col.ColumnName, drw, DataRowVersion.Current)
                        item.Added = True
                        Changes.Add(item)
                    ElseIf drw.RowState = DataRowState.Detached Then
                        item.OriginalValue = GetDataRowItemValue(col.ColumnName, drw, DataRowVersion.Original)
                        item.ProposedValue = ""
                        item.Detached = True
                        Changes.Add(item)
                    ElseIf drw.RowState = DataRowState.Deleted Then
                        item.OriginalValue = GetDataRowItemValue(col.ColumnName, drw, DataRowVersion.Original)
                        item.ProposedValue = ""
                        item.Deleted = True
                        Changes.Add(item)
                    Else
                        ' DBNull becomes a type default on both sides, so a NULL on each side
                        ' compares equal. For example, Name changing from "Ann" to "Anne" produces
                        ' one item with those two values.
                        item.OriginalValue = GetDataRowItemValue(col.ColumnName, drw, DataRowVersion.Original)
                        item.ProposedValue = GetDataRowItemValue(col.ColumnName, drw, DataRowVersion.Current)

                        ' The comparison is done on Object values with late binding, so values of
                        ' different runtime types are compared by VB's conversion rules.
                        If item.ProposedValue <> item.OriginalValue Then
                            Changes.Add(item)
                        End If
                    End If
                Next
            Next
        End If

        Return Changes
    End Function

    ''' <summary>
    ''' Maps SQL type names, case-insensitively, to .NET types and throws for any name not listed.
    ''' For example, "money" maps to Double, and "bigint" maps to the 32-bit Integer.
    ''' </summary>
    Public Shared Function ConvertSQLDataTypeNameToSystemType(ByVal DataTypeName As String) As Type
        Dim typ As Type
        Select Case DataTypeName.ToUpper
            Case "CHAR", "NCHAR", "NTEXT", "TEXT", "NVARCHAR", "VARCHAR", "SYSNAME"
                typ = GetType(String)
            Case "NUMERIC", "DECIMAL", "MONEY", "FLOAT", "SMALLMONEY"
                typ = GetType(Double)
            Case "INT", "SMALLINT", "BIGINT"
                typ = GetType(Integer)
            Case "BIT"
                typ = GetType(Boolean)
            Case "DATETIME", "SMALLDATETIME", "DATE"
                typ = GetType(DateTime)
            Case Else
                Throw New Exception("The datatype " & DataTypeName & " is not a known datatype.")
        End Select

        Return typ
    End Function

    ''' <summary>
    ''' Quotes and escapes string and date values, writes booleans as 1 or 0, and writes everything
    ''' else with ToString and no quotes. For example, 12.5 becomes 12.5.
    ''' </summary>
    Public Shared Function GetSQLValueString(ByVal Value As Object, ByVal DataType As Type) As String
        Dim strValue As String
        Select Case DataType.ToString.ToLower
            Case "system.string", "system.date", "system.datetime"
                strValue = GetStringSQLValue(Value)
            Case "system.boolean"
                strValue = GetBooleanSQLValue(Value)
            Case Else
                strValue = Value.ToString
        End Select

        Return strValue
    End Function

    ''' <summary>
    ''' Chooses the fallback that GetObjectDefaultValue returns when ExecuteScalarCommand gets
    ''' Nothing or DBNull.
    ''' </summary>
    Public Enum ExpectedType
        StringType
        NumberType
        DateType
        BooleanType
        ImageType
    End Enum
End Class
