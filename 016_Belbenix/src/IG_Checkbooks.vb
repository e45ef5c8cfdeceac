' Reads the Checkbooks table for display and lookup. GetCheckbooks returns a two-column table of
' checkbook IDs and names, optionally led by a blank row, and GetMDGPCheckbookID returns one
' checkbook's MDGPCheckbookID as text.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization

Public Class IG_Checkbooks

#Region "Constructors"
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
#End Region

    ''' <summary>
    ''' The columns are defined before Fill, so the adapter's columns, which have the same names,
    ''' match them and the fetched rows are appended after the optional blank row.
    ''' </summary>
    Public Function GetCheckbooks(Optional ByVal IncludeBlankRow As Boolean = True) As DataTable
        Dim dt As New DataTable("Accounts")

        Try
            Dim dcID As New DataColumn("CheckbookID", GetType(Integer))
            Dim dcName As New DataColumn("CheckbookName", GetType(String))
            Dim objData As New IG_Data("")

            dt.Columns.Add(dcID)
            dt.Columns.Add(dcName)

            ' The blank row has ID 0 and an empty name, and it stays first, ahead of the rows
            ' sorted by CheckbookName.
            If (IncludeBlankRow = True) Then
                Dim row As DataRow = dt.NewRow()
                row.Item("CheckbookID") = 0
                row.Item("CheckbookName") = ""
                dt.Rows.Add(row)
            End If

            Dim sql As String
            sql = "Select CheckbookID, CheckbookName From Checkbooks Order By CheckbookName"

            Dim da As SqlDataAdapter
            da = objData.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing)

            da.Fill(dt)

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' The integer id is concatenated into the WHERE clause, and the scalar result is returned
    ''' through ToString.
    ''' </summary>
    Public Function GetMDGPCheckbookID(ByVal CheckBookID As Integer) As String
        Dim objRet As Object
        Dim strRet As String = ""

        Try
            Dim objData As New IG_Data("")
            objRet = objData.ExecuteScalarCommand("Select MDGPCheckbookID from Checkbooks Where CheckbookID = " & CheckBookID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing)

            strRet = objRet.ToString
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strRet
    End Function

End Class
