' Drives a scan of client databases for messages to send. ScanAndSendMessages gets the active
' customer list from GetClientDBData and keeps only customers whose catalog name starts with a
' letter inside this service's configured start/end range. For each of these it builds a
' connection string, hands it to SendMessages and writes progress and counts to the event log.
' GetClientDBData serves the list from an XML cache file in the configured cache folder, and
' rebuilds the file from the AppManager database when it is missing or over an hour old.
' ServiceName is shared state: each scan sets it, and it keys both the range settings and every
' log entry.
Imports System.IO
Imports System.Configuration.ConfigurationSettings

Partial Public Class WC_Communication
    Inherits System.ComponentModel.Component

#Region "Public Interface"


#Region "Scan For And Send Messages"
    Public Property TestMode() As Boolean
        Get
            Return mbol_TestMode
        End Get
        Set(ByVal Value As Boolean)
            mbol_TestMode = Value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_ConnectionString = Value
        End Set
    End Property
    ''' <summary>
    ''' ScanAndSendMessages replaces this value with its own argument, so a value assigned
    ''' beforehand does not survive a scan.
    ''' </summary>
    Public Property ServiceName() As String
        Get
            Return mstr_ServiceName
        End Get
        Set(ByVal Value As String)
            mstr_ServiceName = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs one full pass over the customer list. Any exception inside the loop is caught once, at
    ''' the bottom, so a failure on one customer (a missing setting, a bad cast, a connection error
    ''' raised from SendMessages) ends the pass for all remaining customers and is logged as an
    ''' error.
    ''' </summary>
    Public Sub ScanAndSendMessages(ByVal ServiceName As String)
        Try

            ' Assigned before the event log is created because the log and the catch block both
            ' take their source from Me.ServiceName.
            Me.ServiceName = ServiceName
            Dim el As New WC_EventLog(Me.ServiceName)
            'Retrieve Client Data From The AppManager DB, Either From XML Or DB Caching Is Done In This Method.
            '---------------------------------------------------------------------------------------------------
            Dim dt As DataTable = GetClientDBData()
            '---------------------------------------------------------------------------------------------------

            Dim dr As DataRow
            For Each dr In dt.Rows
                'Skipping Scanning Of Clients Db's If It Is Not In The Differentiation Range In The Config File.
                '-----------------------------------------------------------------------------------------------
                Dim DBName As String = Left((dr("InitialCatalog").ToString.Trim.ToUpper), 1)
                ' The range settings are looked up per row under keys built from the service name,
                ' e.g. "Svc1_StartValue"; a missing key makes ToString throw and ends the scan.
                ' Example: StartValue "A", EndValue "M", catalog "hotelDB" gives "H", which is
                ' compared as a string and falls in range, while "zetaDB" gives "Z" and is
                ' skipped.
                Dim StartValue As String = AppSettings(ServiceName + "_StartValue").ToString.Trim.ToUpper
                Dim EndValue As String = AppSettings(ServiceName + "_EndValue").ToString.Trim.ToUpper
                '-----------------------------------------------------------------------------------------------

                If DBName >= StartValue And DBName <= EndValue Then

                    'Set Params For Each Client
                    If AppSettings("LogEachDBScan") Then
                        el.WriteToEventLog(ServiceName & " - " & _
                                           Date.Now.ToString & _
                                           ":  Sacnning " & _
                                           dr("InitialCatalog").ToString & _
                                           " For Messages - Customer ID " & _
                                           dr("CustomerID").ToString, WC_EventLog.EventType.EventInformation)
                    End If

                    Dim strConnection As String = ""
                    Dim CustID As String
                    Dim ServerName As String = dr("DatabaseServer").ToString
                    Dim DataCenterServer As String = dr("SQLServerIP").ToString
                    Dim bolUseDataCenter As Boolean = False
                    Dim strDatacenterPrefix As String
                    ' The data-center route is only considered when a DatacenterPrefix setting
                    ' exists and S_SendLocally is False. Example: prefix "dc" and DatabaseServer "
                    ' DC-SQL01" match after trimming and lowercasing, so the connection goes to
                    ' SQLServerIP instead of DatabaseServer.
                    If Not (AppSettings("DatacenterPrefix") Is Nothing) And _
                       S_SendLocally = False Then
                        strDatacenterPrefix = AppSettings("DatacenterPrefix").ToString.ToLower.Trim
                        If ServerName.ToLower.Trim.StartsWith(strDatacenterPrefix) Then
                            bolUseDataCenter = True
                        End If
                    End If

                    If bolUseDataCenter Then
                        ' Both branches build the same string and differ only in the data source.
                        ' The timeout setting passes through CType to Integer, so a non-numeric
                        ' value throws here instead of reaching the connection string.
                        strConnection = "data source=" & dr("SQLServerIP").ToString() & _
                                              ";initial catalog=" & dr("InitialCatalog").ToString() & _
                                              ";user id=" & dr("UserName").ToString() & _
                                              ";pwd=" & dr("Pass").ToString() & _
                                              ";Connect Timeout=" & CType(AppSettings("ConnectionTimeOut"), Integer).ToString()
                        DataCenterServer = dr("SQLServerIP").ToString
                    Else
                        strConnection = "data source=" & dr("DatabaseServer").ToString() & _
                                              ";initial catalog=" & dr("InitialCatalog").ToString() & _
                                              ";user id=" & dr("UserName").ToString() & _
                                              ";pwd=" & dr("Pass").ToString() & _
                                              ";Connect Timeout=" & CType(AppSettings("ConnectionTimeOut"), Integer).ToString()
                        DataCenterServer = dr("DatabaseServer").ToString
                    End If
                    If AppSettings("LogEachDBScan") Then
                        ' The password is replaced with asterisks before the connection string is
                        ' logged. The match uses the exact ";pwd=" text this method built.
                        el.WriteToEventLog(ServiceName & " - " & _
                                           Date.Now.ToString & _
                                           ":  Connection:  " & _
                                           strConnection.Replace(";pwd=" & dr("Pass").ToString(), ";pwd=*****"), WC_EventLog.EventType.EventInformation)
                    End If
                    Dim LicKey As String = dr("licKey").ToString
                    CustID = dr("CustomerID").ToString
                    ' The returned integer is treated as the number of messages sent for this
                    ' customer.
                    Dim result As Integer = SendMessages(strConnection, LicKey, Nothing, False, Nothing, Nothing)
                    ' A positive count is always logged, with the MessagesSent event type. Zero or
                    ' a negative value is logged only when LogEachDBScan is on, and then as plain
                    ' information.
                    If result > 0 Then
                        el.WriteToEventLog(ServiceName & " - " & _
                                           Date.Now.ToString & _
                                           ":  " & result.ToString & _
                                           " messages sent from " & dr("InitialCatalog").ToString & _
                                           " - Customer ID " & CustID, WC_EventLog.EventType.MessagesSent)
                    Else
                        If AppSettings("LogEachDBScan") Then
                            el.WriteToEventLog(ServiceName & " - " & _
                                               Date.Now.ToString & _
                                               ":  " & result.ToString & _
                                               " messages sent from " & dr("InitialCatalog").ToString & _
                                               " - Customer ID " & dr("CustomerID").ToString, _
                                               WC_EventLog.EventType.EventInformation)
                        End If
                    End If

                Else
                    ' Out-of-range customers fall through to the next row without connecting or
                    ' logging.
                    Continue For
                End If

            Next
            ' Reached only when the whole loop finishes; an exception jumps past it to the catch
            ' block.
            dt.Dispose()

        Catch err As Exception
            ' A new log object is needed here because the one declared inside Try is out of scope
            ' in Catch.
            Dim el As New WC_EventLog(Me.ServiceName)
            ' GetBaseException logs the innermost exception, which is usually the root cause when
            ' SendMessages or the data layer wraps errors.
            el.WriteToEventLog(ServiceName & " " & err.GetBaseException.ToString, _
                               WC_EventLog.EventType.EventError)
        Finally
        End Try

    End Sub
#End Region

#End Region

#Region "Scan And Send Messages Private Methods"
    ''' <summary>
    ''' Returns one row per active customer with name, ID, server, catalog, credentials, license
    ''' key, SQL server IP and data center. The caller reads every field through ToString, so it
    ''' does not depend on whether the columns come back typed (fresh query) or as read from XML
    ''' (cache).
    ''' </summary>
    Private Function GetClientDBData() As DataTable

        'Try To Retrieve The List Of Clients List From The File Cache If Exist.
        '----------------------------------------------------------------------
        Dim dtClientDB As New DataTable
        Try

            ' CacheFolder is joined with a fixed file name, so every service instance that shares
            ' the folder shares one cache file.
            Dim filename As String = AppSettings("CacheFolder") & "\AppManagerCustomerList.xml"
            Dim fileinfo As New FileInfo(filename)
            ' Example: if the file was last written at 09:00, a call at 10:05 compares it with
            ' 09:05, finds it older and rebuilds it; a call at 09:40 reads the cached copy.
            If Not fileinfo.Exists _
               Or (fileinfo.Exists And fileinfo.LastWriteTime < Date.Now.AddHours(-1)) Then
                'if cache file does not exists or is older than one hour. recreate the file.
                '---------------------------------------------------------------------------
                Dim dcCustomerName As New DataColumn("CustomerName", GetType(String))
                ' The columns are declared before Fill so their types are set up front. Fill
                ' matches result columns to these by name and appends any query column that has no
                ' match.
                Dim dcCustomerID As New DataColumn("CustomerID", GetType(Integer))
                Dim dcServer As New DataColumn("DatabaseServer", GetType(String))
                Dim dcInitialCatalog As New DataColumn("InitialCatalog", GetType(String))
                Dim dcUsername As New DataColumn("Username", GetType(String))
                Dim dcPassword As New DataColumn("Password", GetType(String))
                Dim dcLicensKey As New DataColumn("LicKey", GetType(String))
                Dim dcSQLServerIP As New DataColumn("SQLServerIP", GetType(String))
                Dim dcDataCenter As New DataColumn("DataCenter", GetType(String))

                dtClientDB.Columns.Add(dcCustomerName)
                dtClientDB.Columns.Add(dcCustomerID)
                dtClientDB.Columns.Add(dcServer)
                dtClientDB.Columns.Add(dcInitialCatalog)
                dtClientDB.Columns.Add(dcUsername)
                dtClientDB.Columns.Add(dcPassword)
                dtClientDB.Columns.Add(dcLicensKey)
                dtClientDB.Columns.Add(dcSQLServerIP)
                dtClientDB.Columns.Add(dcDataCenter)

                Dim strDataCenter As String = ""
                ' A non-empty DataCenter setting limits the list to customers whose server maps to
                ' that data center; without it, all active customers are returned.
                If Not AppSettings("DataCenter") Is Nothing Then
                    strDataCenter = AppSettings("DataCenter").ToString.Trim.ToUpper
                End If

                Dim strCMD As String = ""

                If strDataCenter.Trim <> "" Then
                    ' The data center of each customer is looked up in Servers by trimmed server
                    ' name, and ISNULL turns "no match" into an empty string. Single quotes in the
                    ' setting are doubled so the value stays a SQL string literal.
                    strCMD = "Select CustomerName, CustomerID, DatabaseServer, InitialCatalog, Username, Pass, LicKey, SQLServerIP, " & _
                                                   "ISNULL((Select Servers.DataCenter From Servers " & _
                                                   "Where ltrim(rtrim(Servers.DB_AdminDataSourceName)) = ltrim(rtrim(Customer.DataBAseServer))), '') As DataCenter " & _
                                                   "From Customer Where Inactive = 0 " & _
                                                   "And ISNULL((Select Servers.DataCenter From Servers " & _
                                                   "Where ltrim(rtrim(Servers.DB_AdminDataSourceName)) = ltrim(rtrim(Customer.DataBAseServer))), '') " & _
                                                   "= '" & strDataCenter.Replace("'", "''") & "' Order By CustomerName"
                Else
                    strCMD = "Select CustomerName, CustomerID, DatabaseServer, InitialCatalog, Username, Pass, LicKey, SQLServerIP, " & _
                                                   "ISNULL((Select Servers.DataCenter From Servers " & _
                                                   "Where ltrim(rtrim(Servers.DB_AdminDataSourceName)) = ltrim(rtrim(Customer.DataBAseServer))), '') As DataCenter " & _
                                                   "From Customer Where Inactive = 0 Order By CustomerName"
                End If

                Dim db As New WC_Data(mstr_AppManagerConnectionString)
                ' The customer query can be slow across all customers, so it gets a longer command
                ' timeout than the data layer's default.
                db.SetCommandTimeout(600)
                db.GetDataAdapter(strCMD).Fill(dtClientDB)
                db.Dispose()
                Dim ds As New DataSet
                ds.Tables.Add(dtClientDB)
                ' The table is wrapped in a DataSet because WriteXml is called on the DataSet, and
                ' the file is overwritten in place. Its write time then restarts the one-hour
                ' window.
                ds.WriteXml(filename)
            Else
                'Get DataTable From Xml File Cache
                '---------------------------------
                Dim ds As New DataSet()
                ds.ReadXml(filename)
                ' The cache file holds a single table, so the first table read back is the
                ' customer list.
                dtClientDB = ds.Tables(0)

            End If

        Catch ex As Exception
            ' Errors are not handled here; they reach ScanAndSendMessages, which logs them and
            ' stops the scan.
            Throw ex
        End Try
        Return dtClientDB
        '----------------------------------------------------------------------
    End Function

#End Region

#Region "Custom Events"

    'Defines The Update Event 

#End Region

End Class
