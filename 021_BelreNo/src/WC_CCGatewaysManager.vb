' Reads and writes rows of the CCGateways table, which holds payment gateway settings and
' credentials, and maps each row onto a WC_CCGateways object. Every method opens its own data
' access layer through the inherited InitializeDataAccessLayer, runs one SQL string built by
' concatenation and disposes the layer. Insert, Update and Delete can join a caller's connection
' and transaction, and Save uses that to apply a whole list inside a single transaction based on
' each object's ObjectCollectionState. The read methods all pass rows through
' MapDataReaderToObject and then record the loaded values as the object's originals. After saving,
' Save also checks the gateway count and may turn off the card-on-file setting.
Imports System.Collections.Generic
Imports WelviNo
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' Holds no state of its own, so any instance can be reused between calls. Each call builds a new
''' WC_Data and disposes it before returning.
''' </summary>
Public Class WC_CCGatewaysManager
 Inherits WC_DataManagerBase

#Region "Create Function"
    ''' <summary>
    ''' Writes the whole object as one new row. The column list and the VALUES list are matched by
    ''' position, so adding a column means adding it at the same place in both. EntityID and
    ''' GatewayTypeID go in as bare numbers and the rest go through the WC_Data helpers. The value
    ''' returned by ExecuteInsertCommand is stored in CCGatewayID, so after this call the object
    ''' carries its new key, which Save relies on to tell new rows from existing ones.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CCGateways, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Insert Into CCGateways(EntityID, Name, GatewayTypeID, AuthNet_APILogin, AuthNet_Password, AuthNet_APITranKey, TPN_VendorCode, TPN_Password, TPN_EncryptKey, PayPal_Username, PayPal_IP, AuthNet_ARB, AuthNet_eCheck, Beanstream_Username, Beanstream_Password, Beanstream_CAMerchantID, Beanstream_USMerchantID, Beanstream_ARBPasscode, Beanstream_ReportingPasscode, PayPoint_ApplicationID, PayPoint_SecurityKey, IsSandbox, CardConnectMerchId, CardConnectUsername, CardConnectPassword, CardConnectCoPilotUsername, CardConnectCoPilotPassword, CardConnectCoPilotClientId, CardConnectCoPilotClientSecret)" & _
                       "VALUES(" & obj.EntityID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Name, 254) & ", " & obj.GatewayTypeID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.AuthNet_APILogin, 100) & ", " & WC_Data.GetStringSQLValue(obj.AuthNet_Password, 100) & ", " & WC_Data.GetStringSQLValue(obj.AuthNet_APITranKey, 100) & ", " & WC_Data.GetStringSQLValue(obj.TPN_VendorCode, 100) & ", " & WC_Data.GetStringSQLValue(obj.TPN_Password, 100) & ", " & WC_Data.GetStringSQLValue(obj.TPN_EncryptKey, 100) & ", " & WC_Data.GetStringSQLValue(obj.PayPal_Username, 100) & ", " & WC_Data.GetStringSQLValue(obj.PayPal_IP, 100) & ", " & WC_Data.GetBooleanSQLValue(obj.AuthNet_ARB) & ", " & WC_Data.GetBooleanSQLValue(obj.AuthNet_eCheck) & ", " & WC_Data.GetStringSQLValue(obj.Beanstream_Username, 100) & ", " & WC_Data.GetStringSQLValue(obj.Beanstream_Password, 100) & ", " & WC_Data.GetStringSQLValue(obj.Beanstream_CAMerchantID.ToString()) & ", " & WC_Data.GetStringSQLValue(obj.Beanstream_USMerchantID.ToString()) & ", " & WC_Data.GetStringSQLValue(obj.Beanstream_ARBPasscode.ToString()) & "," & WC_Data.GetStringSQLValue(obj.Beanstream_ReportingPasscode.ToString()) & "," & WC_Data.GetStringSQLValue(obj.PayPoint_ApplicationID) & ", " & WC_Data.GetStringSQLValue(obj.PayPoint_SecurityKey) & ", " & WC_Data.GetBooleanSQLValue(obj.IsSandbox) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectMerchId) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectUsername) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectPassword) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotUsername) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotPassword) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotClientId) & ", " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotClientSecret) & ")"

            Dim DAL As WC_Data = InitializeDataAccessLayer()
            ' A non-Nothing connection means the caller owns the connection and the transaction,
            ' so the insert takes part in that unit of work. Otherwise both are passed as Nothing
            ' and the data layer runs the command by itself.
            If (TransactionConnection IsNot Nothing) Then
                obj.CCGatewayID = DAL.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.CCGatewayID = DAL.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Update Function"
    ''' <summary>
    ''' Overwrites every stored column with the object's current values, keyed only on CCGatewayID,
    ''' so the object must be fully loaded first or blank properties will replace stored ones. If no
    ''' row has that ID, the WHERE clause matches nothing and no row changes.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_CCGateways, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim SQL As String = "Update CCGateways Set EntityID = " & obj.EntityID.ToString() & ", Name = " & WC_Data.GetStringSQLValue(obj.Name, 254) & ", GatewayTypeID = " & obj.GatewayTypeID.ToString() & ", AuthNet_APILogin = " & WC_Data.GetStringSQLValue(obj.AuthNet_APILogin, 100) & ", AuthNet_Password = " & WC_Data.GetStringSQLValue(obj.AuthNet_Password, 100) & ", AuthNet_APITranKey = " & WC_Data.GetStringSQLValue(obj.AuthNet_APITranKey, 100) & ", TPN_VendorCode = " & WC_Data.GetStringSQLValue(obj.TPN_VendorCode, 100) & ", TPN_Password = " & WC_Data.GetStringSQLValue(obj.TPN_Password, 100) & ", TPN_EncryptKey = " & WC_Data.GetStringSQLValue(obj.TPN_EncryptKey, 100) & ", PayPal_Username = " & WC_Data.GetStringSQLValue(obj.PayPal_Username, 100) & ", PayPal_IP = " & WC_Data.GetStringSQLValue(obj.PayPal_IP, 100) & ", AuthNet_ARB = " & WC_Data.GetBooleanSQLValue(obj.AuthNet_ARB) & ", AuthNet_eCheck = " & WC_Data.GetBooleanSQLValue(obj.AuthNet_eCheck) & ", Beanstream_Username = " & WC_Data.GetStringSQLValue(obj.Beanstream_Username, 100) & ", Beanstream_Password = " & WC_Data.GetStringSQLValue(obj.Beanstream_Password, 100) & ", Beanstream_CAMerchantID = " & WC_Data.GetStringSQLValue(obj.Beanstream_CAMerchantID.ToString()) & ", Beanstream_USMerchantID = " & WC_Data.GetStringSQLValue(obj.Beanstream_USMerchantID.ToString()) & ", Beanstream_ARBPasscode = " & WC_Data.GetStringSQLValue(obj.Beanstream_ARBPasscode.ToString()) & ", Beanstream_ReportingPasscode = " & WC_Data.GetStringSQLValue(obj.Beanstream_ReportingPasscode.ToString()) & ", PayPoint_ApplicationID = " & WC_Data.GetStringSQLValue(obj.PayPoint_ApplicationID) & ", PayPoint_SecurityKey = " & WC_Data.GetStringSQLValue(obj.PayPoint_SecurityKey) & ", IsSandbox = " & WC_Data.GetBooleanSQLValue(obj.IsSandbox) & ", CardConnectMerchId = " & WC_Data.GetStringSQLValue(obj.CardConnectMerchId) & ", CardConnectUsername = " & WC_Data.GetStringSQLValue(obj.CardConnectUsername) & ", CardConnectPassword = " & WC_Data.GetStringSQLValue(obj.CardConnectPassword) & ", CardConnectCoPilotUsername = " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotUsername) & ", CardConnectCoPilotPassword = " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotPassword) & ", CardConnectCoPilotClientId = " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotClientId) & ", CardConnectCoPilotClientSecret = " & WC_Data.GetStringSQLValue(obj.CardConnectCoPilotClientSecret) & " Where CCGatewayID = " & obj.CCGatewayID.ToString()

            Dim DAL As WC_Data = InitializeDataAccessLayer()

            ' Uses the same rule as Insert: a supplied connection puts the update inside the
            ' caller's transaction, and Nothing lets it run alone.
            If (TransactionConnection IsNot Nothing) Then
                DAL.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DAL.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Delete Function"
    ''' <summary>
    ''' Only CCGatewayID is used, and every other property is ignored. An object whose ID is 0
    ''' matches no row.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_CCGateways, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim SQL As String = "Delete From CCGateways Where CCGatewayID = " & obj.CCGatewayID.ToString()
            Dim DAL As WC_Data = InitializeDataAccessLayer()

            If (TransactionConnection IsNot Nothing) Then
                DAL.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DAL.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "Save Function"
    ''' <summary>
    ''' Applies a batch of added, modified and removed gateways in one transaction, then updates the
    ''' card-on-file setting. The objects' states steer which of Insert, Update or Delete runs for
    ''' each one.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_CCGateways))
        'First write the code to open the connection and start the transaction
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        ' The connection is opened here so that BeginTransaction can be called on it. The same
        ' open connection is then handed to every Insert, Update and Delete call below.
        DAL.Connection.Open()
        ' Every statement in the loop runs under this single transaction, so the Commit below
        ' makes all of the changes permanent together, and a rollback discards all of them.
        Dim CurrentTransaction As SqlTransaction = DAL.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj In objCollection
                ' A zero ID means the row was never stored, so the object is forced to Added
                ' whatever its earlier state. For example, a new object marked Modified with ID 0
                ' is inserted, not updated.
                If obj.CCGatewayID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Objects in the Unchanged state match no case and produce no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DAL.Connection, CurrentTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DAL.Connection, CurrentTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DAL.Connection, CurrentTransaction)
                End Select
            Next

            ' States are reset to Unchanged only after Commit succeeds. If any statement throws,
            ' the loop below is skipped and the objects keep the states they had.
            CurrentTransaction.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            'throw the exception code here and write the code to rollback 
            'the transaction
            WC_SQLTransaction.RollBackTransaction(CurrentTransaction, ex)
        Finally
            'here we can dispose the transaction object
            DAL.Dispose()
        End Try

        ' Runs after the transaction is finished and its connection disposed, using a fresh count
        ' that leaves out manual-processing gateway types. For example, two non-manual gateways
        ' give a count of 2, so card-on-file is switched off. One non-manual gateway plus one
        ' manual gateway gives 1, so the setting is left alone.
        If (GetCCGatewaysCount(False) > 1) Then
            Dim SM As WC_SystemSettingsManager = New WC_SystemSettingsManager()
            ' Only the first settings row returned is examined and changed. If there are none,
            ' nothing happens.
            Dim objSystemSettings As WC_SystemSettings = SM.GetSettingsList().FirstOrDefault
            If (objSystemSettings IsNot Nothing) Then
                ' The settings are saved only when the flag was set, so a flag that is already
                ' False causes no write.
                If (objSystemSettings.CardOnFileEnabled) Then objSystemSettings.CardOnFileEnabled = False : SM.Save(New WC_SystemSettings() {objSystemSettings}.ToList)
            End If
        End If
    End Sub
#End Region

#Region "Get Data Function"
    ''' <summary>
    ''' Returns the gateways whose IDs appear in the list, in whatever order the database returns
    ''' them. IDs with no matching row are skipped without error.
    ''' </summary>
    Public Function GetCCGatewaysList(CCGatewayIDs As List(Of Integer)) As List(Of WC_CCGateways)
        Dim objList As List(Of WC_CCGateways) = New List(Of WC_CCGateways)
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Try
            ' The ID list becomes the body of the IN clause, so the result depends on the text
            ' ConvertListToCommaSeperatedString produces from the list.
            Dim SQL As String = "Select * From CCGateways Where CCGatewayID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(CCGatewayIDs, False) + ")"
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            Do While DAL.DataReader.Read()
                Dim obj As WC_CCGateways = New WC_CCGateways()

                MapDataReaderToObject(DAL.DataReader, obj)
                ' Marks the values just loaded as the object's original values, so the loaded
                ' object starts from the stored row as its baseline.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(obj)
            Loop
            Call DAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Finds the gateways linked to the given payment types through PaymentTypes.CCGatewayID.
    ''' Because the outer query selects from CCGateways with IN, a gateway shared by several payment
    ''' types is returned once, not once per payment type.
    ''' </summary>
    Public Function GetCCGatewaysListByPaymentIDs(PaymentIDs As List(Of Integer), Optional ByVal ConnectionString As String = "") As List(Of WC_CCGateways)
        Dim objList As List(Of WC_CCGateways) = New List(Of WC_CCGateways)

        Dim DAL As WC_Data
        ' An empty ConnectionString uses the base class's data access layer. Any other value
        ' builds a WC_Data on that connection string, so the query can be pointed at a different
        ' database.
        If ConnectionString = "" Then
            DAL = InitializeDataAccessLayer()
        Else
            DAL = New WC_Data(ConnectionString)
        End If
        Try
            Dim SQL As String = "SELECT * FROM CCGateways WHERE CCGatewayID in (SELECT CCGatewayID FROM PaymentTypes WHERE PaymentTypeID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(PaymentIDs, False) + "))"
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            Do While DAL.DataReader.Read()
                Dim obj As WC_CCGateways = New WC_CCGateways()

                MapDataReaderToObject(DAL.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(obj)
            Loop
            Call DAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Loads every gateway row with no filter, mapping each row and recording its original values.
    ''' </summary>
    Public Function GetCCGatewaysList() As List(Of WC_CCGateways)
        Dim objList As List(Of WC_CCGateways) = New List(Of WC_CCGateways)
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "SELECT * FROM CCGateways"
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            Do While DAL.DataReader.Read()
                Dim obj As WC_CCGateways = New WC_CCGateways()

                MapDataReaderToObject(DAL.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(obj)
            Loop
            Call DAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        Return objList
    End Function
    ''' <summary>
    ''' Runs the same query and mapping as GetCCGatewaysList with no arguments and returns the same
    ''' list.
    ''' </summary>
    Public Function GetCCGateways() As List(Of WC_CCGateways)
        Dim objList As List(Of WC_CCGateways) = New List(Of WC_CCGateways)
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "SELECT * FROM CCGateways"
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            Do While DAL.DataReader.Read()
                Dim obj As WC_CCGateways = New WC_CCGateways()

                MapDataReaderToObject(DAL.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(obj)
            Loop
            Call DAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Counts gateways. By default every row is counted. Passing False counts only gateways whose
    ''' type name does not contain "Manual Processing".
    ''' </summary>
    Public Function GetCCGatewaysCount(Optional IncludeManualPaymentTypes As Boolean = True) As Integer
        Dim intCount As Integer = 0
        Dim DAL As WC_Data = InitializeDataAccessLayer()

        Try
            Dim SQL As String = ""
            If IncludeManualPaymentTypes Then
                SQL = "SELECT Count(*) FROM CCGateways"
            Else
                ' Although the join is a left outer join, the WHERE test on GatewayTypeName is not
                ' true when no GatewayType row matches, because the name is NULL. Gateways with an
                ' unmatched GatewayTypeID are therefore left out of this count.
                SQL = "SELECT Count(*) FROM CCGateways left outer join GatewayType on CCGateways.GatewayTypeID = GatewayType.GatewayTypeNumber where GatewayType.GatewayTypeName not like '%Manual Processing%'"
            End If
            ' ExecuteScalarCommand returns the single count value, read as a number and assigned
            ' to the Integer result.
            intCount = DAL.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try
        Return intCount
    End Function

    ''' <summary>
    ''' Returns all gateways with an extra entry named "None", with ID 0, placed first. That entry
    ''' is built in memory, never read from the table, and gets no original-values snapshot.
    ''' </summary>
    Public Function GetCCGatewaysWithNoneRecord() As List(Of WC_CCGateways)
        Dim objList As List(Of WC_CCGateways) = New List(Of WC_CCGateways)
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Try
            Dim NoneGatewayObject As WC_CCGateways = New WC_CCGateways
            NoneGatewayObject.Name = "None"
            NoneGatewayObject.CCGatewayID = 0
            objList.Add(NoneGatewayObject)

            Dim SQL As String = "SELECT * FROM CCGateways"
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            Do While DAL.DataReader.Read()
                Dim obj As WC_CCGateways = New WC_CCGateways()

                MapDataReaderToObject(DAL.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(obj)
            Loop
            Call DAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Tells whether one gateway's type name contains "Manual Processing". The count is 1 when the
    ''' gateway exists and matches. An unknown ID or a non-manual type gives 0, and the method
    ''' returns True only for a count of exactly 1.
    ''' </summary>
    Public Function IsManualCCGateway(GatewayID As Integer) As Boolean
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Dim intCount As Integer = 0
        Try
            Dim SQL As String = ""

            SQL = "SELECT Count(*) FROM CCGateways left outer join GatewayType on CCGateways.GatewayTypeID = GatewayType.GatewayTypeNumber where GatewayType.GatewayTypeName like '%Manual Processing%' and CCGateways.CCGatewayID = " & GatewayID.ToString
            intCount = DAL.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try

        If intCount = 1 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Copies each column onto the matching property only when the reader has that column. A query
    ''' that selects fewer columns leaves the other properties at their current values. The two
    ''' merchant ID columns are read here as Integer but are written by Insert and Update as quoted
    ''' strings built with ToString.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_CCGateways)
        If WC_Data.DataReaderHasColumn("CCGatewayID", DataReader) = True Then obj.CCGatewayID = CType(WC_Data.GetDataReaderItemValue("CCGatewayID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then obj.EntityID = CType(WC_Data.GetDataReaderItemValue("EntityID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.Name = CType(WC_Data.GetDataReaderItemValue("Name", DataReader), String)
        If WC_Data.DataReaderHasColumn("GatewayTypeID", DataReader) = True Then obj.GatewayTypeID = CType(WC_Data.GetDataReaderItemValue("GatewayTypeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("AuthNet_APILogin", DataReader) = True Then obj.AuthNet_APILogin = CType(WC_Data.GetDataReaderItemValue("AuthNet_APILogin", DataReader), String)
        If WC_Data.DataReaderHasColumn("AuthNet_Password", DataReader) = True Then obj.AuthNet_Password = CType(WC_Data.GetDataReaderItemValue("AuthNet_Password", DataReader), String)
        If WC_Data.DataReaderHasColumn("AuthNet_APITranKey", DataReader) = True Then obj.AuthNet_APITranKey = CType(WC_Data.GetDataReaderItemValue("AuthNet_APITranKey", DataReader), String)
        If WC_Data.DataReaderHasColumn("TPN_VendorCode", DataReader) = True Then obj.TPN_VendorCode = CType(WC_Data.GetDataReaderItemValue("TPN_VendorCode", DataReader), String)
        If WC_Data.DataReaderHasColumn("TPN_Password", DataReader) = True Then obj.TPN_Password = CType(WC_Data.GetDataReaderItemValue("TPN_Password", DataReader), String)
        If WC_Data.DataReaderHasColumn("TPN_EncryptKey", DataReader) = True Then obj.TPN_EncryptKey = CType(WC_Data.GetDataReaderItemValue("TPN_EncryptKey", DataReader), String)
        If WC_Data.DataReaderHasColumn("PayPal_Username", DataReader) = True Then obj.PayPal_Username = CType(WC_Data.GetDataReaderItemValue("PayPal_Username", DataReader), String)
        If WC_Data.DataReaderHasColumn("PayPal_IP", DataReader) = True Then obj.PayPal_IP = CType(WC_Data.GetDataReaderItemValue("PayPal_IP", DataReader), String)
        If WC_Data.DataReaderHasColumn("AuthNet_ARB", DataReader) = True Then obj.AuthNet_ARB = CType(WC_Data.GetDataReaderItemValue("AuthNet_ARB", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("AuthNet_eCheck", DataReader) = True Then obj.AuthNet_eCheck = CType(WC_Data.GetDataReaderItemValue("AuthNet_eCheck", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Beanstream_Username", DataReader) = True Then obj.Beanstream_Username = CType(WC_Data.GetDataReaderItemValue("Beanstream_Username", DataReader), String)
        If WC_Data.DataReaderHasColumn("Beanstream_Password", DataReader) = True Then obj.Beanstream_Password = CType(WC_Data.GetDataReaderItemValue("Beanstream_Password", DataReader), String)
        If WC_Data.DataReaderHasColumn("Beanstream_CAMerchantID", DataReader) = True Then obj.Beanstream_CAMerchantID = CType(WC_Data.GetDataReaderItemValue("Beanstream_CAMerchantID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Beanstream_USMerchantID", DataReader) = True Then obj.Beanstream_USMerchantID = CType(WC_Data.GetDataReaderItemValue("Beanstream_USMerchantID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Beanstream_ARBPasscode", DataReader) = True Then obj.Beanstream_ARBPasscode = CType(WC_Data.GetDataReaderItemValue("Beanstream_ARBPasscode", DataReader), String)
        If WC_Data.DataReaderHasColumn("Beanstream_ReportingPasscode", DataReader) = True Then obj.Beanstream_ReportingPasscode = CType(WC_Data.GetDataReaderItemValue("Beanstream_ReportingPasscode", DataReader), String)
        If WC_Data.DataReaderHasColumn("PayPoint_ApplicationID", DataReader) = True Then obj.PayPoint_ApplicationID = CType(WC_Data.GetDataReaderItemValue("PayPoint_ApplicationID", DataReader), String)
        If WC_Data.DataReaderHasColumn("PayPoint_SecurityKey", DataReader) = True Then obj.PayPoint_SecurityKey = CType(WC_Data.GetDataReaderItemValue("PayPoint_SecurityKey", DataReader), String)
        If WC_Data.DataReaderHasColumn("IsSandbox", DataReader) = True Then obj.IsSandbox = CType(WC_Data.GetDataReaderItemValue("IsSandbox", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("CardConnectMerchId", DataReader) = True Then obj.CardConnectMerchId = CType(WC_Data.GetDataReaderItemValue("CardConnectMerchId", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectUsername", DataReader) = True Then obj.CardConnectUsername = CType(WC_Data.GetDataReaderItemValue("CardConnectUsername", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectPassword", DataReader) = True Then obj.CardConnectPassword = CType(WC_Data.GetDataReaderItemValue("CardConnectPassword", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectCoPilotUsername", DataReader) = True Then obj.CardConnectCoPilotUsername = CType(WC_Data.GetDataReaderItemValue("CardConnectCoPilotUsername", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectCoPilotPassword", DataReader) = True Then obj.CardConnectCoPilotPassword = CType(WC_Data.GetDataReaderItemValue("CardConnectCoPilotPassword", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectCoPilotClientId", DataReader) = True Then obj.CardConnectCoPilotClientId = CType(WC_Data.GetDataReaderItemValue("CardConnectCoPilotClientId", DataReader), String)
        If WC_Data.DataReaderHasColumn("CardConnectCoPilotClientSecret", DataReader) = True Then obj.CardConnectCoPilotClientSecret = CType(WC_Data.GetDataReaderItemValue("CardConnectCoPilotClientSecret", DataReader), String)
    End Sub

    ''' <summary>
    ''' Picks a default gateway ID. It first follows the default payment type in Settings to that
    ''' type's gateway. If that yields 0, it falls back to a gateway chosen by which credential
    ''' columns are filled.
    ''' </summary>
    Public Function GetDefaultCCGatewayID() As Integer
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Dim CCGatewayID As Integer = 0
        Try
            ' Only the first value of the first row is used, so if Settings has several rows, the
            ' first one returned decides the result.
            Dim SQL As String = "SELECT PaymentTypes.CCGatewayID FROM Settings INNER JOIN PaymentTypes ON Settings.Revenue_DefaultPaymentTypeID = PaymentTypes.PaymentTypeID"
            CCGatewayID = DAL.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

            If CCGatewayID = 0 Then
                ' In SQL Server, a descending sort puts NULLs last, so a gateway with a login
                ' filled in is ranked above one without. For example, one row with a login and one
                ' with NULL would return the row with the login. The later columns only break
                ' ties.
                SQL = "Select Top 1 CCGatewayID From CCGateways Order By AuthNet_APILogin Desc, PayPal_UserName Desc, TPN_Password Desc"
                CCGatewayID = DAL.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try
        Return CCGatewayID
    End Function

    ''' <summary>
    ''' Always returns an object and never Nothing. When no row has the given ID, the result is a
    ''' new WC_CCGateways with its default values, so callers should check its ID rather than test
    ''' for Nothing.
    ''' </summary>
    Public Function GetCCGatewayByCCGatewayID(GatewayID As Integer) As WC_CCGateways
        Dim obj As WC_CCGateways = New WC_CCGateways
        Dim SQL As String = "SELECT * FROM CCGateways WHERE CCGatewayID = " & GatewayID.ToString
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        Try
            DAL.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
            ' The filter is on the key, so at most one row is expected. If more came back, each
            ' would be mapped onto the same object and the last one would win.
            Do While DAL.DataReader.Read()
                MapDataReaderToObject(DAL.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try
        Return obj
    End Function
#End Region

End Class
