''' <summary>
''' Returns, as text, the value column of the first row whose lookup column equals the given string,
''' or an empty string when the table has no rows, either column is absent, or nothing matches;
''' single quotes are doubled and Nothing becomes empty before filtering.
''' </summary>
Public Module DataTableExtensions


    Public Function GetField(ByVal dtLookupTable As System.Data.DataTable, ByVal strValueField As String, ByVal strLookupField As String, ByVal strLookupFieldValue As String) As String
        Dim drLookupRecord As DataRow

        If dtLookupTable.Rows.Count = 0 OrElse Not dtLookupTable.Columns.Contains(strValueField) OrElse Not dtLookupTable.Columns.Contains(strLookupField) Then
            Return String.Empty
        End If
        drLookupRecord = dtLookupTable.Select(String.Format("{0} = '{1}'", strLookupField, If(strLookupFieldValue Is Nothing, String.Empty, strLookupFieldValue.Replace("'", "''")))).FirstOrDefault
        If drLookupRecord Is Nothing Then
            Return String.Empty
        End If
        Return drLookupRecord(strValueField).ToString
    End Function

End Module
