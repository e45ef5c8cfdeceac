Namespace WC_Library

    ''' <summary>
    ''' Writes rows of text as an Excel spreadsheet (SpreadsheetML, which Excel opens directly) in
    ''' the temp folder and opens it with the program the system associates with the file.
    ''' </summary>
    Public Class WC_Excel

        Public Sub CreateExcelFile(ByVal ColumnHeaders As List(Of String), ByVal Values As List(Of List(Of String)))
            Dim lstr_FileName As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "export" + Date.Now.Ticks.ToString + ".xml")
            System.IO.File.WriteAllText(lstr_FileName, GetSpreadsheetXml(ColumnHeaders, Values), System.Text.Encoding.UTF8)
            Process.Start(lstr_FileName)
        End Sub

        ''' <summary>
        ''' The workbook text: one worksheet, the headings as its first row, then one row per record.
        ''' </summary>
        Public Function GetSpreadsheetXml(ByVal ColumnHeaders As List(Of String), ByVal Values As List(Of List(Of String))) As String
            Dim ns As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim lobj_Table As New XElement(ns + "Table")
            Dim lobj_Rows As New List(Of List(Of String))
            If ColumnHeaders IsNot Nothing Then lobj_Rows.Add(ColumnHeaders)
            If Values IsNot Nothing Then lobj_Rows.AddRange(Values)
            For Each lobj_Record As List(Of String) In lobj_Rows
                lobj_Table.Add(New XElement(ns + "Row",
                    lobj_Record.Select(Function(v) New XElement(ns + "Cell",
                        New XElement(ns + "Data", New XAttribute(ns + "Type", "String"), If(v, ""))))))
            Next
            Dim lobj_Book As New XElement(ns + "Workbook",
                New XAttribute("xmlns", ns.NamespaceName),
                New XAttribute(XNamespace.Xmlns + "ss", ns.NamespaceName),
                New XElement(ns + "Worksheet", New XAttribute(ns + "Name", "Sheet1"), lobj_Table))
            Return New XDeclaration("1.0", "utf-8", Nothing).ToString() + Environment.NewLine + lobj_Book.ToString()
        End Function

    End Class

End Namespace
