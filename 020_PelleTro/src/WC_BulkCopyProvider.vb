' Wraps SqlBulkCopy behind WC_IBulkCopyProvider. Each call opens a new connection from the stored
' string, streams the reader's rows into the fixed destination table in batches of 5000, and
' closes the connection when the Using block ends.
Imports System.Data.SqlClient

' WC_IBulkCopyProvider is declared once, in IWC_Conversion.vb:
' Public Interface WC_IBulkCopyProvider
'     Sub WriteToServer(ByVal reader As IDataReader)
' End Interface

Public Class WC_SqlBulkCopyProvider
    Implements WC_IBulkCopyProvider

    Private ReadOnly _connectionString As String
    Private ReadOnly _destinationTableName As String

    Public Sub New(ByVal connectionString As String, ByVal destinationTableName As String)
        _connectionString = connectionString
        _destinationTableName = destinationTableName
    End Sub

    Public Sub WriteToServer(reader As IDataReader)
        Using oSqlConn As SqlConnection = New SqlConnection(_connectionString)
            oSqlConn.Open()
            Dim oSqlBulkCopy As New SqlBulkCopy(oSqlConn)

            oSqlBulkCopy.BatchSize = 5000
            oSqlBulkCopy.DestinationTableName = _destinationTableName

            oSqlBulkCopy.WriteToServer(reader)

        End Using
    End Sub

    ''' <summary>
    ''' The interface method forwards here, so both names behave the same.
    ''' </summary>
    Public Sub WriteToServer1(reader As IDataReader) Implements WC_IBulkCopyProvider.WriteToServer
        WriteToServer(reader)
    End Sub

End Class
