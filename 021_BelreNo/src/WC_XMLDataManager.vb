' Exports whole tables as a DataSet, or only their XSD schema, for a list of table names. Each
' accepted name gets its own data access object from the base class and its own DataTable. A name
' that fails the pattern or throws while loading is left out of the result.
Imports WelviNo

Public Class WC_XMLDataManager
    Inherits WC_DataManagerBase


    <WC_GatewayMethodOutputsXMLAttribute()> _
    Public Function GetXMLDataInTables(ByVal TableNames As List(Of String)) As DataSet
        Dim DS As New DataSet("WC_DataSet")
        For Each TableName As String In TableNames
            Try
                ' Accepts only word characters, dots and square brackets, such as dbo.Department
                ' or [dbo].[Department]. A name containing spaces or other characters is skipped.
                If Not System.Text.RegularExpressions.Regex.IsMatch(TableName, "^[\w\.\[\]]+$") Then Continue For
                Dim MyWCData As WC_Data = MyBase.InitializeDataAccessLayer
                Dim StrSql As String = "Select * From " & TableName
                Dim MyDataTable As New DataTable(TableName)
                Dim MyAdapter As SqlClient.SqlDataAdapter = MyWCData.GetDataAdapter(StrSql)
                MyAdapter.Fill(MyDataTable)
                ' A repeated name makes Add throw because the set already holds that table. The
                ' Catch drops it, so each table appears once.
                DS.Tables.Add(MyDataTable)
            Catch ex As Exception
            End Try
        Next
        Return DS
    End Function

    <WC_GatewayMethodOutputsXMLAttribute()> _
    Public Function GetXSDSchemaForTables(ByVal TableNames As List(Of String)) As String
        Dim DS As New DataSet("WC_DataSet")
        For Each TableName As String In TableNames
            Try
                If Not System.Text.RegularExpressions.Regex.IsMatch(TableName, "^[\w\.\[\]]+$") Then Continue For
                Dim MyWCData As WC_Data = MyBase.InitializeDataAccessLayer
                ' One row is enough for the adapter to create the columns, and the schema returned
                ' below is built from those columns.
                Dim StrSql As String = "Select top 1 * From " & TableName
                Dim MyDataTable As New DataTable(TableName)
                Dim MyAdapter As SqlClient.SqlDataAdapter = MyWCData.GetDataAdapter(StrSql)
                MyAdapter.Fill(MyDataTable)
                DS.Tables.Add(MyDataTable)
            Catch ex As Exception
            End Try
        Next
        Return DS.GetXmlSchema
    End Function
End Class
