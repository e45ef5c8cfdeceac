Imports WC_Comm.WC_ArrayListHelper
Imports System.Data.SqlClient
Imports System.Web.Services
Imports System.Data
Imports System.Net

Public Class WC_Data
    Dim mstr_ConnectionString As String
    Dim mobj_SqlConnection As SqlConnection
    Dim mstr_DatabaseName As String
    Dim mstr_ServerName As String
    Dim mstr_Username As String
    Dim mstr_Password As String
    Dim mobj_SqlCommand As SqlCommand
    Dim mobj_DataReader As SqlDataReader
    Dim mobj_DataAdapter As SqlDataAdapter
    Dim mobj_Transaction As SqlTransaction
    ''' <summary>
    ''' The timeout is in seconds and applies to the shared command and to adapters made by
    ''' GetDataAdapter.
    ''' </summary>
    Dim mint_CommandTimeout As Integer = 30
    Dim mbol_ValidateSQLExpression As Boolean = True

    Public Sub New(Optional ByVal ConnectionString As String = "")
        Try
            ' An empty string, including the default when no argument is passed, throws here. The
            ' Catch below then re-wraps it with the initialisation message.
            If ConnectionString <> "" Then
                mstr_ConnectionString = ConnectionString
            Else
                Throw New Exception("You must pass a connection string for this method.")
            End If
            ' The connection is created but not opened. Each method opens it as needed.
            mobj_SqlConnection = New SqlConnection(mstr_ConnectionString)

            'Set up command object for methods that use it.
            mobj_SqlCommand = New SqlCommand
            ' The command is built once and shared by every method. Its CommandText, Connection,
            ' Transaction and Parameters carry over from one call to the next.
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            mobj_SqlCommand.Connection = mobj_SqlConnection

            ' This must run after mstr_ConnectionString is set, since it reads that field.
            ParseConnectionString()

        Catch ex As Exception
            Throw New Exception("Error initializing data class." & Chr(13) & Chr(10) & ex.Message)
        End Try
    End Sub


    Public Sub SetCommandTimeout(ByVal Timeout As Integer)
        Try
            mint_CommandTimeout = Timeout
            ' The new timeout takes effect on the shared command at once. The later methods also
            ' copy it onto the command before each run.
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Public Sub Dispose()
        Try
            If Not mobj_SqlConnection Is Nothing Then
                ' The connection is closed and disposed before the command and reader are
                ' released.
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then
                    mobj_SqlConnection.Close()
                End If
                mobj_SqlConnection.Dispose()
            End If
            If Not mobj_SqlCommand Is Nothing Then
                mobj_SqlCommand.Dispose()
            End If
            If Not mobj_DataReader Is Nothing Then
                If Not mobj_DataReader.IsClosed Then
                    mobj_DataReader.Close()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Error disposing data class." & Chr(13) & Chr(10) & ex.Message)
        End Try
    End Sub

    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return mobj_SqlConnection
        End Get
    End Property

    Public ReadOnly Property Transaction() As SqlTransaction
        Get
            Return mobj_Transaction
        End Get
    End Property

    Public Property ValidateSQLExpression() As Boolean
        Get
            Return mbol_ValidateSQLExpression
        End Get
        Set(ByVal value As Boolean)
            mbol_ValidateSQLExpression = value
        End Set
    End Property

    ' ********************************************************************
    ' Name:         Function GetDataAdapter(ByVal SelectCommand As String)
    ' Purpose:      This method takes a passed SQL statement and creates a .net data adapter.
    '               The data adapter is stored in a local variable and passed back from the function.
    ' Inputs:       string - select command (sql)
    ' Returns:      .net SQLDataAdapter object
    ' Date:         10/19/08
    '***********************************************************************
    Public Function GetDataAdapter(ByVal SelectCommand As String) As SqlDataAdapter
        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression = False Then
                'Do nothing
            Else
                ' When ValidateSQLExpression is True, the text must pass IsValidSQL before it
                ' runs. InvalidCharacter names the offending keyword or character in the message.
                If objSQL.IsValidSQL(SelectCommand) = False Then
                    Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
                End If
            End If

            ' The adapter is not opened here. Fill on a SqlDataAdapter opens a closed connection
            ' itself and closes it again, so callers need no Open or Close around it.
            mobj_DataAdapter = New SqlDataAdapter(SelectCommand, mobj_SqlConnection)
            mobj_DataAdapter.SelectCommand.CommandTimeout = 600
            mobj_DataAdapter.SelectCommand.CommandText = SelectCommand
            mobj_DataAdapter.SelectCommand.CommandTimeout = mint_CommandTimeout

        Catch ex As Exception
            ' The server name parsed from the connection string leads the message, so errors show
            ' which server was used.
            Dim ErrMsg As String = mstr_ServerName & Chr(13) & Chr(10) & ex.Message
            Throw New Exception(ErrMsg)
        End Try
        Return mobj_DataAdapter
    End Function

    ' ********************************************************************
    ' Name:         ReadOnly Property ConnectionString() As String
    ' Purpose:      Read only property that returns the connection string to the 
    '               calling assembly
    ' Inputs:       none
    ' Returns:      connectionstring 
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
    End Property

    ' ********************************************************************
    ' Name:        Servername
    ' Purpose:      Read only property that returns the server of the extracted 
    '               connectionstring to the calling assembly
    ' Inputs:       none
    ' Returns:      Servername
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property ServerName() As String
        Get
            Return mstr_ServerName
        End Get
    End Property

    ' ********************************************************************
    ' Name:          DatabaseName
    ' Purpose:      Read only property that returns the DB Of the extracted 
    '               connectionstring to the calling assembly
    ' Inputs:       none
    ' Returns:      Database name
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property DatabaseName() As String
        Get
            Return mstr_DatabaseName
        End Get
    End Property

    ' ********************************************************************
    ' Name:         Username
    ' Purpose:      Read only property that returns the user of the extracted 
    '               connectionstring to the calling assembly
    ' Inputs:       none
    ' Returns:      Username
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property Username() As String
        Get
            Return mstr_Username
        End Get
    End Property

    ' ********************************************************************
    ' Name:         Password 
    ' Purpose:      Read only property that returns the password of the extracted 
    '               connectionstring to the calling assembly
    ' Inputs:       none
    ' Returns:      Password
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property Password() As String
        Get
            Return mstr_Password
        End Get
    End Property

    ' ********************************************************************
    ' Name:         Sub ParseConnectionString()
    ' Purpose:      This method extracts the server name, database name, user id
    '               and password from the connection string.
    ' Inputs:       none
    ' Returns:      none
    ' Date:         12/9/07
    '***********************************************************************
    Sub ParseConnectionString()
        Dim pieces() As String
        Dim str_PieceToExamine As String
        Dim int_IndexOfEquals As Integer
        Dim str_Value As String
        Try
            ' Each ';' separated piece is read as key=value. For example, "Data
            ' Source=srv1;Initial Catalog=Sales;User ID=app" sets ServerName to "srv1",
            ' DatabaseName to "Sales" and Username to "app". A trailing ';' gives an empty piece
            ' that matches no key and is ignored. Keys are matched as upper-cased substrings, so
            ' "SERVER=" or "Database=" aliases are not recognised and leave the fields as Nothing.
            pieces = mstr_ConnectionString.Split(";"c)
            For int_CTR = 0 To pieces.Length - 1
                str_PieceToExamine = pieces(int_CTR)
                ' IndexOf finds the first '=', so a value that itself contains '=' keeps the rest
                ' intact. With no '=' it returns -1, and Substring(0) yields the whole piece.
                int_IndexOfEquals = str_PieceToExamine.IndexOf("=")
                str_Value = str_PieceToExamine.Substring(int_IndexOfEquals + 1)
                If str_PieceToExamine.ToUpper.IndexOf("DATA SOURCE") >= 0 Then
                    mstr_ServerName = str_Value
                End If
                If str_PieceToExamine.ToUpper.IndexOf("INITIAL CATALOG") >= 0 Then
                    mstr_DatabaseName = str_Value
                End If
                If str_PieceToExamine.ToUpper.IndexOf("USER ID") >= 0 Then
                    mstr_Username = str_Value
                End If
                If str_PieceToExamine.ToUpper.IndexOf("PASSWORD") >= 0 Then
                    mstr_Password = str_Value
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ' ********************************************************************
    ' Name:         DataReader()
    ' Purpose:      This function returns the data reader as property 
    ' Inputs:       none
    ' Returns:      .net SQLDataReader
    ' Date:         1/3/08
    '***********************************************************************
    Public ReadOnly Property DataReader() As SqlDataReader
        Get
            Return mobj_DataReader
        End Get
    End Property

    ' ********************************************************************
    ' Name:         OpenDataReader(ByVal SelectCommand As String) As SqlDataReader
    ' Purpose:      This method takes a passed SQL statement and creates a .net SqlDataReader.
    '               The data reader is stored in a local variable and passed back from the function.
    ' Inputs:       string - select command (sql)
    ' Returns:      .net SQLDataReader
    ' Date:         10/19/08
    '***********************************************************************
    Public Function OpenDataReader(ByVal SelectCommand As String) As SqlDataReader
        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression = False Then
                'Do nothing
            Else
                If objSQL.IsValidSQL(SelectCommand) = False Then
                    Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
                End If
            End If

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            mobj_SqlConnection.Open()
            ' The connection stays open while the reader is in use, and the caller must call
            ' CloseDataReader. Until then, any other method here that calls Open on this
            ' connection throws, because it is already open.
            mobj_DataReader = mobj_SqlCommand.ExecuteReader()
        Catch ex As Exception

            'Do not leave the connection open if there is a db error
            Try
                ' Any open connection is closed before the original error is rethrown. A failure
                ' while closing is ignored so it does not replace that error.
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then
                    mobj_SqlConnection.Close()
                End If
            Catch
            End Try


            Throw ex
        End Try
        Return mobj_DataReader
    End Function

    ' ********************************************************************
    ' Name:         Public Sub CloseDataReader()
    ' Purpose:      This method closes the current data reader and connection
    ' Inputs:       none
    ' Returns:      none
    ' Date:         10/19/08
    '***********************************************************************
    Public Sub CloseDataReader()
        Try
            ' If no reader was opened, this throws a NullReferenceException. The Catch still
            ' closes the connection before rethrowing.
            mobj_DataReader.Close()
            mobj_SqlConnection.Close()

        Catch ex As Exception
            ' The close is repeated here in case the reader's Close threw first.
            If Not mobj_SqlConnection.State = ConnectionState.Closed Then mobj_SqlConnection.Close()
            Throw ex
        End Try
    End Sub

    ' ********************************************************************
    ' Name:         Function GetObjectDefaultValue(ByVal ExpectedType As ExpectedType) As Object
    ' Purpose:      This function returns an object and is used to determine what kind of return value
    '               you need when an object is empty.
    ' Inputs:       ExpectedType as ExpectedType
    ' Returns:      Object
    ' Date:         10/19/08
    '***********************************************************************
    Public Function GetObjectDefaultValue(ByVal ExpectedType As ExpectedType) As Object
        Select Case (ExpectedType)
            Case Is = ExpectedType.NumberType
                Return CInt(0)
            Case Is = ExpectedType.DateType
                ' The date default is returned as the string "1/1/1900", not as a Date.
                Return "1/1/1900"
            Case Is = ExpectedType.BooleanType
                Return False
            Case Is = ExpectedType.ImageType
                ' The image default is a single zero Byte, not a byte array.
                Dim ImageValue As Byte
                Return ImageValue
            Case Else
                Return ""
        End Select
    End Function

    ' ********************************************************************
    ' Name:         Function ExecuteScalarCommand(ByVal SelectCommand As String, _
    '               ByVal ExpectedType As ExpectedType, _
    '               Optional ByVal TransactionConnection As SqlConnection = Nothing, _
    '               Optional ByVal TransactionObject As SqlTransaction = Nothing) As Object
    ' Purpose:      This function returns an object and is used to execute a scalar command.
    ' Inputs:       selectcommand (sql), expectedtype (ExpectedType enum), 
    '               transactionConnection (sqlconnection), transactionobject (sqltransaction)
    ' Returns:      Object
    ' Date:         10/19/08
    '***********************************************************************
    Public Function ExecuteScalarCommand(ByVal SelectCommand As String, _
        ByVal ExpectedType As ExpectedType, _
        Optional ByVal TransactionConnection As SqlConnection = Nothing, _
        Optional ByVal TransactionObject As SqlTransaction = Nothing) As Object

        Dim ReturnObject As Object

        Try
            Dim objSQL As New WC_SQL
            If mbol_ValidateSQLExpression = False Then
                'Do nothing
            Else
                If objSQL.IsValidSQL(SelectCommand) = False Then
                    Throw New Exception("The SQL contains one or more reserved keywords that are no allowed in this context.  Keyword/Character " & objSQL.InvalidCharacter & " is invalid.")
                End If
            End If

            mobj_SqlCommand.CommandText = SelectCommand
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            ' With no transaction connection, this method opens and closes its own connection.
            ' Otherwise the command joins the caller's connection and transaction, and both stay
            ' open afterwards for the caller to commit or roll back.
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Open()
            Else
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If
            ReturnObject = mobj_SqlCommand.ExecuteScalar
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
            ' ExecuteScalar gives Nothing when the query returns no rows and DBNull when the first
            ' column is NULL. Both become the default for ExpectedType, so a caller cannot tell an
            ' empty result from a real 0, "" or False.
            If ReturnObject Is Nothing Or TypeOf ReturnObject Is System.DBNull Then
                ReturnObject = GetObjectDefaultValue(ExpectedType)
            End If

        Catch ex As Exception
            ' An open connection is closed here only when this call opened it. When a transaction
            ' connection was passed in, it is left open so the caller can still roll back.
            If TransactionConnection Is Nothing Then   'If they did not request to participate in a transaction then
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then  'Only close the connection here if it is in an error state
                    mobj_SqlConnection.Close()
                End If
            End If
            Throw ex
        End Try

        Return ReturnObject

    End Function

    ' ********************************************************************
    ' Name:             Public Sub AddParameterToSQLCommand(ByVal ParameterName As String, ByVal ParameterType As SqlDbType)
    ' Purpose:          This method adds a parameter to the SQLcommand object.
    ' Inputs:           parametername(string), parametertype (sqldbtype)
    ' Returns:          none
    ' Date:             10/19/08
    '***********************************************************************
    Public Sub AddParameterToSQLCommand(ByVal ParameterName As String, ByVal ParameterType As SqlDbType)
        Try
            ' Parameters are added to the one shared command. They remain on it for every later
            ' call through this instance until removed, so each parameter name can be added only
            ' once.
            mobj_SqlCommand.Parameters.Add(New SqlParameter(ParameterName, ParameterType))
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ' ********************************************************************
    ' Name:         SetSQLCommandParameterValue(ByVal ParameterName As String, ByVal Value As Object)
    ' Purpose:      This method sets the value for an existing parameter in an SqlCommand object
    ' Inputs:       parametername(string), value (object)
    ' Returns:      none
    ' Date:         10/19/08
    '***********************************************************************
    Public Sub SetSQLCommandParameterValue(ByVal ParameterName As String, ByVal Value As Object)
        Try
            ' The parameter must already exist by this name, and the name includes the '@' as it
            ' was added.
            mobj_SqlCommand.Parameters.Item(ParameterName).Value = Value
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ' ********************************************************************
    ' Name:         Function ExecuteInsertCommand(ByVal Command As String, _
    '                          Optional ByVal TransactionConnection As SqlConnection = Nothing, _
    '                          Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
    ' Purpose:      This function returns an integer and allows you to execute an insert statement and returns the identity value
    ' Inputs:       command (sql), transactionConnection (sqlconnection), transactionobject (sqltransaction)
    ' Returns:      integer
    ' Date:         10/19/08
    '***********************************************************************
    Public Function ExecuteInsertCommand(ByVal Command As String, _
                        Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                        Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim IdentityValue As Integer = 0
        Try

            ' The insert, update and delete commands run their text without the IsValidSQL check,
            ' whatever ValidateSQLExpression is set to.
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Open()
            Else
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If
            mobj_SqlCommand.ExecuteNonQuery()
            ' This runs on the same command and open connection as the insert, because @@IDENTITY
            ' reports the last identity value made in the current session, including one made by a
            ' trigger the insert fired. Keep it before the connection is closed. If the insert
            ' made no identity value, the scalar is DBNull, CInt throws and the Catch below runs.
            ' The shared command keeps this text after the call.
            mobj_SqlCommand.CommandText = "Select @@Identity"
            IdentityValue = CInt(mobj_SqlCommand.ExecuteScalar)
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            ' The close rule here matches ExecuteScalarCommand: only a connection this call opened
            ' is closed.
            If TransactionConnection Is Nothing Then   'If they did not request to participate in a transaction then
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then  'Only close the connection here if it is in an error state
                    mobj_SqlConnection.Close()
                End If
            End If
            Throw ex
        End Try
        Return IdentityValue
    End Function

    ' ********************************************************************
    ' Name:         Function ExecuteDeleteCommand(ByVal Command As String, _
    '                                   Optional ByVal TransactionConnection As SqlConnection = Nothing, _
    '                                   Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
    ' Purpose:      This function returns an integer and allows you to execute a delete statement
    ' Inputs:       command (sql), transactionConnection (sqlconnection), transactionobject (sqltransaction)
    ' Returns:      integer
    ' Date:         10/19/08
    '***********************************************************************
    Public Function ExecuteDeleteCommand(ByVal Command As String, _
                        Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                        Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim RowsAffected As Integer = 0
        Try
            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout
            If (Not TransactionConnection Is Nothing) Then
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            Else
                mobj_SqlConnection.Open()
            End If
            ' This returns the rows affected by the delete, including rows changed by triggers. It
            ' is -1 for statements that are not INSERT, UPDATE or DELETE.
            RowsAffected = mobj_SqlCommand.ExecuteNonQuery()
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            ' The close rule here matches ExecuteScalarCommand: only a connection this call opened
            ' is closed.
            If TransactionConnection Is Nothing Then   'If they did not request to participate in a transaction then
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then  'Only close the connection here if it is in an error state
                    mobj_SqlConnection.Close()
                End If
            End If
            Throw ex
        End Try
        Return RowsAffected
    End Function

    ' ********************************************************************
    ' Name:         Function ExecuteUpdateCommand(ByVal Command As String, _
    '                           Optional ByVal TransactionConnection As SqlConnection = Nothing, _
    '                           Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
    ' Purpose:      This function returns an integer and allows you to execute an update statement
    ' Inputs:       command (sql), transactionConnection (sqlconnection), transactionobject (sqltransaction)
    ' Returns:      integer
    ' Date:         10/19/08
    '***********************************************************************
    Public Function ExecuteUpdateCommand(ByVal Command As String, _
                     Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                     Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim RowsAffected As Integer = 0
        Try

            mobj_SqlCommand.CommandText = Command
            mobj_SqlCommand.CommandTimeout = mint_CommandTimeout

            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Open()
            Else
                mobj_SqlCommand.Connection = TransactionConnection
                mobj_SqlCommand.Transaction = TransactionObject
            End If
            ' This returns the same rows-affected count as the delete, with the same -1 rule for
            ' other statements.
            RowsAffected = mobj_SqlCommand.ExecuteNonQuery
            If TransactionConnection Is Nothing Then
                mobj_SqlConnection.Close()
            End If
        Catch ex As Exception
            ' The close rule here matches ExecuteScalarCommand: only a connection this call opened
            ' is closed.
            If TransactionConnection Is Nothing Then   'If they did not request to participate in a transaction then
                If Not mobj_SqlConnection.State = ConnectionState.Closed Then  'Only close the connection here if it is in an error state
                    mobj_SqlConnection.Close()
                End If
            End If
            Throw ex
        End Try
        Return RowsAffected
    End Function

    ' ********************************************************************
    ' Name:             Public Sub BeginTransaction(Optional ByVal IsolationLevel As IsolationLevel = Data.IsolationLevel.ReadUncommitted)
    ' Purpose:          This method begins a db transaction
    ' Inputs:           isolationlevel (isolationlevel)
    ' Returns:          none
    ' Date:             10/19/08
    '***********************************************************************
    Public Sub BeginTransaction(Optional ByVal IsolationLevel As IsolationLevel = Data.IsolationLevel.ReadUncommitted)
        Try
            ' The connection opened here stays open until CommitTransaction. Pass Connection and
            ' Transaction to the Execute methods so their commands join this transaction and do
            ' not open a second time.
            mobj_SqlConnection.Open()
            mobj_Transaction = mobj_SqlConnection.BeginTransaction(IsolationLevel)
        Catch ex As Exception
            ' If opening or beginning fails, the connection is closed and the Transaction property
            ' keeps whatever it held before.
            If Not mobj_SqlConnection.State = ConnectionState.Closed Then
                mobj_SqlConnection.Close()
            End If
        End Try
    End Sub

    ' ********************************************************************
    ' Name:             Public Sub CommitTransaction()
    ' Purpose:          This method commits a current db transaction
    ' Inputs:           none
    ' Returns:          none
    ' Date:             10/19/08
    '***********************************************************************
    Public Sub CommitTransaction()
        Try
            ' A failed commit is passed to RollBackTransaction. The Finally closes the connection
            ' in either case, so the transaction cannot be reused after this call.
            mobj_Transaction.Commit()
        Catch ex As Exception
            RollBackTransaction(mobj_Transaction, ex)
        Finally
            If Not mobj_SqlConnection.State = ConnectionState.Closed Then
                mobj_SqlConnection.Close()
            End If
        End Try
    End Sub

    ' ********************************************************************
    ' Name:             Public Shared Sub RollBackTransaction(ByVal Tran As SqlTransaction, ByVal ExceptionThrown As Exception)
    ' Purpose:          This shared method can be used by other classes to roll back a db Transaction
    ' Inputs:           tran (sqltransaction), exceptionthrown (exception)
    ' Returns:          none
    ' Date:             10/19/08
    '***********************************************************************
    Public Shared Sub RollBackTransaction(ByVal Tran As SqlTransaction, ByVal ExceptionThrown As Exception)
        Dim WholeMessage As String = "The database transaction has been rolled back due to an error."
        Dim ErrorText As String = ""
        ' The match is on the exact runtime type name, so subclasses of these exceptions fall to
        ' Case Else.
        Select Case ExceptionThrown.GetType.ToString
            Case "System.Data.DBConcurrencyException"
                ErrorText &= Chr(13) & Chr(10) & _
                            "A database concurrency error has occurred.  The record(s) you are updating have been changed in the database since the last time " & _
                            "you retrived them.  This could have been done by another user or one of the " & _
                            "system's offline updating functions."
                ' The exception's own message follows the explanatory text, after a blank line.
                ErrorText &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & CType(ExceptionThrown, DBConcurrencyException).Message
            Case "System.Net.WebException"
                ErrorText &= Chr(13) & Chr(10) & _
                            "A web request exception has occurred.  This error is a possible indication of a problem with your network's ability to communicate " & _
                            "with a web service (sometimes this is related to a proxy server)." & _
                            "  If you see this message frequently, notfy your network administrator."
                ErrorText &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & CType(ExceptionThrown, WebException).Message
            Case Else
                ErrorText &= Chr(13) & Chr(10) & ExceptionThrown.Message
        End Select
        WholeMessage = WholeMessage & Chr(13) & Chr(10) & ErrorText
        ' Rollback is attempted only when a transaction exists. Any error it raises is discarded
        ' so it cannot hide the original failure.
        If Not Tran Is Nothing Then
            Try
                Tran.Rollback()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ' ********************************************************************
    ' Name:             Public Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList) As String
    ' Purpose:          This function converts an arraylist with values to a string
    '                   this method does not account for grouping (teams ie: 1,2,3|4,5,6
    ' Inputs:           arraylistobject (arraylist)
    ' Returns:          string
    ' Date:             10/19/08
    '***********************************************************************
    Public Function ConvertArraylistToCommaSeperatedString(ByVal ArraylistObject As ArrayList) As String
        Dim ReturnString As String = ""
        Try
            ' This delegates unchanged to WC_ArrayListHelper, so its rules for empty or null lists
            ' apply here.
            ReturnString = WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ArraylistObject)
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnString
    End Function

    ' ********************************************************************
    ' Name:             Public Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String) As ArrayList
    ' Purpose:          This function converts a string of ids seperated by commas into an arraylist
    ' Inputs:           commaseperatedstring (string)
    ' Returns:          arraylist
    ' Date:             10/19/08
    ' *******************************************************************
    Public Function ConvertCommaSeperatedStringToArrayList(ByVal CommaSeperatedString As String) As ArrayList
        Dim ReturnList As New ArrayList
        Try
            ' This delegates unchanged to WC_ArrayListHelper, so its splitting rules apply here.
            ReturnList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(CommaSeperatedString)
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnList
    End Function

    ''' <summary>
    ''' Converts the data adapter update command to raw text.
    ''' </summary>
    ''' <param name="SQLCOmmand">The SQL COmmand - must have the parameters added first..</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConvertDataAdapterUpdateCommandToRawText(ByVal SQLCOmmand As System.Data.SqlClient.SqlCommand) As String
        Dim CmdText As String = ""
        'loop through parameters
        Try

            CmdText = SQLCOmmand.CommandText
            ' Each parameter name is replaced by a literal value in the command text. Parameters
            ' must be added before this is called, or their names stay in the text.
            For Each param As SqlClient.SqlParameter In SQLCOmmand.Parameters
                Dim ParamName As String = param.ParameterName
                Dim DefaultValue As String = "'"
                Dim DefaultNullValue As String = ""
                ' Only the types listed here are supported. Any other SqlDbType throws, even when
                ' the parameter has a value.
                Select Case param.SqlDbType
                    Case SqlDbType.Bit, SqlDbType.Decimal, SqlDbType.Float, _
                    SqlDbType.Image, SqlDbType.Int, SqlDbType.Money, SqlDbType.SmallInt, _
                    SqlDbType.SmallMoney, SqlDbType.TinyInt
                        DefaultNullValue = "0"
                    Case SqlDbType.Char, SqlDbType.NChar, SqlDbType.NText, _
                    SqlDbType.NVarChar, SqlDbType.Text, SqlDbType.VarChar
                        DefaultNullValue = "''"
                    Case SqlDbType.DateTime, SqlDbType.SmallDateTime
                        DefaultNullValue = "'1/1/1900'"
                    Case Else
                        Throw New Exception("The sqldb type for this parameter is not specified in the case statement.")
                End Select
                ' Only a value of Nothing takes the type's null default. A DBNull value goes
                ' through ToString like any other value.
                If Not param.Value Is Nothing Then
                    'if a value exists..
                    Select Case param.SqlDbType
                        ' Text and date values are wrapped in single quotes, with embedded quotes
                        ' doubled. For example, O'Brien becomes 'O''Brien'. Other types are
                        ' inserted unquoted, as their ToString.
                        Case SqlDbType.Char, SqlDbType.DateTime, _
                        SqlDbType.NChar, SqlDbType.NText, SqlDbType.NVarChar, _
                        SqlDbType.SmallDateTime, SqlDbType.Text, SqlDbType.VarChar
                            DefaultValue = "'" & param.Value.ToString.Replace("'", "''") & "'"

                        Case Else
                            DefaultValue = param.Value.ToString

                    End Select
                Else

                    DefaultValue = DefaultNullValue

                End If
                CmdText = CmdText.Replace(param.ParameterName, DefaultValue)
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return CmdText
    End Function

    ''' <summary>
    ''' This enum selects which default GetObjectDefaultValue returns. StringType and any unlisted
    ''' value give "".
    ''' </summary>
    Public Enum ExpectedType
        StringType
        NumberType
        DateType
        BooleanType
        ImageType
    End Enum
End Class
