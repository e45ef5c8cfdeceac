' Records each conversion run in SQL Server through a ConversionHeader row and its
' ConversionDetails message rows. StartConversion inserts the header and returns its new identity
' value. Callers pass that id to UploadMessageLogDetails, which tags every message row with it,
' and to EndConversion, which fills in the end date and total size on the same header. Each method
' opens and closes its own connection, so no state is shared between calls. GetDatabaseSize reads
' the file sizes of the database named in the connection string and returns them in megabytes.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_ConversionLogManager

    Public Sub UploadMessageLogDetails(ByVal connectionString As String, ByVal lstMessages As List(Of WC_ConversionMessage), ByVal convHeaderID As Integer)

        ' Built from a connection string, SqlBulkCopy opens and closes its own connection inside
        ' WriteToServer.
        Dim bulkCopy As New SqlBulkCopy(connectionString)
        Dim table1 As New DataTable
        table1.TableName = "ConversionDetails"
        ' This column is never filled below, so every row sends DBNull for it.
        table1.Columns.Add(New DataColumn("ConversionDetailID", GetType(Integer)))
        table1.Columns.Add(New DataColumn("ConversionHeaderID", GetType(Integer)))
        table1.Columns.Add(New DataColumn("Message", GetType(String)))
        table1.Columns.Add(New DataColumn("DateTimeStamp", GetType(DateTime)))

        For Each message As WC_ConversionMessage In lstMessages
            Dim myDataRow As DataRow = table1.NewRow()
            ' Left keeps at most the first 4000 characters, so a 5000-character message is stored
            ' as its first 4000. A Nothing message becomes an empty string.
            myDataRow("Message") = Left(message.Message, 4000)
            myDataRow("DateTimeStamp") = message.MessageDateTime
            myDataRow("ConversionHeaderID") = convHeaderID
            table1.Rows.Add(myDataRow)
        Next

        ' Each column maps to a destination column of the same name, so the target table must have
        ' all four names.
        For Each column As DataColumn In table1.Columns
            bulkCopy.ColumnMappings.Add(New SqlBulkCopyColumnMapping(column.ColumnName, column.ColumnName))
        Next

        bulkCopy.DestinationTableName = "ConversionDetails"
        ' Rows go to the server in groups of 5000, so 12,000 messages are sent as 5000, 5000 and
        ' 2000.
        bulkCopy.BatchSize = 5000
        bulkCopy.WriteToServer(table1)
        table1.Clear()
        table1.Dispose()
        table1 = Nothing

    End Sub

    Public Function StartConversion(ByVal connectionString As String, startDate As DateTime, CustomerID As Integer, ConversionType As String, Username As String, targetDb As String) As Integer

        Dim conn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim headerId As Integer = 0
        conn.ConnectionString = connectionString
        ' Both statements run in one batch, so SCOPE_IDENTITY returns the identity made by this
        ' insert and not one from another session.
        cmd.CommandText = "INSERT INTO ConversionHeader (StartDate, CustomerID, ConversionType, Username, TargetDatabase) Values(@startDate, @customerID, @conversionType, @username, @targetDb);SELECT SCOPE_IDENTITY();"
        cmd.Connection = conn
        da.InsertCommand = cmd

        cmd.Parameters.Add(New SqlClient.SqlParameter("@startDate", startDate))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@customerID", CustomerID))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@conversionType", ConversionType))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@username", Username))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@targetDb", targetDb))

        conn.Open()

        ' SCOPE_IDENTITY comes back as a decimal, which CType narrows to Integer.
        headerId = CType(da.InsertCommand.ExecuteScalar(), Integer)

        conn.Close()

        conn.Dispose()
        cmd.Dispose()
        da.Dispose()

        Return headerId

    End Function

    ''' <summary>
    ''' Writes batchSize into the TotalSize column. An id with no header row updates nothing and
    ''' raises no error.
    ''' </summary>
    Public Sub EndConversion(ByVal connectionString As String, ByVal convHeaderID As Integer, endDate As DateTime, batchSize As Integer)

        Dim conn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter

        conn.ConnectionString = connectionString
        cmd.CommandText = "UPDATE ConversionHeader SET EndDate = @endDate, TotalSize = @batchSize WHERE ConversionHeaderID = @convHeaderID"
        cmd.Connection = conn
        da.UpdateCommand = cmd

        cmd.Parameters.Add(New SqlClient.SqlParameter("@endDate", endDate))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@convHeaderID", convHeaderID))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@batchSize", batchSize))

        da.UpdateCommand.Connection.Open()
        da.UpdateCommand.ExecuteNonQuery()
        da.UpdateCommand.Connection.Close()

        conn.Dispose()
        cmd.Dispose()
        da.Dispose()

    End Sub

    Public Function GetDatabaseSize(ByVal connectionString As String) As Integer

        Dim size As Integer = 0

        Dim conn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        conn.ConnectionString = connectionString
        ' sysfiles.size counts 8 KB pages. Each file is turned into whole megabytes with integer
        ' division before summing, so 1000 pages gives 8000/1024 = 7.
        cmd.CommandText = "select sum((size*8)/1024) from sysfiles"
        cmd.Connection = conn
        da.SelectCommand = cmd

        da.SelectCommand.Connection.Open()
        size = CType(da.SelectCommand.ExecuteScalar(), Integer)
        da.SelectCommand.Connection.Close()

        conn.Dispose()
        cmd.Dispose()
        da.Dispose()

        Return size
    End Function
End Class
