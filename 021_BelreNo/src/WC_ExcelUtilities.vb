' Reads Excel workbooks into DataSets through OLE DB, and writes tables out either as quoted CSV
' text or into a new workbook in a running Excel instance driven by late-bound COM automation.
' IndexToString turns 1-based row and column numbers into A1-style references, which the
' automation routines use to put headers in row 1 and data from row 2 on. ExcelSafeString quotes
' every CSV field. The server CSV path runs GetExcelCSV, then CreateCSVFileOnServer, which saves
' the text in the temp folder from WC_SystemURLManager and returns its root-relative path; no
' method keeps state between calls.
Imports WelviNo
Imports System
Imports System.IO

Public Class WC_ExcelUtilities


    ''' <summary>
    ''' Opens the file through OLE DB, picks one worksheet, selects all of its rows into
    ''' ds.Tables(0), then trims every cell's text and every column name. A blank WorksheetName
    ''' takes the first table the schema lists. A given name is matched case-insensitively against
    ''' TABLE_NAME, so it must be written as the provider reports it (the default uses the form
    ''' Sheet1$).
    ''' </summary>
    Public Shared Function GetExcelFileAsDataset(FilePath As String, Optional WorksheetName As String = "") As DataSet
        Dim ds As New DataSet
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing

        Dim f As New FileInfo(FilePath)

        ' Checked before connecting so a missing path raises a plain message rather than a
        ' provider error.
        If f.Exists = False Then Throw New Exception("File not found.")

        Dim connString As String = ""
        ' Only the .xlsx extension selects the ACE provider; every other extension, .xls or not,
        ' goes to the Jet provider.
        If f.Extension.ToLower.Trim = ".xlsx" Then
            connString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FilePath & ";Extended Properties=Excel 12.0"
        Else
            connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePath & ";Extended Properties=Excel 8.0"
        End If

        'Default sheet
        Dim strSheetName As String = "[Sheet1$]"

        Try
            cn = New OleDb.OleDbConnection(connString)
            cn.Open()


            ' Restricting the fourth schema column to "TABLE" lists the worksheets and named
            ' ranges that the provider exposes as tables.
            Dim schemaTable As DataTable = cn.GetOleDbSchemaTable(
                System.Data.OleDb.OleDbSchemaGuid.Tables, _
                New Object() {Nothing, Nothing, Nothing, "TABLE"})

            If schemaTable.Rows.Count = 0 Then
                Throw New Exception("This workbook has no valid worksheets.")
            Else
                'get the selected worksheet
                If WorksheetName.Trim <> "" Then
                    Dim blnWorksheetFound = False
                    For Each dr As DataRow In schemaTable.Rows
                        ' The loop does not stop at a match, so if several rows match, the last
                        ' one sets strSheetName.
                        If dr("TABLE_NAME").ToString.Trim.ToUpper = WorksheetName.Trim.ToUpper Then
                            strSheetName = "[" & dr("TABLE_NAME").ToString.Trim.ToUpper & "]"
                            blnWorksheetFound = True
                        End If
                    Next
                    If blnWorksheetFound = False Then
                        Throw New Exception("The specified worksheet was not found.")
                    End If
                Else
                    'get the first worksheet
                    strSheetName = "[" & schemaTable.Rows(0)("TABLE_NAME").ToString & "]"
                End If
            End If

            'Fill the dataset with the selected datatable
            Dim queryString As String = "SELECT * FROM " & strSheetName
            Dim dataAdapter As New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(queryString, cn))

            ' Fill adds a single table here, which is why the code below addresses it as
            ' Tables(0).
            dataAdapter.Fill(ds)

            For Each dr As DataRow In ds.Tables(0).Rows
                dr.BeginEdit()
                For Each c As DataColumn In ds.Tables(0).Columns
                    ' Each cell is overwritten with the trimmed string form of its current value;
                    ' DBNull cells give an empty string.
                    dr(c.ColumnName) = dr(c.ColumnName).ToString.Trim
                Next
                dr.EndEdit()
            Next

            For Each dr As DataColumn In ds.Tables(0).Columns
                ' Trimming lets callers look up a column by its visible header text even when the
                ' sheet's header cell has stray spaces.
                dr.ColumnName = dr.ColumnName.Trim
            Next

            cn.Close()

        Catch ex As Exception
            Throw ex
        Finally
            ' Reached on both paths: after success the connection is already closed, while after
            ' an exception this closes a connection that was left open.
            If cn IsNot Nothing AndAlso cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Returns at most two letters, so it covers columns 1 to 702. Example: row 5, col 28 gives
    ''' Int(27/26)=1, so the first letter is Chr(65+1-1)="A". Then 27 Mod 26=1 gives Chr(66)="B",
    ''' and the result is "AB5". Example: row 1, col 3 skips the first letter and gives "C1".
    ''' </summary>
    Public Shared Function IndexToString(ByVal row As Long, ByVal col As Long) As String
        Dim ret As String = ""

        'Convert the column number to a two letter string
        If col > 26 Then
            ret = Chr(65 + Int((col - 1) / 26) - 1)
        End If
        ret += Chr(65 + ((col - 1) Mod 26))

        'Add the row number
        ret &= row

        Return ret
    End Function

    ''' <summary>
    ''' Writes a header line of column names, then one line per row, each field wrapped by
    ''' ExcelSafeString and comma-separated. Passing False to StreamWriter overwrites any existing
    ''' file at OutputFilename.
    ''' </summary>
    Public Shared Sub CreateExcelFile_CSV(ByVal DataSet As DataSet, ByVal DataTable As String, ByVal OutputFilename As String)
        Try
            'Add the new filename as an output
            Dim filename As String = OutputFilename
            'Open the file
            Dim sw As New StreamWriter(filename, False)

            'Write the Columns to the first line of the file
            Dim iColCount As Integer = 0
            Dim strLine As String = ""

            'Write the header
            For Each c As DataColumn In DataSet.Tables(DataTable).Columns
                If iColCount = 0 Then
                    ' Columns(iColCount) is the same column as c; its ToString is the column name
                    ' for ordinary columns.
                    strLine = ExcelSafeString(DataSet.Tables(DataTable).Columns(iColCount).ToString)
                Else
                    strLine += "," & ExcelSafeString(DataSet.Tables(DataTable).Columns(iColCount).ToString)
                End If
                iColCount += 1
            Next ' column

            'Write the header
            sw.WriteLine(strLine)

            'Write the values
            For Each dr As DataRow In DataSet.Tables(DataTable).Rows
                ' rownum here counts column positions within the row, from 0 to the item array's
                ' upper bound.
                Dim rownum As Integer = 0
                Dim strRowItems As String = ""

                'Write each column
                Do While rownum <= dr.ItemArray.GetUpperBound(0)
                    'Get the value
                    If rownum = 0 Then
                        ' DBNull values turn into an empty quoted field ("").
                        strRowItems = ExcelSafeString(dr.ItemArray.GetValue(rownum).ToString)
                    Else
                        strRowItems += "," & ExcelSafeString(dr.ItemArray.GetValue(rownum).ToString)
                    End If
                    rownum += 1
                Loop ' Row columns

                'Done with this row
                sw.WriteLine(strRowItems)
            Next
            ' Close flushes the buffered text to disk and releases the file.
            sw.Close()

            'Dispose of the StreamWriter
            sw = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the text in double quotes and doubles any quote inside, so commas and line breaks stay
    ''' within one CSV field; for example, He said "hi" becomes "He said ""hi""".
    ''' </summary>
    Public Shared Function ExcelSafeString(s As String) As String
        Dim demQuote As String = """"
        Return demQuote & s.Replace(demQuote, demQuote & demQuote) & demQuote
    End Function

    ''' <summary>
    ''' Starts a new Excel instance by late binding and adds a workbook. Row 1 gets the bold column
    ''' names, the rows below get the cell text, then the used columns and rows are autofitted and
    ''' Excel is handed to the user. An empty table is rejected before Excel is started.
    ''' </summary>
    Public Sub CreateExcelFile(ByVal DataSet As DataSet, ByVal DataTable As String)
        If DataSet.Tables(DataTable).Rows.Count = 0 Then Throw New Exception("The current dataset has no data.")
        Dim objApp, objSheet
        Try
            objApp = CreateObject("Excel.Application")
            objSheet = objApp.Workbooks.Add.ActiveSheet

            ' The header range spans A1 to the last header cell; for example, 3 columns gives
            ' A1:C1.
            With objSheet.Range("A1", IndexToString(1, DataSet.Tables(DataTable).Columns.Count))
                .Font.Bold = True
                .VerticalAlignment = 1
            End With

            'Write the header
            Dim i As Integer = 0
            For Each c As DataColumn In DataSet.Tables(DataTable).Columns
                With objSheet.Range(IndexToString(1, i + 1))
                    ' "@" is Excel's Text number format, so each value stays as written rather
                    ' than being reinterpreted as a number or date.
                    .NumberFormat = "@"
                    .Value = DataSet.Tables(DataTable).Columns(i).ToString
                End With
                i += 1
            Next ' column

            Dim j As Integer = 0
            For Each dr As DataRow In DataSet.Tables(DataTable).Rows
                Dim iCheck As Integer = 0
                Do While iCheck <= DataSet.Tables(DataTable).Columns.Count - 1
                    If dr(iCheck).ToString Is Nothing = False Then
                        ' j+2 skips the header row, so the first data row (j=0) lands in row 2.
                        With objSheet.Range(IndexToString(j + 2, iCheck + 1))
                            .NumberFormat = "@"
                            .Value = dr(iCheck).ToString
                        End With
                    End If
                    iCheck += 1
                Loop ' Row columns
                j += 1
            Next
            Dim strRange = IndexToString(DataSet.Tables(DataTable).Rows.Count, DataSet.Tables(DataTable).Columns.Count)
            With objSheet.Range("A1", strRange)
                .EntireColumn.AutoFit()
                .EntireRow.AutoFit()
            End With
            ' Making the application visible and user-controlled leaves the workbook open after
            ' this code drops its references in Finally.
            objApp.Visible = True
            objApp.UserControl = True
        Catch ex As Exception
            Throw ex
        Finally
            objSheet = Nothing
            objApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Column headers come from the first item's GetAllObjectProperties, and that same property
    ''' list is read from every item by name. Each item is cast to WC_DataStructureBase by the For
    ''' Each, so an item of another type stops the export with a cast error.
    ''' </summary>
    Public Sub CreateExcelFile(ByVal WC_DataStructureBaseArrayList As System.Collections.ArrayList)
        Dim objArray As System.Collections.ArrayList = WC_DataStructureBaseArrayList
        If objArray.Count = 0 Then Throw New Exception("The current object list has no data.")
        Dim objApp, objSheet
        Try
            objApp = CreateObject("Excel.Application")
            objSheet = objApp.Workbooks.Add.ActiveSheet

            'Write the header
            Dim objList = CType(objArray(0), WC_DataStructureBase).GetAllObjectProperties()

            'Create the range based on the number of properties in the object
            With objSheet.Range("A1", IndexToString(1, objList.Count))
                .Font.Bold = True
                .VerticalAlignment = 1
            End With

            'Represents a single properties of a WelviNo object
            Dim i As Integer = 0
            For Each objProperty In objList
                With objSheet.Range(IndexToString(1, i + 1))
                    .NumberFormat = "@"
                    .Value = objProperty.PropertyName
                End With
                i += 1
            Next

            'Represents a single object in the arraylist
            Dim j As Integer = 0
            Dim objValue As Object
            For Each obj As WC_DataStructureBase In objArray
                'Represents each property for this object
                Dim iCheck As Integer = 0
                For Each objProperty In objList
                    objValue = obj.GetObjectPropertyValue(objProperty.PropertyName)
                    ' A missing property value is replaced by the default value for the property's
                    ' type, so the cell gets that default's text and ToString is never called on
                    ' Nothing.
                    If objValue Is Nothing Then
                        objValue = WC_DataStructureBase.GetObjectDefaultValue(objProperty.PropertyType)
                    End If
                    With objSheet.Range(IndexToString(j + 2, iCheck + 1))
                        .NumberFormat = "@"
                        .Value = objValue.ToString
                    End With
                    iCheck += 1
                Next ' Row columns
                j += 1
            Next
            ' The autofit range uses the item count as its last row and the property count as its
            ' last column.
            Dim strEndIndex = IndexToString(objArray.Count, objList.Count)
            With objSheet.Range("A1", strEndIndex)
                .EntireColumn.AutoFit()
                .EntireRow.AutoFit()
            End With
            objApp.Visible = True
            objApp.UserControl = True
        Catch ex As Exception
            Throw ex
        Finally
            objSheet = Nothing
            objApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' An empty Values list is given one row of blank strings, which changes the caller's list. The
    ''' sheet then shows the headers over one empty data row.
    ''' </summary>
    Public Sub CreateExcelFile(ByVal ColumnHeaders As List(Of String), ByVal Values As List(Of List(Of String)))
        If Values.Count = 0 Then
            Dim objBlank As New List(Of String)
            For Each strColumn In ColumnHeaders
                objBlank.Add("")
            Next
            Values.Add(objBlank)
        End If

        Dim objApp, objSheet
        Try
            objApp = CreateObject("Excel.Application")
            objSheet = objApp.Workbooks.Add.ActiveSheet

            'Header Columns
            With objSheet.Range("A1", IndexToString(1, ColumnHeaders.Count))
                .Font.Bold = True
                .VerticalAlignment = 1
            End With

            'Represents a single properties of a WelviNo object
            Dim i As Integer = 0
            For Each strColumn In ColumnHeaders
                With objSheet.Range(IndexToString(1, i + 1))
                    .NumberFormat = "@"
                    .Value = strColumn
                End With
                i += 1
            Next

            'Represents each row
            Dim j As Integer = 0
            For Each ValueRow In Values
                'Represents each value in the row
                Dim iCheck As Integer = 0
                ' Each value is written at its own position in the row, so a row longer than
                ' ColumnHeaders spills into columns that have no header.
                For Each RowValue In ValueRow
                    With objSheet.Range(IndexToString(j + 2, iCheck + 1))
                        .NumberFormat = "@"
                        .Value = RowValue
                    End With
                    iCheck += 1
                Next ' Row columns
                j += 1
            Next

            'Autofit
            Dim strEndIndex = IndexToString(Values.Count, ColumnHeaders.Count)
            With objSheet.Range("A1", strEndIndex)
                .EntireColumn.AutoFit()
                .EntireRow.AutoFit()
            End With
            objApp.Visible = True
            objApp.UserControl = True
        Catch ex As Exception
            Throw ex
        Finally
            objSheet = Nothing
            objApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the header line followed by one line per row, each row starting with a newline, so
    ''' the text has no trailing newline. Nothing values become empty fields. Text that looks like
    ''' an ISO date-time is rewritten as a short date.
    ''' </summary>
    Public Function GetExcelCSV(ColumnHeaders As List(Of String), Values As List(Of List(Of Object))) As String
        Dim str As New System.Text.StringBuilder("")
        Try
            Dim iColCount As Integer = 0
            Dim strHeader As String = ""

            'Write the header
            For Each c In ColumnHeaders
                If iColCount = 0 Then
                    strHeader = ExcelSafeString(c)
                Else
                    strHeader += "," & ExcelSafeString(c)
                End If
                iColCount += 1
            Next ' column

            str.Append(strHeader)

            'Write the values
            For Each dr As List(Of Object) In Values
                Dim rownum As Integer = 0
                Dim strRowItems As String = ""

                'Write each column
                Do While rownum <= dr.Count - 1
                    'Get the value
                    Dim strValue As String = ""
                    If dr(rownum) Is Nothing = False Then
                        strValue = dr(rownum).ToString()
                    End If

                    Dim format As New Newtonsoft.Json.Converters.IsoDateTimeConverter()

                    'logic to display date in ISO format
                    If strValue.Length >= 10 AndAlso strValue.Contains("T") Then

                        Try
                            Dim strYear As String = Left(strValue, 4)
                            Dim strMonth As String = Mid(strValue, 6, 2)
                            Dim strDate As String = Mid(strValue, 9, 2)

                            If WC_TextUtilities.IsOnlyNumericCharacters(strYear) And _
                                    WC_TextUtilities.IsOnlyNumericCharacters(strMonth) And _
                                    WC_TextUtilities.IsOnlyNumericCharacters(strDate) Then

                                Dim objDate As DateTime = Nothing

                                ' TryParse reads the month/day/year string by the current culture.
                                ' If parsing fails, strValue is left as it was, and any exception
                                ' in this block is swallowed for the same effect.
                                If DateTime.TryParse(strMonth + "/" + strDate + "/" + strYear, objDate) Then
                                    strValue = objDate.ToShortDateString()
                                End If

                            End If
                        Catch ex As Exception

                        End Try
                    End If

                    If rownum = 0 Then
                        strRowItems = ExcelSafeString(strValue)
                    Else
                        strRowItems += "," & ExcelSafeString(strValue)
                    End If

                    rownum += 1
                Loop ' Row columns

                'Done with this row
                str.Append(ControlChars.NewLine & strRowItems)
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return str.ToString
    End Function

    ''' <summary>
    ''' Builds the local path from the temp folder and the given name, writes the CSV text there,
    ''' overwriting any existing file, and returns the matching root-relative path, joined with "/"
    ''' for use as a URL.
    ''' </summary>
    Public Function CreateCSVFileOnServer(ColumnHeaders As List(Of String), Values As List(Of List(Of Object)), FileNameWithExtension As String) As String
        Dim objURL As New WC_SystemURLManager
        Dim filename As String = FileNameWithExtension
        Dim filepath As String = objURL.GetTempFolder_FullyQualifiedLocalPath & "\" & filename
        Dim FileContents As String = GetExcelCSV(ColumnHeaders, Values)
        My.Computer.FileSystem.WriteAllText(filepath, FileContents, False)
        Return objURL.GetTempFolder_RootRelative & "/" & filename
    End Function

    'this method preserves backwards compatibility - uses the current milliseconds as file name
    Public Function CreateCSVFileOnServer(ColumnHeaders As List(Of String), Values As List(Of List(Of Object))) As String
        Dim objURL As New WC_SystemURLManager
        Dim strpath As String = objURL.GetTempFolder_FullyQualifiedLocalPath
        ' Millisecond is 0 to 999. While that name is taken, a random amount below 1000 is added
        ' to num, rounded on assignment to the Integer, until no file with the name exists.
        Dim num As Integer = System.DateTime.Now.Millisecond
        Dim filename As String = "WC_Data_" & num & ".csv"
        While New FileInfo(objURL.GetTempFolder_FullyQualifiedLocalPath & "\" & filename).Exists
            num += New Random().NextDouble * 1000
            filename = "WC_Data_" & num & ".csv"
        End While
        Return CreateCSVFileOnServer(ColumnHeaders, Values, filename)
    End Function

    Public Function CreateExcelCSVFileOnServer(ColumnHeaders As List(Of String), Values As List(Of List(Of Object))) As String
        ' The content is the same CSV text as the other overloads, only under an .xls name, and a
        ' file already holding that name is overwritten.
        Return CreateCSVFileOnServer(ColumnHeaders, Values, "WC_Data_" & System.DateTime.Now.Millisecond.ToString & ".xls")

    End Function

End Class
