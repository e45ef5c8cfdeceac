''' <summary>
''' Reads bank IDs and names from the Banks table, optionally led by a blank entry, and reports
''' whether the table has any rows.
''' </summary>
Public Class IG_Banks
    Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
    Public Function GetBanks(Optional ByVal IncludeBlankRow As Boolean = True) As DataTable
        Dim dt As New DataTable("Banks")

        Try
            Dim col_BankID As New DataColumn("BankID", GetType(Integer))
            Dim col_BankName As New DataColumn("BankName", GetType(String))

            Dim objData As New IG_Data("")
            dt.Columns.Add(col_BankID)
            dt.Columns.Add(col_BankName)

            ' The blank row (ID 0, empty name) is added before Fill, so it stays first whatever
            ' order the query returns.
            If IncludeBlankRow Then
                Dim dr As DataRow = dt.NewRow
                dr.Item("BankID") = 0
                dr.Item("BankName") = ""
                dt.Rows.Add(dr)
            End If

            Dim strSql As String = "Select BankID, BankName From Banks Order By BankName"
            ' Fill appends into the existing table, matching the query's columns to BankID and
            ' BankName by name.
            objData.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

    Public Function HasBankRecords() As Boolean

        Dim bol As Boolean = False
        Try
            Dim objData As New IG_Data("")

            ' A count of zero leaves the result False, and any positive count makes it True.
            If CInt(objData.ExecuteScalarCommand("Select count(*) From Banks", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then bol = True
        Catch ex As Exception
            Throw ex
        End Try
        Return bol
    End Function
End Class
