' Builds a WC_DataQuery in code and checks the SQL text that
' WC_DataQueryManager.GetSQLForDataQuery produces for it.
Imports System.Text.RegularExpressions
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' The SQL a built (not raw) saved query runs: its filter fields, copied from the 006 model
    ''' into the 014 one, become the WHERE clause in filter-group order.
    ''' </summary>
    Public Class WC_DataQueryManagerTests

        <Fact>
        Public Sub A_built_query_filters_in_group_order()
            Dim objQuery As New TeltaTia.WC_DataQuery With {.FromTableView = "Profile_View"}
            objQuery.SelectFields.Add(New TeltaTia.WC_DataQueryField With {.FieldName = "Profile_ReportName", .DataType = GetType(String)})
            ' This filter is added first but sits in group 2, so it must come after the group-1
            ' filter below in the WHERE clause.
            objQuery.FilterFields.Add(New TeltaTia.WC_DataQueryField With {.FieldName = "Profile_City", .DataType = GetType(String), .FilterGroupID = 2,
                                      .FilterComparer = TeltaTia.WC_DataQueryField.FilterComparerEnum.EqualTo, .FilterValue_String = "Macon"})
            objQuery.FilterFields.Add(New TeltaTia.WC_DataQueryField With {.FieldName = "Profile_ReportName", .DataType = GetType(String), .FilterGroupID = 1,
                                      .FilterComparer = TeltaTia.WC_DataQueryField.FilterComparerEnum.StartsWith, .FilterValue_String = "Har"})

            ' Runs of whitespace are collapsed to single spaces, so the comparison ignores the
            ' line breaks and indentation of the generated SQL.
            Dim strSQL As String = Regex.Replace(New WC_DataQueryManager().GetSQLForDataQuery(objQuery), "\s+", " ").Trim

            ' StartsWith with 'Har' becomes LIKE 'Har%' and EqualTo becomes = 'Macon'. Each group
            ' is wrapped in parentheses, and the groups are joined by And.
            Assert.Equal("Select Profile_ReportName From Profile_View Where (Profile_ReportName LIKE 'Har%') And ( Profile_City = 'Macon')", strSQL)
        End Sub

    End Class

End Namespace
