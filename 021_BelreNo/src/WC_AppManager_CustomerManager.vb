' Reads customer records and their server settings from a separate database. That database's
' connection string is taken from the environment configuration once, when the manager is created.
' Each query method opens its own WC_Data on that string, walks a data reader, closes it and
' disposes the WC_Data in a Finally block. Customer rows all become objects through
' MapDataReaderToObject, which copies only the columns the reader returned. The single-customer
' lookups return a new, empty customer rather than Nothing when no row matches, and the
' connection-string helpers are built on those lookups.
Imports System.Data.SqlClient

Public Class WC_AppManager_CustomerManager

    ''' <summary>
    ''' Set only by the constructor and read by every query method. A manager therefore keeps using
    ''' the database that the environment configuration named when the manager was built.
    ''' </summary>
    Private mstr_AppManagerConnectionString As String = ""
    Sub New()
        'get connection string from environment manager
        'for AppManager
        Dim envMngr As New WC_EnvironmentManager
        Dim envConfig As WC_EnvironmentConfig
        ' The configuration is read here, once per instance, so a later change to it does not
        ' reach a manager that already exists.
        envConfig = envMngr.GetEnvironmentConfig
        mstr_AppManagerConnectionString = envConfig.AppManagerDbProviderConnectionString

    End Sub
    ''' <summary>
    ''' Takes the customer ID from the license key instead of searching by the key. The characters
    ''' from the eleventh onward of the trimmed key are parsed as an integer. For example, a trimmed
    ''' key of ten characters followed by 42 looks up CustomerID 42. A blank key, or a tail that
    ''' does not parse, skips the query and returns the new, empty customer.
    ''' </summary>
    Public Function GetCustomerByLicKey(ByVal LicKey As String) As WC_AppManager_Customer

        Dim newCustomer As New WC_AppManager_Customer
        ' Created before the Try so that the Finally block can dispose it on every path.
        Dim db As New WC_Data(mstr_AppManagerConnectionString)

        Try
            If LicKey.Trim <> "" Then
                ' Mid counts from 1, so a start of 11 drops the first ten characters. For a key of
                ' ten characters or fewer, Mid returns an empty string, which TryParse rejects.
                Dim strLicID As String = Mid(LicKey.Trim, 11)
                Dim licID As Integer
                If Integer.TryParse(strLicID, licID) Then
                    ' licID is a parsed Integer, so the text concatenated here can only be a
                    ' number.
                    Dim strSQL As String = "Select * From Customer Where CustomerID = " & licID.ToString
                    db.OpenDataReader(strSQL)
                    ' Every row is mapped onto the same object. When several rows match, each
                    ' later row overwrites the values of the earlier ones, so the last row read
                    ' wins.
                    Do While db.DataReader.Read()
                        MapDataReaderToObject(db.DataReader, newCustomer)
                    Loop
                    db.CloseDataReader()
                End If
            End If

        Catch Ex As Exception
            Throw Ex
        Finally
            db.Dispose()
        End Try

        ' Returned whether or not a row was found; callers cannot tell "not found" from Nothing
        ' and must check the object's fields instead.
        Return newCustomer

    End Function
    ''' <summary>
    ''' Reads the Customer rows that the query selects, with its parameters, mapping each onto a new customer.
    ''' </summary>
    Private Function GetCustomers(ByVal SQL As String, ByVal Parameters As List(Of SqlParameter)) As List(Of WC_AppManager_Customer)
        ' Each WC_Data is opened and disposed within this call, so no reader or connection
        ' outlives it. GetActiveCustomerList passes Nothing for Parameters because its query has
        ' none.
        Dim lst_Customers As New List(Of WC_AppManager_Customer)
        Dim db As New WC_Data(mstr_AppManagerConnectionString)
        Try
            db.OpenDataReader(SQL, CommandType.Text, Parameters)
            Do While db.DataReader.Read()
                ' A fresh object is created for each row, unlike GetCustomerByLicKey, so each row
                ' becomes its own list entry.
                Dim objCustomer As New WC_AppManager_Customer
                MapDataReaderToObject(db.DataReader, objCustomer)
                lst_Customers.Add(objCustomer)
            Loop
            db.CloseDataReader()
        Finally
            db.Dispose()
        End Try
        Return lst_Customers
    End Function

    ''' <summary>
    ''' Like GetCustomerByLicKey, a customer that is not found comes back as a new, empty customer.
    ''' </summary>
    Public Function GetCustomer(ByVal CustomerID As Integer) As WC_AppManager_Customer
        Dim lst_Customers As List(Of WC_AppManager_Customer) = GetCustomers("Select * From Customer Where CustomerID = @CustomerID", New List(Of SqlParameter) From {New SqlParameter("@CustomerID", CustomerID)})
        ' Taking the last row keeps this result in line with GetCustomerByLicKey, whose loop
        ' leaves the last row's values in its object.
        If lst_Customers.Count > 0 Then Return lst_Customers(lst_Customers.Count - 1)
        Return New WC_AppManager_Customer
    End Function

    ''' <summary>
    ''' Every customer that is not marked Inactive, in the table's order.
    ''' </summary>
    Public Function GetActiveCustomerList() As List(Of WC_AppManager_Customer)
        ' Inactive is compared with 0, so a row whose Inactive is NULL does not match and is left
        ' out as well.
        Return GetCustomers("Select * From Customer Where Inactive = 0", Nothing)
    End Function

    Public Function GetCustomerByCorpProfileID(ByVal CorpProfileID As Integer) As WC_AppManager_Customer
        Dim lst_Customers As List(Of WC_AppManager_Customer) = GetCustomers("Select * From Customer Where WC_Corp_ProfileID = @CorpProfileID", New List(Of SqlParameter) From {New SqlParameter("@CorpProfileID", CorpProfileID)})
        ' If several customers share the profile ID, the last row returned is used. A profile with
        ' no customer yields a new, empty customer.
        If lst_Customers.Count > 0 Then Return lst_Customers(lst_Customers.Count - 1)
        Return New WC_AppManager_Customer
    End Function

    ''' <summary>
    ''' The customers with the given IDs, in the order the IDs are listed; an ID with no customer is left out.
    ''' </summary>
    Public Function GetCustomerListByCustomerID(ByVal CustomerIDs As List(Of Integer)) As List(Of WC_AppManager_Customer)
        Dim lst_Return As New List(Of WC_AppManager_Customer)
        ' A null or empty input returns the empty list without querying, since the IN list would
        ' otherwise be empty.
        If CustomerIDs Is Nothing OrElse CustomerIDs.Count = 0 Then Return lst_Return
        Dim lst_Parameters As New List(Of SqlParameter)
        Dim lst_Names As New List(Of String)
        ' Each position gets its own parameter, named by its index. For IDs {5, 3, 5}, the query
        ' receives @CustomerID0, @CustomerID1 and @CustomerID2 with the values 5, 3 and 5.
        For i As Integer = 0 To CustomerIDs.Count - 1
            lst_Names.Add("@CustomerID" & i.ToString)
            lst_Parameters.Add(New SqlParameter("@CustomerID" & i.ToString, CustomerIDs(i)))
        Next
        Dim lst_Customers As List(Of WC_AppManager_Customer) = GetCustomers("Select * From Customer Where CustomerID In (" & String.Join(", ", lst_Names) & ")", lst_Parameters)
        ' The database returns the rows in its own order and each customer once. Walking the input
        ' list restores the caller's order and repeats duplicates: {5, 3, 5} gives customer 5,
        ' customer 3, and then the same customer 5 object again.
        For Each intCustomerID As Integer In CustomerIDs
            ' Searches the fetched list once per input ID. If two rows carry the same CustomerID,
            ' the first one fetched is used.
            Dim objCustomer As WC_AppManager_Customer = lst_Customers.FirstOrDefault(Function(c) c.CustomerID = intCustomerID)
            If objCustomer IsNot Nothing Then lst_Return.Add(objCustomer)
        Next
        Return lst_Return
    End Function

    ''' <summary>
    ''' InternalNetwork picks the connection string over the customer's internal SQL Server address.
    ''' </summary>
    Public Function GetCustomerConnectionString(ByVal CustomerID As Integer, ByVal InternalNetwork As Boolean) As String
        ' Goes through GetCustomer, so an unknown CustomerID returns the connection string of an
        ' empty customer object rather than raising an error.
        Dim objCustomer As WC_AppManager_Customer = GetCustomer(CustomerID)
        Return If(InternalNetwork, objCustomer.ConnectionString_InternalNetwork, objCustomer.ConnectionString)
    End Function

    Public Function GetCustomerConnectionStringByCorpProfileID(ByVal CorpProfileID As Integer, ByVal InternalNetwork As Boolean) As String
        ' Makes the same choice as GetCustomerConnectionString, but finds the customer by corp
        ' profile. When several customers share that profile, the last row returned is used.
        Dim objCustomer As WC_AppManager_Customer = GetCustomerByCorpProfileID(CorpProfileID)
        Return If(InternalNetwork, objCustomer.ConnectionString_InternalNetwork, objCustomer.ConnectionString)
    End Function

    ''' <summary>
    ''' One column of a customer's web server (the Servers row with that ServerID); "" when the server
    ''' or its value is missing.
    ''' </summary>
    Public Function GetCustomerServerFieldValue(ByVal ServerID As Integer, ByVal FieldName As String) As String
        Dim strValue As String = ""
        Dim db As New WC_Data(mstr_AppManagerConnectionString)
        Try
            ' Select * is needed because FieldName is only known at run time. The field name never
            ' enters the SQL text; only the ServerID goes in, as a parameter.
            db.OpenDataReader("Select * From Servers Where ServerID = @ServerID", CommandType.Text, New List(Of SqlParameter) From {New SqlParameter("@ServerID", ServerID)})
            ' Only the first row is read. A FieldName that is not a column of Servers leaves the
            ' default value instead of failing.
            If db.DataReader.Read() AndAlso WC_Data.DataReaderHasColumn(FieldName, db.DataReader) = True Then
                Dim objValue As Object = WC_Data.GetDataReaderItemValue(FieldName, db.DataReader)
                ' Both a missing value and a database NULL leave the default, so callers get text
                ' in either case.
                If objValue IsNot Nothing AndAlso Not IsDBNull(objValue) Then strValue = objValue.ToString
            End If
            db.CloseDataReader()
        Finally
            db.Dispose()
        End Try
        Return strValue
    End Function

    ''' <summary>
    ''' A named configuration value of a customer's web server (ServerConfig: ServerID, ConfigName,
    ''' ConfigValue); "" when none is set.
    ''' </summary>
    Public Function GetCustomerServerConfigValue(ByVal ServerID As Integer, ByVal ConfigName As String) As String
        Dim strValue As String = ""
        Dim db As New WC_Data(mstr_AppManagerConnectionString)
        Try
            ' Both ServerID and ConfigName are passed as parameters. If the same pair appears on
            ' more than one row, only the first row returned is used.
            db.OpenDataReader("Select ConfigValue From ServerConfig Where ServerID = @ServerID And ConfigName = @ConfigName", CommandType.Text, New List(Of SqlParameter) From {New SqlParameter("@ServerID", ServerID), New SqlParameter("@ConfigName", ConfigName)})
            If db.DataReader.Read() Then
                ' ConfigValue is the only column selected, so it is read without a column check.
                Dim objValue As Object = WC_Data.GetDataReaderItemValue("ConfigValue", db.DataReader)
                If objValue IsNot Nothing AndAlso Not IsDBNull(objValue) Then strValue = objValue.ToString
            End If
            db.CloseDataReader()
        Finally
            db.Dispose()
        End Try
        Return strValue
    End Function

    ''' <summary>
    ''' Which corp revenue item stands for which product license (ProductLicenseCorpRevenueItem).
    ''' </summary>
    Public Function GetLicensesToCorpRevenueItemsMap() As List(Of WC_AppManager_ProductLicenseCorpRevenueItem)
        Dim lst_Return As New List(Of WC_AppManager_ProductLicenseCorpRevenueItem)
        Dim db As New WC_Data(mstr_AppManagerConnectionString)
        Try
            ' The query has no filter, so each call reads the whole table and builds one object
            ' per row.
            db.OpenDataReader("Select ProductLicenseNumber, CorpRevenueItemNum From ProductLicenseCorpRevenueItem")
            Do While db.DataReader.Read()
                Dim objItem As New WC_AppManager_ProductLicenseCorpRevenueItem
                ' Each value goes through CInt, so every row must hold values that CInt can
                ' convert. A value it cannot convert throws; the Finally block still disposes the
                ' WC_Data, and the exception reaches the caller.
                objItem.ProductLicenseNumber = CInt(WC_Data.GetDataReaderItemValue("ProductLicenseNumber", db.DataReader))
                objItem.CorpRevenueItemNum = CInt(WC_Data.GetDataReaderItemValue("CorpRevenueItemNum", db.DataReader))
                lst_Return.Add(objItem)
            Loop
            db.CloseDataReader()
        Finally
            db.Dispose()
        End Try
        Return lst_Return
    End Function

    ''' <summary>
    ''' Takes the object to fill instead of creating one, which is what lets GetCustomerByLicKey map
    ''' repeated rows onto a single object. Each column is copied only when the reader has it. With
    ''' a query that selects fewer columns, the remaining properties keep whatever they held before.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_AppManager_Customer)
        ' Flags, counts and dates are converted with CInt, CBool, CByte or CDate. Columns without
        ' such a cast are assigned as returned, and any conversion is left to the property's type.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        If WC_Data.DataReaderHasColumn("CustomerID", DataReader) = True Then obj.CustomerID = CInt(WC_Data.GetDataReaderItemValue("CustomerID", DataReader))
        If WC_Data.DataReaderHasColumn("CustomerName", DataReader) = True Then obj.CustomerName = WC_Data.GetDataReaderItemValue("CustomerName", DataReader)
        If WC_Data.DataReaderHasColumn("AssemblyURL", DataReader) = True Then obj.AssemblyURL = WC_Data.GetDataReaderItemValue("AssemblyURL", DataReader)
        If WC_Data.DataReaderHasColumn("DatabaseServer", DataReader) = True Then obj.DatabaseServer = WC_Data.GetDataReaderItemValue("DatabaseServer", DataReader)
        If WC_Data.DataReaderHasColumn("UserLicenses", DataReader) = True Then obj.UserLicenses = WC_Data.GetDataReaderItemValue("UserLicenses", DataReader)
        If WC_Data.DataReaderHasColumn("EmailServer", DataReader) = True Then obj.EmailServer = WC_Data.GetDataReaderItemValue("EmailServer", DataReader)
        If WC_Data.DataReaderHasColumn("MessengerServer", DataReader) = True Then obj.MessengerServer = WC_Data.GetDataReaderItemValue("MessengerServer", DataReader)
        If WC_Data.DataReaderHasColumn("MessengerPort", DataReader) = True Then obj.MessengerPort = WC_Data.GetDataReaderItemValue("MessengerPort", DataReader)
        If WC_Data.DataReaderHasColumn("InitialCatalog", DataReader) = True Then obj.InitialCatalog = WC_Data.GetDataReaderItemValue("InitialCatalog", DataReader)
        If WC_Data.DataReaderHasColumn("WebRoot", DataReader) = True Then obj.WebRoot = WC_Data.GetDataReaderItemValue("WebRoot", DataReader)
        If WC_Data.DataReaderHasColumn("WebServerDirectory", DataReader) = True Then obj.WebServerDirectory = WC_Data.GetDataReaderItemValue("WebServerDirectory", DataReader)
        If WC_Data.DataReaderHasColumn("MapDriveWebRoot", DataReader) = True Then obj.MapDriveWebRoot = WC_Data.GetDataReaderItemValue("MapDriveWebRoot", DataReader)
        If WC_Data.DataReaderHasColumn("ConfigFileText", DataReader) = True Then obj.ConfigFileText = WC_Data.GetDataReaderItemValue("ConfigFileText", DataReader)
        If WC_Data.DataReaderHasColumn("UserName", DataReader) = True Then obj.UserName = WC_Data.GetDataReaderItemValue("UserName", DataReader)
        If WC_Data.DataReaderHasColumn("Pass", DataReader) = True Then obj.Pass = WC_Data.GetDataReaderItemValue("Pass", DataReader)
        If WC_Data.DataReaderHasColumn("LicKey", DataReader) = True Then obj.LicKey = WC_Data.GetDataReaderItemValue("LicKey", DataReader)
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = CBool(WC_Data.GetDataReaderItemValue("Inactive", DataReader))
        If WC_Data.DataReaderHasColumn("FullWC", DataReader) = True Then obj.FullWC = CBool(WC_Data.GetDataReaderItemValue("FullWC", DataReader))
        If WC_Data.DataReaderHasColumn("Directory", DataReader) = True Then obj.Directory = CBool(WC_Data.GetDataReaderItemValue("Directory", DataReader))
        If WC_Data.DataReaderHasColumn("Calendar", DataReader) = True Then obj.Calendar = CBool(WC_Data.GetDataReaderItemValue("Calendar", DataReader))
        If WC_Data.DataReaderHasColumn("ENews", DataReader) = True Then obj.ENews = CBool(WC_Data.GetDataReaderItemValue("ENews", DataReader))
        If WC_Data.DataReaderHasColumn("Survey", DataReader) = True Then obj.Survey = CBool(WC_Data.GetDataReaderItemValue("Survey", DataReader))
        If WC_Data.DataReaderHasColumn("ReportWriter", DataReader) = True Then obj.ReportWriter = CBool(WC_Data.GetDataReaderItemValue("ReportWriter", DataReader))
        If WC_Data.DataReaderHasColumn("ProjectManagement", DataReader) = True Then obj.ProjectManagement = CBool(WC_Data.GetDataReaderItemValue("ProjectManagement", DataReader))
        If WC_Data.DataReaderHasColumn("Committees", DataReader) = True Then obj.Committees = CBool(WC_Data.GetDataReaderItemValue("Committees", DataReader))
        If WC_Data.DataReaderHasColumn("SQLServerIP", DataReader) = True Then obj.SQLServerIP = WC_Data.GetDataReaderItemValue("SQLServerIP", DataReader)
        If WC_Data.DataReaderHasColumn("AssemblyURL_2", DataReader) = True Then obj.AssemblyURL_2 = WC_Data.GetDataReaderItemValue("AssemblyURL_2", DataReader)
        If WC_Data.DataReaderHasColumn("FTPRoot", DataReader) = True Then obj.FTPRoot = WC_Data.GetDataReaderItemValue("FTPRoot", DataReader)
        If WC_Data.DataReaderHasColumn("FTPPathFromRootToCALLANIXFolder", DataReader) = True Then obj.FTPPathFromRootToCALLANIXFolder = WC_Data.GetDataReaderItemValue("FTPPathFromRootToCALLANIXFolder", DataReader)
        If WC_Data.DataReaderHasColumn("FTPUsername", DataReader) = True Then obj.FTPUsername = WC_Data.GetDataReaderItemValue("FTPUsername", DataReader)
        If WC_Data.DataReaderHasColumn("FTPPassword", DataReader) = True Then obj.FTPPassword = WC_Data.GetDataReaderItemValue("FTPPassword", DataReader)
        If WC_Data.DataReaderHasColumn("FTPUseSSL", DataReader) = True Then obj.FTPUseSSL = WC_Data.GetDataReaderItemValue("FTPUseSSL", DataReader)
        If WC_Data.DataReaderHasColumn("FTPRoot2", DataReader) = True Then obj.FTPRoot2 = WC_Data.GetDataReaderItemValue("FTPRoot2", DataReader)
        If WC_Data.DataReaderHasColumn("FTPPathFromRootToCALLANIXFolder2", DataReader) = True Then obj.FTPPathFromRootToCALLANIXFolder2 = WC_Data.GetDataReaderItemValue("FTPPathFromRootToCALLANIXFolder2", DataReader)
        If WC_Data.DataReaderHasColumn("FTPUsername2", DataReader) = True Then obj.FTPUsername2 = WC_Data.GetDataReaderItemValue("FTPUsername2", DataReader)
        If WC_Data.DataReaderHasColumn("FTPPassword2", DataReader) = True Then obj.FTPPassword2 = WC_Data.GetDataReaderItemValue("FTPPassword2", DataReader)
        If WC_Data.DataReaderHasColumn("FTPUseSSL2", DataReader) = True Then obj.FTPUseSSL2 = WC_Data.GetDataReaderItemValue("FTPUseSSL2", DataReader)
        If WC_Data.DataReaderHasColumn("SSL_HTTPS_URL", DataReader) = True Then obj.SSL_HTTPS_URL = WC_Data.GetDataReaderItemValue("SSL_HTTPS_URL", DataReader)
        If WC_Data.DataReaderHasColumn("SSL_HTTP_URL", DataReader) = True Then obj.SSL_HTTP_URL = WC_Data.GetDataReaderItemValue("SSL_HTTP_URL", DataReader)
        If WC_Data.DataReaderHasColumn("EntityManagement", DataReader) = True Then obj.EntityManagement = CBool(WC_Data.GetDataReaderItemValue("EntityManagement", DataReader))
        If WC_Data.DataReaderHasColumn("MaxEntitiesToManage", DataReader) = True Then obj.MaxEntitiesToManage = CInt(WC_Data.GetDataReaderItemValue("MaxEntitiesToManage", DataReader))
        If WC_Data.DataReaderHasColumn("CMS", DataReader) = True Then obj.CMS = CBool(WC_Data.GetDataReaderItemValue("CMS", DataReader))
        If WC_Data.DataReaderHasColumn("eCommerce", DataReader) = True Then obj.eCommerce = CBool(WC_Data.GetDataReaderItemValue("eCommerce", DataReader))
        If WC_Data.DataReaderHasColumn("ROSqlusername", DataReader) = True Then obj.ROSqlusername = WC_Data.GetDataReaderItemValue("ROSqlusername", DataReader)
        If WC_Data.DataReaderHasColumn("ROSqlPassword", DataReader) = True Then obj.ROSqlPassword = WC_Data.GetDataReaderItemValue("ROSqlPassword", DataReader)
        If WC_Data.DataReaderHasColumn("WebServer1ID", DataReader) = True Then obj.WebServer1ID = WC_Data.GetDataReaderItemValue("WebServer1ID", DataReader)
        If WC_Data.DataReaderHasColumn("WebServer2ID", DataReader) = True Then obj.WebServer2ID = WC_Data.GetDataReaderItemValue("WebServer2ID", DataReader)
        If WC_Data.DataReaderHasColumn("EmailServerUsername", DataReader) = True Then obj.EmailServerUsername = WC_Data.GetDataReaderItemValue("EmailServerUsername", DataReader)
        If WC_Data.DataReaderHasColumn("EmailServerPassword", DataReader) = True Then obj.EmailServerPassword = WC_Data.GetDataReaderItemValue("EmailServerPassword", DataReader)
        If WC_Data.DataReaderHasColumn("WebRootLocalPath", DataReader) = True Then obj.WebRootLocalPath = WC_Data.GetDataReaderItemValue("WebRootLocalPath", DataReader)
        If WC_Data.DataReaderHasColumn("LogFileLocalPath", DataReader) = True Then obj.LogFileLocalPath = WC_Data.GetDataReaderItemValue("LogFileLocalPath", DataReader)
        If WC_Data.DataReaderHasColumn("CapWiz", DataReader) = True Then obj.CapWiz = CBool(WC_Data.GetDataReaderItemValue("CapWiz", DataReader))
        If WC_Data.DataReaderHasColumn("ZipCodeLookUp", DataReader) = True Then obj.ZipCodeLookUp = CBool(WC_Data.GetDataReaderItemValue("ZipCodeLookUp", DataReader))
        If WC_Data.DataReaderHasColumn("Zip4LookUp", DataReader) = True Then obj.Zip4LookUp = WC_Data.GetDataReaderItemValue("Zip4LookUp", DataReader)
        If WC_Data.DataReaderHasColumn("WC_StandardVersion", DataReader) = True Then obj.WC_StandardVersion = WC_Data.GetDataReaderItemValue("WC_StandardVersion", DataReader)
        If WC_Data.DataReaderHasColumn("WC_Corp_ProfileID", DataReader) = True Then obj.WC_Corp_ProfileID = WC_Data.GetDataReaderItemValue("WC_Corp_ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("Internal", DataReader) = True Then obj.Internal = CBool(WC_Data.GetDataReaderItemValue("Internal", DataReader))
        If WC_Data.DataReaderHasColumn("WebsiteRootIsCALLANIXFolder", DataReader) = True Then obj.WebsiteRootIsCALLANIXFolder = CBool(WC_Data.GetDataReaderItemValue("WebsiteRootIsCALLANIXFolder", DataReader))
        If WC_Data.DataReaderHasColumn("Blog", DataReader) = True Then obj.Blog = WC_Data.GetDataReaderItemValue("Blog", DataReader)
        If WC_Data.DataReaderHasColumn("SocialNetwork", DataReader) = True Then obj.SocialNetwork = WC_Data.GetDataReaderItemValue("SocialNetwork", DataReader)
        If WC_Data.DataReaderHasColumn("StorageSpace", DataReader) = True Then obj.StorageSpace = WC_Data.GetDataReaderItemValue("StorageSpace", DataReader)
        If WC_Data.DataReaderHasColumn("URLManagement", DataReader) = True Then obj.URLManagement = WC_Data.GetDataReaderItemValue("URLManagement", DataReader)
        If WC_Data.DataReaderHasColumn("SEODirectory", DataReader) = True Then obj.SEODirectory = WC_Data.GetDataReaderItemValue("SEODirectory", DataReader)
        If WC_Data.DataReaderHasColumn("CMS2", DataReader) = True Then obj.CMS2 = CBool(WC_Data.GetDataReaderItemValue("CMS2", DataReader))
        If WC_Data.DataReaderHasColumn("UsesBeta", DataReader) = True Then obj.UsesBeta = CBool(WC_Data.GetDataReaderItemValue("UsesBeta", DataReader))
        If WC_Data.DataReaderHasColumn("BetaVersion", DataReader) = True Then obj.BetaVersion = WC_Data.GetDataReaderItemValue("BetaVersion", DataReader)
        If WC_Data.DataReaderHasColumn("LegacyDirectory", DataReader) = True Then obj.LegacyDirectory = CBool(WC_Data.GetDataReaderItemValue("LegacyDirectory", DataReader))
        If WC_Data.DataReaderHasColumn("ToolboxFramework", DataReader) = True Then obj.ToolboxFramework = CBool(WC_Data.GetDataReaderItemValue("ToolboxFramework", DataReader))
        ' CByte narrows Purgedata, so a stored value outside 0 to 255 throws an OverflowException
        ' while the row is being mapped.
        If WC_Data.DataReaderHasColumn("Purgedata", DataReader) = True Then obj.Purgedata = CByte(WC_Data.GetDataReaderItemValue("Purgedata", DataReader))
        ' CDate throws on a value it cannot read as a date. The exception stops the whole query
        ' that called this method, not just this one row.
        If WC_Data.DataReaderHasColumn("Purgedate", DataReader) = True Then obj.Purgedate = CDate(WC_Data.GetDataReaderItemValue("Purgedate", DataReader))
        If WC_Data.DataReaderHasColumn("BetaCode", DataReader) = True Then obj.BetaCode = CStr(WC_Data.GetDataReaderItemValue("BetaCode", DataReader))
        If WC_Data.DataReaderHasColumn("AlphaCode", DataReader) = True Then obj.AlphaCode = CStr(WC_Data.GetDataReaderItemValue("AlphaCode", DataReader))
        If WC_Data.DataReaderHasColumn("WCUpdateDate", DataReader) = True Then obj.WCUpdateDate = CDate(WC_Data.GetDataReaderItemValue("WCUpdateDate", DataReader))
        If WC_Data.DataReaderHasColumn("WCUpdateOverride", DataReader) = True Then obj.WCUpdateOverride = CBool(WC_Data.GetDataReaderItemValue("WCUpdateOverride", DataReader))
        ' Live is the last column mapped. A new Customer column shows up on customer objects only
        ' after a line for it is added to this method.
        If WC_Data.DataReaderHasColumn("Live", DataReader) = True Then obj.Live = CBool(WC_Data.GetDataReaderItemValue("Live", DataReader))

    End Sub
End Class
