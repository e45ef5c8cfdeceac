' Moves rows of the AccountingPackages SQL Server table between the database and a typed
' AccountingPackagesDataTable, either in bulk through a SqlDataAdapter or one row at a time
' through direct parameterised commands. The adapter, its connection and the single SELECT command
' are all built lazily on first access, and InitAdapter pulls the shared connection in, so every
' command sits on the same SqlConnection object unless the Connection setter swaps it later. Fill
' and GetData run the SELECT. The Update overloads that take tables, data sets or rows let the
' adapter pick insert, update or delete per row state, while Insert, Delete and the field-by-field
' Update fill the same commands' parameters by hand and execute them. Updates and deletes use
' optimistic concurrency over the key, EntityID, Name and PackageType only.
Imports System.Data.SqlClient

Namespace dsAccountingPackagesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class AccountingPackagesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on the first read of Adapter. It holds the table mapping plus the insert, update
        ''' and delete commands, and Fill and GetData point its SelectCommand at
        ''' CommandCollection(0) each time they run.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared by every command built here. It stays Nothing until the Connection getter or
        ''' InitAdapter first needs it, and then gets the fixed connection string from
        ''' InitConnection.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Holds the query commands; index 0 is the whole-table SELECT used by Fill and GetData.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill empties the target table before loading; the constructor sets it to
        ''' True.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' With True as the default, a plain Fill replaces the table's contents; callers that
            ' want Fill to add to or refresh rows already in the table must set this to False
            ' first.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first caller, whichever method it is, pays for building all three
                ' modification commands. Later calls reuse the same adapter and the same parameter
                ' objects, and each direct Insert, Update or Delete overwrites every parameter of
                ' its command before executing.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can read or replace the connection used by
        ''' every command of this adapter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' The getter never returns Nothing on its own: a missing connection is created
                ' with the fixed connection string. So the first read of this property decides the
                ' database, unless a caller has assigned one beforehand.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is assigned before Me.Adapter is touched below. If the adapter has not
                ' been built yet, InitAdapter then reads this new connection through the getter
                ' instead of creating the default one.
                Me._connection = value
                ' Each modification command is rebound, so adapter-driven updates and the direct
                ' Insert, Update and Delete calls all go to the newly assigned connection.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The query commands are rebound too. Fill and GetData copy CommandCollection(0)
                ' into SelectCommand on every call, so the SELECT picks up the new connection
                ' without it being set on the adapter here.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Protected, so derived adapters can reach or replace the query commands; reading it
        ''' builds the array on first use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' InitCommandCollection binds each command to whatever Connection returns at that
                ' moment; later connection changes reach these commands only through the
                ' Connection setter.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Read by Fill only; GetData and the Update methods ignore it.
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
        ''' Builds the adapter once: a mapping from the result set to the AccountingPackages table,
        ''' then delete, insert and update commands. Their parameters are tied to DataTable columns
        ''' through SourceColumn and SourceVersion, so DataAdapter.Update can fill them from each
        ''' changed row. The direct Insert, Update and Delete methods below reuse these very
        ''' commands and address some parameters by position, so the order of the Parameters.Add
        ''' calls is part of their contract.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name a DataAdapter gives the first result set of a SELECT, so this
            ' mapping sends Fill output to the DataTable named AccountingPackages.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "AccountingPackages"
            ' Each column mapping pairs a result-set column with the DataTable column of the same
            ' name.
            tableMapping.ColumnMappings.Add("AccountingPackageID", "AccountingPackageID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("QB_ApplicationDirectory", "QB_ApplicationDirectory")
            tableMapping.ColumnMappings.Add("QB_CompanyFile", "QB_CompanyFile")
            tableMapping.ColumnMappings.Add("MDGP_ConnectionString", "MDGP_ConnectionString")
            tableMapping.ColumnMappings.Add("Intacct_CustomerID", "Intacct_CustomerID")
            tableMapping.ColumnMappings.Add("Intacct_UserID", "Intacct_UserID")
            tableMapping.ColumnMappings.Add("Intacct_Password", "Intacct_Password")
            tableMapping.ColumnMappings.Add("PackageType", "PackageType")
            tableMapping.ColumnMappings.Add("ItemNum", "ItemNum")
            tableMapping.ColumnMappings.Add("TaxItemNum", "TaxItemNum")
            tableMapping.ColumnMappings.Add("PaymentTypeID", "PaymentTypeID")
            tableMapping.ColumnMappings.Add("AdjustmentTypeID", "AdjustmentTypeID")
            tableMapping.ColumnMappings.Add("QboToken", "QboToken")
            tableMapping.ColumnMappings.Add("QboTokenSecret", "QboTokenSecret")
            tableMapping.ColumnMappings.Add("QboCompanyId", "QboCompanyId")
            tableMapping.ColumnMappings.Add("QboAcquiredDate", "QboAcquiredDate")
            ' Fill and Update look up this mapping to find the target table; the commands built
            ' below do not depend on it.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete and the update share a WHERE clause that matches the row by its original
            ' key and by the original EntityID, Name and PackageType. If any of those three
            ' changed in the database since the row was read, no row matches and the statement
            ' affects 0 rows, which DataAdapter.Update reports as a DBConcurrencyException. Other
            ' columns are not compared.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Each nullable column is tested with a pair of parameters, because "column = NULL" is
            ' never true in SQL. For EntityID, an original value of Nothing gives @IsNull_EntityID
            ' = 1 and @Original_EntityID = NULL, so only the IS NULL branch can match. An original
            ' value of 7 gives 0 and 7, so the IS NULL branch is false and [EntityID] = 7 decides.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [AccountingPackages] WHERE (([AccountingPackageID] = @Original_Accou"& _ 
                "ntingPackageID) AND ((@IsNull_EntityID = 1 AND [EntityID] IS NULL) OR ([EntityI"& _ 
                "D] = @Original_EntityID)) AND ((@IsNull_Name = 1 AND [Name] IS NULL) OR ([Name] "& _ 
                "= @Original_Name)) AND ((@IsNull_PackageType = 1 AND [PackageType] IS NULL) OR "& _ 
                "([PackageType] = @Original_PackageType)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Delete(...) fills these by index: 0 is the key, then the IsNull/Original pairs sit
            ' at 1–2 for EntityID, 3–4 for Name and 5–6 for PackageType.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountingPackageID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountingPackageID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The True argument sets SourceColumnNullMapping. During DataAdapter.Update this
            ' parameter gets 1 when the row's original EntityID is null and 0 otherwise, rather
            ' than the column value itself.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' AccountingPackageID is left out of the column list, so the database assigns it. The
            ' statement is a batch: the INSERT is followed by a SELECT of the new row by
            ' SCOPE_IDENTITY(), the identity generated in this scope. During DataAdapter.Update
            ' that returned row is copied back into the DataRow, so an added row gets its
            ' database-assigned key; run through Insert(...) with ExecuteNonQuery, the SELECT
            ' result is discarded.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [AccountingPackages] ([EntityID], [Name], [PackageType], [QB_Applicat"& _ 
                "ionDirectory], [QB_CompanyFile], [MDGP_ConnectionString], [Intacct_CustomerID], "& _ 
                "[Intacct_UserID], [Intacct_Password], [ItemNum], [TaxItemNum], [PaymentTypeID], "& _ 
                "[AdjustmentTypeID], [QboToken], [QboTokenSecret], [QboCompanyId], [AcquiredDate]"& _ 
                ") VALUES (@EntityID, @Name, @PackageType, @QB_ApplicationDirectory, @QB_CompanyF"& _ 
                "ile, @MDGP_ConnectionString, @Intacct_CustomerID, @Intacct_UserID, @Intacct_Pass"& _ 
                "word, @ItemNum, @TaxItemNum, @PaymentTypeID, @AdjustmentTypeID, @QboToken, @QboT"& _ 
                "okenSecret, @QboCompanyId, @AcquiredDate);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Accountin"& _ 
                "gPackageID, EntityID, Name, PackageType, QB_ApplicationDirectory, QB_CompanyFile"& _ 
                ", MDGP_ConnectionString, Intacct_CustomerID, Intacct_UserID, Intacct_Password, I"& _ 
                "temNum, TaxItemNum, PaymentTypeID, AdjustmentTypeID, QboToken, QboTokenSecret, Q"& _ 
                "boCompanyId, AcquiredDate FROM AccountingPackages WHERE (AccountingPackageID = S"& _ 
                "COPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters read the Current row version, so adapter-driven inserts send the
            ' values as edited. Insert(...) fills indices 0–5 by position and the rest by name.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' NText parameters with size 0 take their length from the value at execution time.
            ' Insert(...) sends a Nothing string as NULL, while an empty string is stored as an
            ' empty string.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QB_ApplicationDirectory", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QB_ApplicationDirectory", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QB_CompanyFile", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QB_CompanyFile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MDGP_ConnectionString", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MDGP_ConnectionString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_CustomerID", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_UserID", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_Password", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_Password", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemNum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemNum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxItemNum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxItemNum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaymentTypeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentTypeID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdjustmentTypeID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboToken", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboToken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboTokenSecret", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboTokenSecret", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboCompanyId", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboCompanyId", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Insert(...) turns a Nothing date into NULL. A supplied Date is sent as SQL DateTime,
            ' whose range is narrower than that of .NET Date, so values outside it fail at
            ' execution.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AcquiredDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AcquiredDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' SET writes every editable column from its new value, while the WHERE clause repeats
            ' the delete's concurrency check on the original values. The trailing SELECT reads the
            ' row back by @AccountingPackageID so DataAdapter.Update can refresh the DataRow with
            ' the columns it returns.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [AccountingPackages] SET [EntityID] = @EntityID, [Name] = @Name, [PackageT"& _ 
                "ype] = @PackageType, [QB_ApplicationDirectory] = @QB_ApplicationDirectory, [QB_C"& _ 
                "ompanyFile] = @QB_CompanyFile, [MDGP_ConnectionString] = @MDGP_ConnectionString,"& _ 
                "  [Intacct_CustomerID] = @Intacct_CustomerID, [Intacct_UserID] = @Intacct_UserID"& _ 
                ",  [Intacct_Password] = @Intacct_Password, [ItemNum] = @ItemNum, [TaxItemNum] = @T"& _ 
                "axItemNum, [PaymentTypeID] = @PaymentTypeID, [AdjustmentTypeID] = @AdjustmentType"& _ 
                "ID , [QboToken] = @QboToken , [QboTokenSecret] = @QboTokenSecret , [QboCompanyId"& _ 
                "] = @QboCompanyId , [AcquiredDate] = @AcquiredDate WHERE (([AccountingPackageID]"& _ 
                " = @Original_AccountingPackageID) AND ((@IsNull_EntityID = 1 AND [EntityID] IS N"& _ 
                "ULL) OR ([EntityID] = @Original_EntityID)) AND ((@IsNull_Name = 1 AND [Name] IS "& _ 
                "NULL) OR ([Name] = @Original_Name)) AND ((@IsNull_PackageType = 1 AND [PackageTy"& _ 
                "pe] IS NULL) OR ([PackageType] = @Original_PackageType)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELE"& _ 
                "CT AccountingPackageID, EntityID, Name, PackageType, QB_ApplicationDirectory, QB"& _ 
                "_CompanyFile, MDGP_ConnectionString, Intacct_CustomerID, Intacct_UserID, Intacct"& _ 
                "_Password, ItemNum, TaxItemNum, PaymentTypeID, AdjustmentTypeID FROM Accounting"& _ 
                "Packages WHERE (AccountingPackageID = @AccountingPackageID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Update(...) depends on these indices: 0–5 are the first six SET values, 6–12 the
            ' original-value block, and 13 the @AccountingPackageID used by the trailing SELECT.
            ' Everything after 13 is looked up by name, so adding a parameter anywhere before
            ' index 14 would shift the positional assignments.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QB_ApplicationDirectory", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QB_ApplicationDirectory", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QB_CompanyFile", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QB_CompanyFile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MDGP_ConnectionString", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MDGP_ConnectionString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' From here through index 12 the parameters mirror the delete command's seven, in the
            ' same order, bound to the Original row version.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountingPackageID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountingPackageID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Name", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PackageType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PackageType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The only parameter given a fixed size, 4 bytes for an int. It reads the Current key
            ' value because the SELECT after the update must find the row under the key it now
            ' has.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AccountingPackageID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountingPackageID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Update(...) sets the parameters from here on by name, so their position in the
            ' collection does not matter to it.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_CustomerID", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_UserID", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Intacct_Password", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Intacct_Password", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemNum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemNum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxItemNum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxItemNum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaymentTypeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentTypeID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdjustmentTypeID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboToken", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboToken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboTokenSecret", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboTokenSecret", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QboCompanyId", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QboCompanyId", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AcquiredDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AcquiredDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Called only from the Connection getter when no connection has been set; the new
        ''' SqlConnection starts closed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' This fixed string is the only place this class gets its database location from. To
            ' use another database, a caller assigns the Connection property before any command
            ' runs, or afterwards through the setter, which rebinds every command.
            Me._connection.ConnectionString = "Data Source=dbserver.example;Initial Catalog=appdb;Persist Security Inf"& _ 
                "o=True;User ID=<db_user>;Password=""<db_password>"""
        End Sub
        
        ''' <summary>
        ''' Builds the query command array on first access of CommandCollection, binding it to the
        ''' current connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' The (0) is an upper bound, so the array has exactly one slot.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no WHERE clause, so Fill and GetData always load the entire table. The
            ' column list matches the insert's trailing SELECT, so both return rows of the same
            ' shape.
            Me._commandCollection(0).CommandText = "SELECT AccountingPackageID, EntityID, Name, PackageType, QB_ApplicationDirectory,"& _ 
                " QB_CompanyFile, MDGP_ConnectionString, Intacct_CustomerID, Intacct_UserID, Inta"& _ 
                "cct_Password, ItemNum, TaxItemNum, PaymentTypeID, AdjustmentTypeID, QboToken, Qb"& _ 
                "oTokenSecret, QboCompanyId, AcquiredDate FROM AccountingPackages"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        ''' <summary>
        ''' Loads the whole table into a caller-supplied DataTable; the DataObjectMethod attribute
        ''' marks it as the default Fill for data-source controls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsAccountingPackages.AccountingPackagesDataTable) As Integer
            ' SelectCommand is reassigned on every call, so the adapter always runs the
            ' whole-table query even if other code changed it.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill False the existing rows stay. If the DataTable has a primary
            ' key, returned rows with a matching key overwrite the existing ones and the others
            ' are appended; without a key every returned row is appended again on a second Fill.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' DataAdapter.Fill opens the connection if it is closed and closes it afterwards,
            ' leaving an already open connection open. The return value is the number of rows
            ' added or refreshed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsAccountingPackages.AccountingPackagesDataTable
            ' Unlike Fill, this ignores ClearBeforeFill because it always loads into a fresh
            ' table; an empty database table gives an empty DataTable, not Nothing.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsAccountingPackages.AccountingPackagesDataTable = New dsAccountingPackages.AccountingPackagesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsAccountingPackages.AccountingPackagesDataTable) As Integer
            ' Rows are sent by RowState: Added rows run the insert batch, Modified rows the update
            ' batch, Deleted rows the delete, and Unchanged rows are skipped. The result is the
            ' count of rows written. A concurrency miss raises DBConcurrencyException, and rows
            ' saved before it have already had their changes accepted.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsAccountingPackages) As Integer
            ' The name picks which table of the data set is saved; the same per-row rules as the
            ' DataTable overload apply.
            Return Me.Adapter.Update(dataSet, "AccountingPackages")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in an array so it goes through the same row-state dispatch; an
            ' Unchanged row returns 0.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Rows are sent in array order, whatever table order they came from; an empty array
            ' returns 0.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes one row by its original values through the adapter's DeleteCommand, without
        ''' needing a DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_AccountingPackageID As Integer, ByVal Original_EntityID As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_PackageType As Global.System.Nullable(Of Integer)) As Integer
            ' Parameters are addressed by index, matching the order they were added in
            ' InitAdapter.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AccountingPackageID,Integer)
            ' HasValue picks the branch. A value sets the IsNull flag to 0 and compares equality;
            ' Nothing sets the flag to 1 and passes NULL, so only a row whose EntityID IS NULL can
            ' match.
            If (Original_EntityID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_EntityID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            ' Only Nothing counts as null here. An empty string sets the flag to 0 and matches
            ' rows whose Name is an empty string, not rows where it is NULL.
            If (Original_Name Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Name,String)
            End If
            ' Same null-handling pair as EntityID, for PackageType at indices 5 and 6.
            If (Original_PackageType.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_PackageType.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            ' The state is captured before opening so the Finally block can restore it: a
            ' connection the caller left closed is closed again, and one that was already open
            ' stays open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flag set, so the test looks only at the Open bit; a connection
            ' that is Open plus another flag is not opened again.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            ' If Open throws, control never reaches this Try, so there is nothing to close.
            Try 
                ' Returns the rows affected: 1 when the row matched, 0 when the key is gone or the
                ' compared values differ. Unlike DataAdapter.Update, a 0 here raises no exception,
                ' so the return value is the only sign of a concurrency miss.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closing happens only for Closed, so a caller who opened the connection keeps it
                ' open after both success and an exception.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Inserts one row from separate arguments through the adapter's InsertCommand; it is
        ''' marked as the default insert for data-source controls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal EntityID As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal PackageType As Global.System.Nullable(Of Integer), ByVal QB_ApplicationDirectory As String, ByVal QB_CompanyFile As String, ByVal MDGP_ConnectionString As String, ByVal Intacct_CustomerID As String, ByVal Intacct_UserID As String, ByVal Intacct_Password As String, ByVal ItemNum As Global.System.Nullable(Of Integer), ByVal TaxItemNum As Global.System.Nullable(Of Integer), ByVal PaymentTypeID As Global.System.Nullable(Of Integer), ByVal AdjustmentTypeID As Global.System.Nullable(Of Integer), ByVal QboToken As String, ByVal QboTokenSecret As String, ByVal QboCompanyId As String, ByVal AcquiredDate As Global.System.Nullable(Of Date)) As Integer
            ' Every argument maps Nothing to DBNull, so the column gets SQL NULL. Indices 0–5
            ' follow the parameter order in InitAdapter; from Intacct_CustomerID on, parameters
            ' are found by name.
            If (EntityID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Name,String)
            End If
            If (PackageType.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(PackageType.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (QB_ApplicationDirectory Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(QB_ApplicationDirectory,String)
            End If
            If (QB_CompanyFile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(QB_CompanyFile,String)
            End If
            If (MDGP_ConnectionString Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(MDGP_ConnectionString,String)
            End If
            ' By-name lookup does not depend on the parameter's position, but the name must match
            ' the one given in InitAdapter exactly, including the @ prefix.
            If (Intacct_CustomerID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@Intacct_CustomerID").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@Intacct_CustomerID").Value = CType(Intacct_CustomerID,String)
            End If
            If (Intacct_UserID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@Intacct_UserID").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@Intacct_UserID").Value = CType(Intacct_UserID,String)
            End If
            If (Intacct_Password Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@Intacct_Password").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@Intacct_Password").Value = CType(Intacct_Password,String)
            End If
            ' Nullable integers follow the same rule as EntityID: HasValue sends the number,
            ' otherwise NULL.
            If (ItemNum.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters("@ItemNum").Value = CType(ItemNum.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters("@ItemNum").Value = Global.System.DBNull.Value
            End If
            If (TaxItemNum.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters("@TaxItemNum").Value = CType(TaxItemNum.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters("@TaxItemNum").Value = Global.System.DBNull.Value
            End If
            If (PaymentTypeID.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters("@PaymentTypeID").Value = CType(PaymentTypeID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters("@PaymentTypeID").Value = Global.System.DBNull.Value
            End If
            If (AdjustmentTypeID.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters("@AdjustmentTypeID").Value = CType(AdjustmentTypeID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters("@AdjustmentTypeID").Value = Global.System.DBNull.Value
            End If
            If (QboToken Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@QboToken").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@QboToken").Value = CType(QboToken,String)
            End If
            If (QboTokenSecret Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@QboTokenSecret").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@QboTokenSecret").Value = CType(QboTokenSecret,String)
            End If
            If (QboCompanyId Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters("@QboCompanyId").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@QboCompanyId").Value = CType(QboCompanyId,String)
            End If
            ' The test checks HasValue = False first, the reverse of the others, but the outcome
            ' is the same: no date means NULL.
            If (AcquiredDate.HasValue = False) Then
                Me.Adapter.InsertCommand.Parameters("@AcquiredDate").Value  = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters("@AcquiredDate").Value  = CType(AcquiredDate.Value,Date)
            End If
            ' Same open-if-closed, close-only-if-it-was-closed pattern as Delete.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery counts only the INSERT, so a successful call returns 1. This
                ' method does not return the new AccountingPackageID produced by the trailing
                ' SELECT.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Updates one row from separate arguments. New values and original values are separate
        ''' parameters, so a caller must pass what was read earlier as the Original_* arguments for
        ''' the concurrency check to match.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal EntityID As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal PackageType As Global.System.Nullable(Of Integer), ByVal QB_ApplicationDirectory As String, ByVal QB_CompanyFile As String, ByVal MDGP_ConnectionString As String, ByVal Intacct_CustomerID As String, ByVal Intacct_UserID As String, ByVal Intacct_Password As String, ByVal Original_AccountingPackageID As Integer, ByVal Original_EntityID As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_PackageType As Global.System.Nullable(Of Integer), ByVal AccountingPackageID As Integer, ByVal ItemNum As Global.System.Nullable(Of Integer), ByVal TaxItemNum As Global.System.Nullable(Of Integer), ByVal PaymentTypeID As Global.System.Nullable(Of Integer), ByVal AdjustmentTypeID As Global.System.Nullable(Of Integer), ByVal QboToken As String, ByVal QboTokenSecret As String, ByVal QboCompanyId As String, ByVal AcquiredDate As Global.System.Nullable(Of Date)) As Integer
            ' Fills the SET values first (0–5 by position, the rest by name), then the WHERE
            ' values at 6–12 and the refresh key at 13.
            If (EntityID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Name,String)
            End If
            If (PackageType.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(PackageType.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (QB_ApplicationDirectory Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(QB_ApplicationDirectory,String)
            End If
            If (QB_CompanyFile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(QB_CompanyFile,String)
            End If
            If (MDGP_ConnectionString Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(MDGP_ConnectionString,String)
            End If
            ' These named lookups sit after index 13 in the collection, so they do not affect the
            ' positional block 6–13 below.
            If (Intacct_CustomerID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@Intacct_CustomerID").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@Intacct_CustomerID").Value = CType(Intacct_CustomerID,String)
            End If
            If (Intacct_UserID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@Intacct_UserID").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@Intacct_UserID").Value = CType(Intacct_UserID,String)
            End If
            If (Intacct_Password Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@Intacct_Password").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@Intacct_Password").Value = CType(Intacct_Password,String)
            End If
            If (ItemNum.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters("@ItemNum").Value = CType(ItemNum.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters("@ItemNum").Value = Global.System.DBNull.Value
            End If
            If (TaxItemNum.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters("@TaxItemNum").Value = CType(TaxItemNum.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters("@TaxItemNum").Value = Global.System.DBNull.Value
            End If
            If (PaymentTypeID.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters("@PaymentTypeID").Value = CType(PaymentTypeID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters("@PaymentTypeID").Value = Global.System.DBNull.Value
            End If
            If (AdjustmentTypeID.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters("@AdjustmentTypeID").Value = CType(AdjustmentTypeID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters("@AdjustmentTypeID").Value = Global.System.DBNull.Value
            End If
            If (QboToken Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@QboToken").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@QboToken").Value = CType(QboToken,String)
            End If
            If (QboTokenSecret Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@QboTokenSecret").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@QboTokenSecret").Value = CType(QboTokenSecret,String)
            End If
            If (QboCompanyId Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters("@QboCompanyId").Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@QboCompanyId").Value = CType(QboCompanyId,String)
            End If
            If (AcquiredDate.HasValue = False) Then
                Me.Adapter.UpdateCommand.Parameters("@AcquiredDate").Value  = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters("@AcquiredDate").Value  = CType(AcquiredDate.Value,Date)
            End If

            ' The original key identifies the row in the WHERE clause.
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_AccountingPackageID,Integer)
            ' Example: a row read with EntityID 5 passes Original_EntityID = 5, which sets index 7
            ' to 0 and index 8 to 5. If EntityID has meanwhile become 6 in the database, the WHERE
            ' fails and the call returns 0.
            If (Original_EntityID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_EntityID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            ' Same Nothing-versus-empty-string rule as in Delete: Nothing matches only NULL names.
            If (Original_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Name,String)
            End If
            If (Original_PackageType.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_PackageType.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            ' The current key for the trailing SELECT. When the key is unchanged it equals
            ' Original_AccountingPackageID, which is what the shorter overload passes.
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(AccountingPackageID,Integer)
            ' Same connection handling as Delete and Insert.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' The count covers the UPDATE only: 1 on a match, 0 when the row is gone or its
                ' EntityID, Name or PackageType no longer equal the originals.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Overload for callers who keep the key unchanged, so no separate new key is taken.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal EntityID As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal PackageType As Global.System.Nullable(Of Integer), ByVal QB_ApplicationDirectory As String, ByVal QB_CompanyFile As String, ByVal MDGP_ConnectionString As String, ByVal Intacct_CustomerID As String, ByVal Intacct_UserID As String, ByVal Intacct_Password As String, ByVal Original_AccountingPackageID As Integer, ByVal Original_EntityID As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_PackageType As Global.System.Nullable(Of Integer), ByVal ItemNum As Global.System.Nullable(Of Integer), ByVal TaxItemNum As Global.System.Nullable(Of Integer), ByVal PaymentTypeID As Global.System.Nullable(Of Integer), ByVal AdjustmentTypeID As Global.System.Nullable(Of Integer), ByVal QboToken As String, ByVal QboTokenSecret As String, ByVal QboCompanyId As String, ByVal AcquiredDate As Global.System.Nullable(Of Date)) As Integer
            ' Original_AccountingPackageID is passed both as the WHERE key and as
            ' @AccountingPackageID. The row keeps its key, and the trailing SELECT looks it up by
            ' that same value.
            Return Me.Update(EntityID, Name, PackageType, QB_ApplicationDirectory, QB_CompanyFile, MDGP_ConnectionString, Intacct_CustomerID, Intacct_UserID, Intacct_Password, Original_AccountingPackageID, Original_EntityID, Original_Name, Original_PackageType, Original_AccountingPackageID, ItemNum, TaxItemNum, PaymentTypeID, AdjustmentTypeID, QboToken, QboTokenSecret, QboCompanyId, AcquiredDate)
        End Function
    End Class
    
End Namespace
