' Reads, inserts, updates and deletes rows of the CapWiz_ProfileReps SQL Server table through
' ADO.NET, moving them in and out of the typed dsCapWiz_ProfileReps data table. The adapter, the
' connection and the select command are each built lazily on first use, and they all share one
' SqlConnection, so replacing Connection re-points every command at once. Fill and GetData run the
' single stored SELECT. The Update overloads that take tables, data sets or rows let the
' SqlDataAdapter choose the insert, update or delete command from each row's state. Insert, Delete
' and the parameter-list Update overloads fill those same commands by hand and run them directly,
' opening the connection only for the length of the call when it was closed.
Namespace dsCapWiz_ProfileRepsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class CapWiz_ProfileRepsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' SqlDataAdapter that holds the table mapping and the insert, update and delete commands;
        ''' it stays Nothing until the Adapter property first builds it through InitAdapter.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' The one SqlConnection shared by the adapter's commands and the select command; it stays
        ''' Nothing until Connection is first read, or until a caller assigns a connection.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Array of query commands used by Fill and GetData; it holds one SELECT at index 0 and is
        ''' built lazily by InitCommandCollection.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' Backing field for ClearBeforeFill, which decides whether Fill empties the target table
        ''' before loading rows into it.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Sets ClearBeforeFill to true, so a new adapter replaces a table's contents on Fill
        ''' unless a caller turns this off. Nothing touches the database here, because the
        ''' connection, the adapter and the commands are all created on first use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Goes through the property rather than the field; the property only stores the value,
            ' so the effect is the same.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Lazily built SqlDataAdapter. Every member that needs a command reads it through this
        ''' property, so none of them needs to call InitAdapter first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first read runs InitAdapter, which reads Connection in turn, so reading
                ' Adapter can also create the default connection.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Shared connection. Reading it creates the default connection when none exists yet.
        ''' Assigning it pushes the new connection onto each command already built, so later Fill,
        ''' Update, Insert and Delete calls all run against it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' Lazy creation: InitConnection runs only while no connection has been read or
                ' assigned, so an assigned connection is never replaced by the default.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field must be stored before Adapter or CommandCollection is touched below.
                ' When either one is still unbuilt, that access builds it, and its Init method
                ' reads Connection; storing first makes the new commands pick up this value
                ' instead of the default connection.
                Me._connection = value
                ' The checks skip any command slot that is empty. After InitAdapter all three
                ' slots hold a command, unless a caller has cleared one on the adapter.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Walks every stored query command, so a select command added to the collection
                ' would also follow the new connection. The adapter's SelectCommand is not set
                ' here, because Fill and GetData reassign it from this collection on each call.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        ' The cast does nothing at run time, since the array already holds
                        ' SqlCommand values.
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Query commands used to load data, built on first read. Index 0 is the only entry and
        ''' holds the unfiltered SELECT that Fill and GetData install as the adapter's
        ''' SelectCommand.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' When true, Fill clears the passed table before loading it. When false, rows already in
        ''' the table are kept and the fetched rows are merged in. The DataAdapter refreshes
        ''' matching rows only when the table has a primary key; otherwise it adds them as new rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the SqlDataAdapter: one table mapping plus the DELETE, INSERT and UPDATE commands
        ''' with their parameter lists. Insert, Delete and the parameter-list Update overloads set
        ''' parameters by position, so these lists must keep their order. Inserting or removing a
        ''' parameter here means renumbering every Parameters(n) reference in those methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name the DataAdapter gives to the first result set it reads, so this
            ' mapping routes that result into the CapWiz_ProfileReps data table.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "CapWiz_ProfileReps"
            ' Each source column maps to a data-table column of the same name. The thirteen
            ' entries must stay in step with the columns returned by the SELECT and with the
            ' columns of the typed table.
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("ProfileID", "ProfileID")
            tableMapping.ColumnMappings.Add("capwiz_id", "capwiz_id")
            tableMapping.ColumnMappings.Add("title", "title")
            tableMapping.ColumnMappings.Add("first_name", "first_name")
            tableMapping.ColumnMappings.Add("last_name", "last_name")
            tableMapping.ColumnMappings.Add("party", "party")
            tableMapping.ColumnMappings.Add("office", "office")
            tableMapping.ColumnMappings.Add("district", "district")
            tableMapping.ColumnMappings.Add("url", "url")
            tableMapping.ColumnMappings.Add("full_description", "full_description")
            tableMapping.ColumnMappings.Add("seat_id", "seat_id")
            tableMapping.ColumnMappings.Add("RepType", "RepType")
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete removes a row only when ID matches and every other column still holds its
            ' original value. When no row matches, zero rows are affected, and an adapter-driven
            ' Update treats that as a concurrency conflict.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Each column test pairs an IsNull flag with an original value, because "column =
            ' NULL" never matches in SQL. With original title NULL, the flag is 1 and the first
            ' branch matches only NULL titles. With original title "Mr", the flag is 0, so only
            ' [title] = 'Mr' can match. ID is compared directly, since the parameter list gives it
            ' no IsNull flag.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[CapWiz_ProfileReps] WHERE (([ID] = @Original_ID) AND ((@IsNu"& _ 
                "ll_ProfileID = 1 AND [ProfileID] IS NULL) OR ([ProfileID] = @Original_ProfileID)"& _ 
                ") AND ((@IsNull_capwiz_id = 1 AND [capwiz_id] IS NULL) OR ([capwiz_id] = @Origin"& _ 
                "al_capwiz_id)) AND ((@IsNull_title = 1 AND [title] IS NULL) OR ([title] = @Origi"& _ 
                "nal_title)) AND ((@IsNull_first_name = 1 AND [first_name] IS NULL) OR ([first_na"& _ 
                "me] = @Original_first_name)) AND ((@IsNull_last_name = 1 AND [last_name] IS NULL"& _ 
                ") OR ([last_name] = @Original_last_name)) AND ((@IsNull_party = 1 AND [party] IS"& _ 
                " NULL) OR ([party] = @Original_party)) AND ((@IsNull_office = 1 AND [office] IS N"& _ 
                "ULL) OR ([office] = @Original_office)) AND ((@IsNull_district = 1 AND [district]"& _ 
                " IS NULL) OR ([district] = @Original_district)) AND ((@IsNull_url = 1 AND [url] I"& _ 
                "S NULL) OR ([url] = @Original_url)) AND ((@IsNull_full_description = 1 AND [full"& _ 
                "_description] IS NULL) OR ([full_description] = @Original_full_description)) AND "& _ 
                "((@IsNull_seat_id = 1 AND [seat_id] IS NULL) OR ([seat_id] = @Original_seat_id))"& _ 
                " AND ((@IsNull_RepType = 1 AND [RepType] IS NULL) OR ([RepType] = @Original_RepT"& _ 
                "ype)))"
            ' Plain SQL text rather than a stored procedure name, so the parameters bind by their
            ' @ names inside the batch.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Original_ID takes the row's Original version, so an edited row is still found by the
            ' key it was loaded with. The size argument 0 lets the provider derive the size from
            ' each value.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The true argument sets SourceColumnNullMapping. When the adapter runs this command
            ' for a row, it sets the flag to 1 if the row's original value is DBNull and to 0
            ' otherwise. The Int type of the flag matches the "= 1" test in the SQL.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_title", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' String columns are sent as NVarChar with size 0, so each value's length decides the
            ' parameter size and text is never cut off on the client side.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_title", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_first_name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_first_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_last_name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_last_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_party", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_party", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_office", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_office", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_district", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_district", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_url", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_url", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_full_description", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_full_description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_seat_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_seat_id", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RepType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RepType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert writes every column except ID, which the database assigns. The trailing
            ' SELECT then reads the inserted row back.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The batch ends with a SELECT of the row whose ID equals SCOPE_IDENTITY(), the
            ' identity value created by this INSERT in the current scope. When the adapter runs
            ' the command during Update, it copies that row back into the DataRow, so the new ID
            ' appears locally. When Insert runs it through ExecuteNonQuery, that result is
            ' discarded.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[CapWiz_ProfileReps] ([ProfileID], [capwiz_id], [title], [first"& _ 
                "_name], [last_name], [party], [office], [district], [url], [full_description], ["& _ 
                "seat_id], [RepType]) VALUES (@ProfileID, @capwiz_id, @title, @first_name, @last_"& _ 
                "name, @party, @office, @district, @url, @full_description, @seat_id, @RepType);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELEC"& _ 
                "T ID, ProfileID, capwiz_id, title, first_name, last_name, party, office, distric"& _ 
                "t, url, full_description, seat_id, RepType FROM CapWiz_ProfileReps WHERE (ID = S"& _ 
                "COPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters read each column's Current version, the value the row holds now,
            ' because there is no original version to compare against.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@title", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@first_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@last_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@party", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@office", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@district", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@url", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@full_description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@seat_id", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RepType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The update overwrites all twelve non-key columns, under the same
            ' all-columns-unchanged WHERE test as the delete, and then reads the row back.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET list leaves out ID. The WHERE clause repeats the delete's optimistic check,
            ' so an update whose original values no longer match affects zero rows. The trailing
            ' SELECT finds the row by @ID, so the adapter can refresh the DataRow with values
            ' computed on the server.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[CapWiz_ProfileReps] SET [ProfileID] = @ProfileID, [capwiz_id] = @ca"& _ 
                "pwiz_id, [title] = @title, [first_name] = @first_name, [last_name] = @last_name,"& _ 
                " [party] = @party, [office] = @office, [district] = @district, [url] = @url, [fu"& _ 
                "ll_description] = @full_description, [seat_id] = @seat_id, [RepType] = @RepType "& _ 
                "WHERE (([ID] = @Original_ID) AND ((@IsNull_ProfileID = 1 AND [ProfileID] IS NULL"& _ 
                ") OR ([ProfileID] = @Original_ProfileID)) AND ((@IsNull_capwiz_id = 1 AND [capwi"& _ 
                "z_id] IS NULL) OR ([capwiz_id] = @Original_capwiz_id)) AND ((@IsNull_title = 1 A"& _ 
                "ND [title] IS NULL) OR ([title] = @Original_title)) AND ((@IsNull_first_name = 1"& _ 
                " AND [first_name] IS NULL) OR ([first_name] = @Original_first_name)) AND ((@IsNu"& _ 
                "ll_last_name = 1 AND [last_name] IS NULL) OR ([last_name] = @Original_last_name)"& _ 
                ") AND ((@IsNull_party = 1 AND [party] IS NULL) OR ([party] = @Original_party)) A"& _ 
                "ND ((@IsNull_office = 1 AND [office] IS NULL) OR ([office] = @Original_office)) "& _ 
                "AND ((@IsNull_district = 1 AND [district] IS NULL) OR ([district] = @Original_di"& _ 
                "strict)) AND ((@IsNull_url = 1 AND [url] IS NULL) OR ([url] = @Original_url)) AN"& _ 
                "D ((@IsNull_full_description = 1 AND [full_description] IS NULL) OR ([full_descr"& _ 
                "iption] = @Original_full_description)) AND ((@IsNull_seat_id = 1 AND [seat_id] I"& _ 
                "S NULL) OR ([seat_id] = @Original_seat_id)) AND ((@IsNull_RepType = 1 AND [RepTy"& _ 
                "pe] IS NULL) OR ([RepType] = @Original_RepType)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, ProfileID, capwiz_id"& _ 
                ", title, first_name, last_name, party, office, district, url, full_description, "& _ 
                "seat_id, RepType FROM CapWiz_ProfileReps WHERE (ID = @ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Positions 0 to 11 carry the new values, in the order ProfileID through RepType,
            ' taken from each row's Current version. The parameter-list Update writes them at the
            ' same indexes.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@title", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@first_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@last_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@party", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@office", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@district", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@url", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@full_description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@seat_id", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RepType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Positions 12 to 36 carry the concurrency check: Original_ID at 12, then a flag and
            ' value pair for each of the twelve other columns, all read from the row's Original
            ' version.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_capwiz_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "capwiz_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_title", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_title", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "title", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_first_name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_first_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "first_name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_last_name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_last_name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "last_name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_party", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_party", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "party", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_office", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_office", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "office", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_district", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_district", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "district", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_url", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_url", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "url", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_full_description", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_full_description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "full_description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_seat_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_seat_id", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "seat_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RepType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RepType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RepType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Position 37 is @ID, read from the row's Current version and used only by the
            ' trailing SELECT. It is the one parameter given an explicit size, 4, the byte width
            ' of an SQL int.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Creates the default connection with a fixed connection string. A caller that needs
        ''' another database assigns the Connection property, before or after first use, since the
        ''' setter re-points existing commands.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            ' Only the object is created here; nothing opens it. Opening is left to the adapter
            ' during Fill and Update, and to the open-and-restore logic in Insert, Delete and
            ' Update.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "Data Source=sql01.example;Initial Catalog=cwtdb;Persist Security Info"& _ 
                "=True;User ID=app_user;Password=""<password>"""
        End Sub
        
        ''' <summary>
        ''' Builds the query collection, which here holds a single command. Fill and GetData both
        ''' refer to index 0, so any further queries need to be appended after it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' In Visual Basic the number in parentheses is the upper bound, so this array has
            ' exactly one slot, index 0.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects all thirteen columns of every row, with no WHERE or ORDER BY, so Fill and
            ' GetData load the whole table in whatever order the server returns it.
            Me._commandCollection(0).CommandText = "SELECT ID, ProfileID, capwiz_id, title, first_name, last_name, party, office, dis"& _ 
                "trict, url, full_description, seat_id, RepType FROM CapWiz_ProfileReps"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        ''' <summary>
        ''' Loads every row into a table the caller supplies and returns how many rows the
        ''' DataAdapter added or refreshed. For an empty database table it returns 0, and when
        ''' ClearBeforeFill is true it leaves the caller's table empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable) As Integer
            ' SelectCommand is reassigned on each call instead of once in InitAdapter, so it
            ' always uses the collection's command, which Connection keeps pointed at the current
            ' connection.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Clearing happens before the query runs. When the query then fails, the caller's
            ' table is left empty rather than holding its earlier rows.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' When the connection is closed, the DataAdapter opens it for the fill and closes it
            ' again; an already open connection is left open.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns a new table holding every row. Unlike Fill, it needs no table from the caller
        ''' and drops the row count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A fresh table has no rows to keep, so ClearBeforeFill is not consulted here.
            Dim dataTable As dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable = New dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends every pending change in the table to the database: Added rows use the INSERT,
        ''' Modified rows the UPDATE, Deleted rows the DELETE, and unchanged rows are skipped. It
        ''' returns the number of rows saved. When a row's UPDATE or DELETE affects zero rows, the
        ''' DataAdapter raises a concurrency error unless configured to continue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Same as the table overload, but for the CapWiz_ProfileReps table of the given data set;
        ''' any other tables in the data set are not touched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsCapWiz_ProfileReps) As Integer
            Return Me.Adapter.Update(dataSet, "CapWiz_ProfileReps")
        End Function
        
        ''' <summary>
        ''' Saves one row by wrapping it in a one-element array. The row's state still picks the
        ''' command, so an unchanged row sends nothing and returns 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Saves exactly the given rows, using the same state-based choice of command as the table
        ''' overload. Rows may come from a table other than the typed one, as long as they carry the
        ''' mapped columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes a row by its original values without a DataRow. Every argument is compared
        ''' against the stored row, so the caller must pass all of the values as they were loaded.
        ''' The result is the number of rows deleted, which is 0 when any value no longer matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ID As Integer, ByVal Original_ProfileID As Global.System.Nullable(Of Integer), ByVal Original_capwiz_id As Global.System.Nullable(Of Integer), ByVal Original_title As String, ByVal Original_first_name As String, ByVal Original_last_name As String, ByVal Original_party As String, ByVal Original_office As String, ByVal Original_district As String, ByVal Original_url As String, ByVal Original_full_description As String, ByVal Original_seat_id As String, ByVal Original_RepType As String) As Integer
            ' Index 0 is Original_ID. For the other columns the k-th one, counting ProfileID as 1
            ' and RepType as 12, puts its IsNull flag at index 2k-1 and its value at 2k; for
            ' example title, k = 3, uses 5 and 6.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            ' A ProfileID with no value sets the flag to 1 and the value to DBNull, which makes
            ' the WHERE test match only stored NULLs. A value sets the flag to 0, so the test
            ' becomes a plain equality.
            If (Original_ProfileID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ProfileID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_capwiz_id.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_capwiz_id.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            ' Strings follow the same rule, using Nothing as the null case. An empty string is not
            ' Nothing, so it is compared as a value and does not match a stored NULL.
            If (Original_title Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_title,String)
            End If
            If (Original_first_name Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_first_name,String)
            End If
            If (Original_last_name Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_last_name,String)
            End If
            If (Original_party Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_party,String)
            End If
            If (Original_office Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_office,String)
            End If
            If (Original_district Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_district,String)
            End If
            If (Original_url Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_url,String)
            End If
            If (Original_full_description Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_full_description,String)
            End If
            If (Original_seat_id Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_seat_id,String)
            End If
            If (Original_RepType Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_RepType,String)
            End If
            ' The state is read before anything is opened, so the Finally block can tell whether
            ' this call opened the connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Tests the Open bit of the state flags, so any state without that bit leads to Open
            ' being called.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the number of rows the DELETE removed: 1 when the key
                ' and all originals match, and 0 when the row is gone or any value has changed. No
                ' exception signals a mismatch here, so callers must check the count.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes the connection only when this call found it closed, so a caller that
                ' opened it, for example to share a transaction, gets it back still open, even
                ' when the command throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Inserts one row from separate values and returns the number of rows inserted. ID is not
        ''' an argument, because the database assigns it. The identity produced is not returned,
        ''' since the trailing SELECT's result is discarded by ExecuteNonQuery.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ProfileID As Global.System.Nullable(Of Integer), ByVal capwiz_id As Global.System.Nullable(Of Integer), ByVal title As String, ByVal first_name As String, ByVal last_name As String, ByVal party As String, ByVal office As String, ByVal district As String, ByVal url As String, ByVal full_description As String, ByVal seat_id As String, ByVal RepType As String) As Integer
            ' Parameters 0 to 11 follow the column order of the INSERT. A missing Nullable value
            ' or a Nothing string becomes DBNull, so that column is stored as NULL; an empty
            ' string is stored as an empty string.
            If (ProfileID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProfileID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (capwiz_id.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(capwiz_id.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (title Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(title,String)
            End If
            If (first_name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(first_name,String)
            End If
            If (last_name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(last_name,String)
            End If
            If (party Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(party,String)
            End If
            If (office Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(office,String)
            End If
            If (district Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(district,String)
            End If
            If (url Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(url,String)
            End If
            If (full_description Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(full_description,String)
            End If
            If (seat_id Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(seat_id,String)
            End If
            If (RepType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(RepType,String)
            End If
            ' Same open-and-restore pattern as Delete: the connection is opened only when needed
            ' and closed again only when this call opened it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' Returns the row count of the INSERT statement, normally 1. The trailing SELECT
                ' does not add to the count.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Updates one row from new and original values without a DataRow. The twelve new values
        ''' replace the stored ones only when the row still matches Original_ID and all twelve
        ''' originals. ID is bound only to the trailing SELECT, so it never changes the stored key
        ''' or decides which row is updated.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal ProfileID As Global.System.Nullable(Of Integer),  _
                    ByVal capwiz_id As Global.System.Nullable(Of Integer),  _
                    ByVal title As String,  _
                    ByVal first_name As String,  _
                    ByVal last_name As String,  _
                    ByVal party As String,  _
                    ByVal office As String,  _
                    ByVal district As String,  _
                    ByVal url As String,  _
                    ByVal full_description As String,  _
                    ByVal seat_id As String,  _
                    ByVal RepType As String,  _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_ProfileID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_capwiz_id As Global.System.Nullable(Of Integer),  _
                    ByVal Original_title As String,  _
                    ByVal Original_first_name As String,  _
                    ByVal Original_last_name As String,  _
                    ByVal Original_party As String,  _
                    ByVal Original_office As String,  _
                    ByVal Original_district As String,  _
                    ByVal Original_url As String,  _
                    ByVal Original_full_description As String,  _
                    ByVal Original_seat_id As String,  _
                    ByVal Original_RepType As String,  _
                    ByVal ID As Integer) As Integer
            ' New values go to indexes 0 to 11 in column order; a missing value or a Nothing
            ' string becomes DBNull and clears that column.
            If (ProfileID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProfileID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (capwiz_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(capwiz_id.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (title Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(title,String)
            End If
            If (first_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(first_name,String)
            End If
            If (last_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(last_name,String)
            End If
            If (party Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(party,String)
            End If
            If (office Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(office,String)
            End If
            If (district Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(district,String)
            End If
            If (url Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(url,String)
            End If
            If (full_description Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(full_description,String)
            End If
            If (seat_id Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(seat_id,String)
            End If
            If (RepType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(RepType,String)
            End If
            ' Index 12 holds the original key, which the WHERE clause compares directly.
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_ID,Integer)
            ' For the k-th original column, counting ProfileID as 1 and RepType as 12, the IsNull
            ' flag sits at index 11+2k and the value at 12+2k. ProfileID therefore uses 13 and 14,
            ' and RepType uses 35 and 36. A missing value sets flag 1 and DBNull, while a present
            ' value sets flag 0 and the value.
            If (Original_ProfileID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_ProfileID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_capwiz_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_capwiz_id.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_title Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_title,String)
            End If
            If (Original_first_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_first_name,String)
            End If
            If (Original_last_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_last_name,String)
            End If
            If (Original_party Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_party,String)
            End If
            If (Original_office Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_office,String)
            End If
            If (Original_district Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_district,String)
            End If
            If (Original_url Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_url,String)
            End If
            If (Original_full_description Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_full_description,String)
            End If
            If (Original_seat_id Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_seat_id,String)
            End If
            If (Original_RepType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_RepType,String)
            End If
            ' Index 37 feeds only the SELECT after the UPDATE, whose result ExecuteNonQuery
            ' discards, so in this method its value does not affect what is stored.
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(ID,Integer)
            ' Same open-and-restore handling as Insert and Delete, keeping a caller's open
            ' connection open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows updated, which is 0 when Original_ID is absent or any
                ' original value differs from the stored one. A zero count is the only sign of a
                ' concurrency mismatch in this overload.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Shorter form of the full update for callers who have no separate ID. It forwards every
        ''' argument to that overload in the same order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ProfileID As Global.System.Nullable(Of Integer), ByVal capwiz_id As Global.System.Nullable(Of Integer), ByVal title As String, ByVal first_name As String, ByVal last_name As String, ByVal party As String, ByVal office As String, ByVal district As String, ByVal url As String, ByVal full_description As String, ByVal seat_id As String, ByVal RepType As String, ByVal Original_ID As Integer, ByVal Original_ProfileID As Global.System.Nullable(Of Integer), ByVal Original_capwiz_id As Global.System.Nullable(Of Integer), ByVal Original_title As String, ByVal Original_first_name As String, ByVal Original_last_name As String, ByVal Original_party As String, ByVal Original_office As String, ByVal Original_district As String, ByVal Original_url As String, ByVal Original_full_description As String, ByVal Original_seat_id As String, ByVal Original_RepType As String) As Integer
            ' Original_ID is passed again in the last position as ID, because the UPDATE never
            ' changes the key, so the current and original IDs are the same row.
            Return Me.Update(ProfileID, capwiz_id, title, first_name, last_name, party, office, district, url, full_description, seat_id, RepType, Original_ID, Original_ProfileID, Original_capwiz_id, Original_title, Original_first_name, Original_last_name, Original_party, Original_office, Original_district, Original_url, Original_full_description, Original_seat_id, Original_RepType, Original_ID)
        End Function
    End Class
    
End Namespace
