' Reads and writes the rows of the WebServiceExternalUsers database table (ID, Username, PassKey)
' through a typed DataTable, using a SQL Server data adapter. One connection, one adapter and one
' array of select commands are each built lazily on first access, and the adapter's insert, update
' and delete commands all share that connection. Fill and GetData load rows through the single
' SELECT. The table and row Update overloads let the adapter pick insert, update or delete per
' row. Delete, Insert and the parameter-list Update run one command directly and open and close
' the connection around it only when it was closed.
Namespace dsWebServiceExternalUsersTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True),
     Global.System.ComponentModel.DataObjectAttribute(True),
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner" & _
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
    Public Class WebServiceExternalUsersTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Built on first read of Adapter; holds the delete, insert and update commands
        ''' permanently, while its SelectCommand is reassigned by Fill and GetData on every call.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        ''' <summary>
        ''' Shared by every command this class creates; replace it through the Connection property
        ''' so the adapter's commands are rewired too.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' Holds the read queries; only index 0, the unfiltered SELECT, is created.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        ''' <summary>
        ''' When True, Fill empties the target table before loading, so repeated fills replace rows
        ''' instead of merging them.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New()
            ' Defaults to replacing rows, so a second Fill on the same table gives the current
            ' database contents rather than an accumulation.
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' Building the adapter reads Connection, so the first access here can also create
                ' the default connection.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                ' The field is stored before Me.Adapter is touched, so if that access triggers
                ' InitAdapter, the new commands pick up the new connection rather than a default
                ' one.
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' CommandCollection is lazy too, so this loop may first create the select command
                ' and then immediately point it at the new connection.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Lazy creation means a connection assigned earlier through the Connection
                ' property is the one InitCommandCollection picks up.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property ClearBeforeFill() As Boolean
            Get
                ' Read by Fill only; GetData always starts from a new, empty table and ignores
                ' this flag.
                Return Me._clearBeforeFill
            End Get
            Set(value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitAdapter()
            ' Creates the adapter with its write commands; the select command is left unset here
            ' because Fill and GetData assign it per call.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' A query result arrives under the default source name "Table", and this mapping
            ' routes it into the WebServiceExternalUsers DataTable with identically named columns,
            ' which the Update(dataSet) overload also relies on.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "WebServiceExternalUsers"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Username", "Username")
            tableMapping.ColumnMappings.Add("PassKey", "PassKey")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Deletes use optimistic concurrency: a row is removed only if its ID, Username and
            ' PassKey still equal the values originally loaded, so a row changed by someone else
            ' in the meantime is left alone.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Plain equality never matches NULL, so each nullable column has an IsNull flag. For
            ' example, an original Username of NULL sets @IsNull_Username to 1 and the first
            ' branch, [Username] IS NULL, matches instead.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[WebServiceExternalUsers] WHERE (([ID] = @Original_ID) AND ((@" & _
                "IsNull_Username = 1 AND [Username] IS NULL) OR ([Username] = @Original_Username" & _
                ")) AND ((@IsNull_PassKey = 1 AND [PassKey] IS NULL) OR ([PassKey] = @Original_Pa" & _
                "ssKey)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' The True argument marks this as a null-mapping parameter: during adapter updates it
            ' receives 1 when the row's original Username is null and 0 otherwise, feeding the
            ' IsNull test in the WHERE clause.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Username", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Username", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PassKey", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PassKey", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' ID is not inserted; the database assigns it.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The trailing SELECT reads back the row just inserted by its new identity value, so
            ' during an adapter Update the DataRow can be refreshed with the server-assigned ID.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[WebServiceExternalUsers] ([Username], [PassKey]) VALUES (@User" & _
                "name, @PassKey);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT ID, Username, PassKey FROM WebServiceExternalUse" & _
                "rs WHERE (ID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Username", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PassKey", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Same concurrency test as the delete; the trailing SELECT re-reads the row by its
            ' current ID so the DataRow reflects what was actually stored.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[WebServiceExternalUsers] SET [Username] = @Username, [PassKey] = @P" & _
                "assKey WHERE (([ID] = @Original_ID) AND ((@IsNull_Username = 1 AND [Username] IS" & _
                " NULL) OR ([Username] = @Original_Username)) AND ((@IsNull_PassKey = 1 AND [Pass" & _
                "Key] IS NULL) OR ([PassKey] = @Original_PassKey)));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT ID, Usern" & _
                "ame, PassKey FROM WebServiceExternalUsers WHERE (ID = @ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' The positions of these parameters matter: the parameter-list Update overload sets
            ' them by index 0 through 7, so adding or reordering parameters here must be matched
            ' there.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Username", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PassKey", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Original values come from the row's Original version, so they describe the data as
            ' loaded, not as edited.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Username", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Username", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Username", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PassKey", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PassKey", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PassKey", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' The current ID is used only by the trailing SELECT; the WHERE clause matches on
            ' @Original_ID.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitConnection()
            ' The connection string is fixed here; assign a different connection through
            ' Connection before the first command runs to target another database.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "Data Source=db.example;Initial Catalog=appdb;Persist Security Info" & _
                "=True;User ID=dbuser"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitCommandCollection()
            ' A VB array with upper bound 0 has exactly one element, the SELECT below.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Returns every row with no filter or ordering, so Fill and GetData load the whole
            ' table.
            Me._commandCollection(0).CommandText = "SELECT ID, Username, PassKey FROM dbo.WebServiceExternalUsers"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(dataTable As dsWebServiceExternalUsers.WebServiceExternalUsersDataTable) As Integer
            ' The select command is reassigned on every call so the adapter always runs the
            ' current command from the collection. SqlDataAdapter.Fill opens and closes the
            ' connection itself if it was closed, and the returned count is the number of rows
            ' added or refreshed.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As dsWebServiceExternalUsers.WebServiceExternalUsersDataTable
            ' The new table is empty by construction, so no clearing is needed, and the row count
            ' from Fill is discarded in favour of returning the table.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsWebServiceExternalUsers.WebServiceExternalUsersDataTable = New dsWebServiceExternalUsers.WebServiceExternalUsersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataTable As dsWebServiceExternalUsers.WebServiceExternalUsersDataTable) As Integer
            ' The adapter runs the insert, update or delete command for each added, modified or
            ' deleted row and returns the total rows affected; a concurrency check that affects
            ' zero rows raises a DBConcurrencyException rather than being skipped.
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataSet As dsWebServiceExternalUsers) As Integer
            ' The name must match the DataSetTable in the table mapping so the adapter finds the
            ' right table in the set.
            Return Me.Adapter.Update(dataSet, "WebServiceExternalUsers")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in an array so it goes through the same per-row path as the
            ' array overload.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRows() As Global.System.Data.DataRow) As Integer
            ' Only the given rows are saved, each by its RowState; other changed rows in the same
            ' table stay pending.
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(Original_ID As Integer, Original_Username As String, Original_PassKey As String) As Integer
            ' Parameter indexes follow the order added in InitAdapter: 0 is ID, 1 and 2 are the
            ' Username null flag and value, 3 and 4 the PassKey null flag and value.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID, Integer)
            ' Nothing stands for a NULL original value: the flag becomes 1 and the value DBNull,
            ' so the row matches only if its Username is NULL. Any non-null string, including an
            ' empty one, sets the flag to 0 and compares by equality.
            If (Original_Username Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1, Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0, Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Username, String)
            End If
            If (Original_PassKey Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1, Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0, Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_PassKey, String)
            End If
            ' The state is captured before opening so the Finally block can restore it: a
            ' connection the caller already opened stays open, and one opened here is closed again
            ' even if the command throws.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                ' The count is the number of rows deleted; 0 means no row still had all three
                ' original values.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(Username As String, PassKey As String) As Integer
            ' Nothing becomes DBNull so the column is stored as NULL; parameter 0 is Username and
            ' 1 is PassKey, in the order added in InitAdapter.
            If (Username Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Username, String)
            End If
            If (PassKey Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(PassKey, String)
            End If
            ' Same open-and-restore handling as Delete, so a caller can batch several calls on a
            ' connection it opened itself.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                ' ExecuteNonQuery counts only the rows changed by the INSERT, so a successful call
                ' returns 1; the row read back by the trailing SELECT and the new ID are not
                ' returned here.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(Username As String, PassKey As String, Original_ID As Integer, Original_Username As String, Original_PassKey As String, _
                ID As Integer) As Integer
            ' Parameters 0 and 1 carry the new Username and PassKey; Nothing writes NULL into the
            ' column.
            If (Username Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Username, String)
            End If
            If (PassKey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(PassKey, String)
            End If
            ' Index 2 is the original ID, 3 to 6 are the null flag and value pairs for the
            ' original Username and PassKey, and 7 is the current ID used by the trailing SELECT.
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Original_ID, Integer)
            ' As in Delete, a Nothing original value means the stored column must be NULL for the
            ' row to match.
            If (Original_Username Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(1, Object)
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(0, Object)
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Original_Username, String)
            End If
            If (Original_PassKey Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(1, Object)
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(0, Object)
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_PassKey, String)
            End If
            ' Only the trailing SELECT uses this value to re-read the row; which row is updated
            ' depends solely on Original_ID and the original values.
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ID, Integer)
            ' Opens the connection only if it is not already open, and closes it afterwards only
            ' if it started closed.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
            End If
            Try
                ' Returns 1 when the row still held the original values and was changed, and 0
                ' when it had been altered or removed since it was read.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(Username As String, PassKey As String, Original_ID As Integer, Original_Username As String, Original_PassKey As String) As Integer
            ' Passes Original_ID as the current ID as well, since the UPDATE never writes the ID
            ' column and the row keeps its ID.
            Return Me.Update(Username, PassKey, Original_ID, Original_Username, Original_PassKey, Original_ID)
        End Function
    End Class

End Namespace
