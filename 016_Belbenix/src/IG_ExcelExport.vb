''' <summary>
''' Exports tabular data in two ways: to CSV text files that are then opened with the shell, or to a
''' new Excel workbook driven through late-bound COM automation. Data comes either from a named
''' table in a DataSet or from an Xceed GridControl. IndexToString turns numeric row and column
''' positions into A1-style cell references for the workbook methods. ExcelSafeString quotes each
''' field for the CSV methods. Building an instance switches the calling thread to en-US culture, so
''' every later ToString of numbers and dates on that thread is formatted that way.
''' </summary>
Public Class IG_ExcelExport
#Region " Constructors "

    ''' <summary>
    ''' Changes the culture of the whole current thread, not just this object, so conversions done
    ''' elsewhere on the thread afterwards also use en-US formatting.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#End Region
    ''' <summary>
    ''' Holds a single double-quote character; the VB literal doubles the quote inside the
    ''' delimiters.
    ''' </summary>
    Private mstr_Quotes As String = """"
    ''' <summary>
    ''' Builds a one- or two-letter column name from a 1-based column number, then appends the row.
    ''' For example, row 3, col 28: Int(27/26)=1 gives Chr(65)="A", and 27 Mod 26=1 gives "B", so
    ''' the result is "AB3". Col 26 stays single-letter "Z".
    ''' </summary>
    Public Function IndexToString(ByVal row As Long, ByVal col As Long) As String
        Dim colString As String = ""
        If col > 26 Then
            colString = Chr(65 + Int((col - 1) / 26) - 1)
        End If
        colString = colString & Chr(65 + ((col - 1) Mod 26))
        colString = colString & row
        Return colString
    End Function
    ''' <summary>
    ''' Writes the named table to ExcelExport.csv beside the executable, replacing any earlier file,
    ''' then opens it with the associated program. Any error is rethrown to the caller.
    ''' </summary>
    Public Sub CreateExcelFile_CSV(ByVal DataSet As DataSet, ByVal DataTable As String)
        Try

            'Create a strwriter object and also a filename to space
            Dim FilePath As String = Application.StartupPath & "\" + "ExcelExport.csv"
            Dim SW As New System.IO.StreamWriter(FilePath, False)

            'Loop through the columns and write them into the first row of the spreadsheet
            Dim I As Integer = 0
            Dim ColString As String = ""
            ' Builds the header line from column names, joining each quoted name with a comma only
            ' after the first.
            For Each C As DataColumn In DataSet.Tables.Item(DataTable).Columns
                If I = 0 Then
                    ColString = ExcelSafeString(DataSet.Tables.Item(DataTable).Columns(I).ToString())
                Else
                    ColString = ColString & "," & ExcelSafeString(DataSet.Tables.Item(DataTable).Columns(I).ToString())
                End If
                I += 1
            Next
            SW.WriteLine(ColString)

            'Loop through the rows and populate each with data
            For Each R As DataRow In DataSet.Tables.Item(DataTable).Rows
                Dim C As Integer = 0
                Dim RowString As String = ""
                ' Walks every value of the row by index; DBNull values turn into empty strings
                ' through ToString.
                Do Until C > R.ItemArray.GetUpperBound(0)
                    If C = 0 Then
                        RowString = ExcelSafeString(R.ItemArray.GetValue(C).ToString())
                    Else
                        RowString = RowString & "," & ExcelSafeString(R.ItemArray.GetValue(C).ToString())
                    End If
                    C += 1
                Loop
                SW.WriteLine(RowString)
            Next
            ' The writer must be closed before the file is opened, or the buffered text may not
            ' yet be on disk.
            SW.Close()
            SW = Nothing
            'Start the document.
            Process.Start(FilePath)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Wraps the text in quotes and doubles any quote inside it, so commas and quotes survive as
    ''' one CSV field. For example, a"b becomes "a""b".
    ''' </summary>
    Public Function ExcelSafeString(ByVal s As String) As String
        Return mstr_Quotes + s. _
          Replace(mstr_Quotes, mstr_Quotes + mstr_Quotes) + mstr_Quotes
    End Function
    ''' <summary>
    ''' Exports only visible grid columns, in the order of the Columns collection, to CSVExport.csv
    ''' beside the executable. Errors are shown in a message box rather than passed to the caller.
    ''' </summary>
    Public Sub CreateExcelFileFromXceedGrid_CSV(ByVal Grid As Xceed.Grid.GridControl)
        Dim stringBuilder As New System.Text.StringBuilder()

        Try
            Dim FilePath As String = Application.StartupPath & "\" + "CSVExport.csv"

            'Loop through the columns and write them into the first row of the spreadsheet
            Dim I As Integer = 0
            Dim ColString As String = ""
            Dim bFirstCol As Boolean = False
            For Each C As Xceed.Grid.Column In Grid.Columns
                If C.Visible Then
                    If Not bFirstCol Then
                        ' Uses the trimmed column title as the header; the flag keeps the first
                        ' field from getting a leading comma.
                        ColString = ExcelSafeString(C.Title.Trim())
                        bFirstCol = True
                    Else
                        ColString = ColString & "," & ExcelSafeString(C.Title.Trim())
                    End If
                End If
                I += 1
            Next
            stringBuilder.Append(ColString)

            'Loop through the rows and populate each with data
            Dim bFirstRow As Boolean = False
            For Each R As Xceed.Grid.DataRow In Grid.DataRows
                Dim RowString As String = ""
                bFirstRow = False
                For Each C As Xceed.Grid.Column In Grid.Columns
                    If C.Visible Then
                        Dim CellVal As String = ""
                        ' Reads each cell by the column's field name, so values line up with the
                        ' header even when hidden columns sit between them.
                        CellVal = R.Cells(C.FieldName).Value.ToString.Trim
                        If Not bFirstRow Then
                            RowString = ExcelSafeString(CellVal)
                            bFirstRow = True
                        Else
                            RowString = RowString & "," & ExcelSafeString(CellVal)
                        End If
                    End If
                Next
                ' Puts the newline before each row rather than after it, so the file has no
                ' trailing line break.
                stringBuilder.Append(vbNewLine & RowString)
            Next
            ' ASCII encoding writes characters outside that range as question marks.
            My.Computer.FileSystem.WriteAllText(FilePath, stringBuilder.ToString(), False, System.Text.Encoding.ASCII)
            'Start the document.
            Process.Start(FilePath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Copies the named table cell by cell into a new Excel workbook, then hands the visible
    ''' application to the user. An empty table ends the export with a message before Excel is
    ''' started.
    ''' </summary>
    Public Sub CreateExcelFile(ByVal DataSet As DataSet, ByVal DataTable As String)
        ''Check for data
        If DataSet.Tables.Item(DataTable).Rows.Count = 0 Then
            MessageBox.Show("The current dataset has no data.  The export has been canceled", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim oRng As Object
        Try
            'Start a new workbook
            oExcel = CreateObject("Excel.Application")
            oBook = oExcel.Workbooks.Add

            'Add Data...

            'Add table headers going cell by cell
            oSheet = oBook.ActiveSheet
            ' Formats the header row from A1 across as many columns as the table has.
            With oSheet.Range("A1", IndexToString(1, DataSet.Tables.Item(DataTable).Columns.Count))
                .Font.Bold = True
                .VerticalAlignment = 1
            End With
            Dim iColCount As Integer = 0
            For Each col As DataColumn In DataSet.Tables.Item(DataTable).Columns
                ' The "@" number format makes Excel keep the text exactly as written instead of
                ' converting it to numbers or dates.
                oSheet.Range(IndexToString(1, iColCount + 1)).NumberFormat = "@"
                oSheet.Range(IndexToString(1, iColCount + 1)).Value = DataSet.Tables.Item(DataTable).Columns.Item(iColCount).ToString
                iColCount = iColCount + 1
            Next

            'Add table data
            Dim iRowCount As Integer = 0
            For Each row As DataRow In DataSet.Tables.Item(DataTable).Rows
                For iColCount = 0 To DataSet.Tables.Item(DataTable).Columns.Count - 1
                    If (row.Item(iColCount).ToString Is Nothing) = False Then
                        oSheet.Range(IndexToString(iRowCount + 2, iColCount + 1)).NumberFormat = "@"
                        ' Data starts on sheet row 2, below the header, so sheet row equals
                        ' iRowCount + 2.
                        oSheet.Range(IndexToString(iRowCount + 2, iColCount + 1)).Value = row.Item(iColCount).ToString
                    End If
                Next
                iRowCount = iRowCount + 1
            Next

            'Auto-fit all the columns
            Dim sRange As String = IndexToString(DataSet.Tables.Item(DataTable).Rows.Count, DataSet.Tables.Item(DataTable).Columns.Count)
            ' Auto-fits whole columns and rows that touch the range from A1 to the corner computed
            ' from the table's row and column counts.
            oRng = oSheet.Range("A1", sRange) : oRng.EntireColumn.AutoFit : oRng.EntireRow.AutoFit

            'Show the opened workbook
            oExcel.Visible = True
            ' With UserControl set, Excel stays open under the user's control after the references
            ' here are released.
            oExcel.UserControl = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
            Exit Sub
        Finally
            ' Drops the COM references so the workbook stays owned by the user's Excel session.
            oRng = Nothing
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Writes the grid to a new Excel workbook in on-screen column order. Hidden columns are
    ''' skipped without leaving empty sheet columns. Errors are shown with the full base-exception
    ''' text.
    ''' </summary>
    Public Sub CreateExcelFileFromXceedGrid(ByVal Grid As Xceed.Grid.GridControl)
        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim oRng As Object
        Try
            ''Check for data
            If Grid.DataRows.Count = 0 Then
                MessageBox.Show("The current dataset has no data.  The export has been canceled", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Start a new workbook
            oExcel = CreateObject("Excel.Application")
            oBook = oExcel.Workbooks.Add

            'Add Data...

            'Add table headers going cell by cell
            oSheet = oBook.ActiveSheet
            With oSheet.Range("A1", IndexToString(1, Grid.Columns.Count))
                .Font.Bold = True
                .VerticalAlignment = 1
            End With
            Dim iHeaderIndex As Integer = 0
            Dim iColCount As Integer = 0
            ' For each display position, scans every column for the one whose VisibleIndex
            ' matches. Visible matches take the next free header cell, so headers follow the order
            ' the user sees.
            For iColCount = 0 To Grid.Columns.Count - 1
                For Each C As Xceed.Grid.Column In Grid.Columns
                    If C.VisibleIndex = iColCount Then
                        If C.Visible Then
                            oSheet.Range(IndexToString(1, iHeaderIndex + 1)).NumberFormat = "@"
                            oSheet.Range(IndexToString(1, iHeaderIndex + 1)).Value = C.Title.ToString
                            iHeaderIndex = iHeaderIndex + 1
                        End If
                    End If
                Next
            Next

            'Add table data
            Dim iRowCount As Integer = 0
            ' Counts visible columns already placed in this row; it sets the sheet column and also
            ' indexes R.Cells.
            Dim iColIndex As Integer = 0
            For Each R As Xceed.Grid.DataRow In Grid.DataRows
                iColIndex = 0
                For iColCount = 0 To Grid.Columns.Count - 1
                    For Each C As Xceed.Grid.Column In Grid.Columns
                        If C.VisibleIndex = iColCount Then
                            If C.Visible Then
                                ' A cell is written only when both the cell at position iColIndex
                                ' and the cell found by field name hold a value. The sheet column
                                ' still advances, so a skipped cell stays blank.
                                If R.Cells(iColIndex).Value Is Nothing = False Then
                                    If (R.Cells(C.FieldName).Value Is Nothing) = False Then
                                        oSheet.Range(IndexToString(iRowCount + 2, iColIndex + 1)).NumberFormat = "@"
                                        oSheet.Range(IndexToString(iRowCount + 2, iColIndex + 1)).Value = R.Cells(C.FieldName).Value.ToString
                                    End If
                                End If
                                iColIndex = iColIndex + 1
                            End If
                        End If
                    Next
                Next
                iColCount = 0
                iRowCount = iRowCount + 1
            Next

            'Auto-fit all the columns
            Dim sRange As String = IndexToString(Grid.DataRows.Count, Grid.Columns.Count)
            ' Auto-fits the range from A1 to the corner given by the data-row count and the total
            ' column count, hidden columns included.
            oRng = oSheet.Range("A1", sRange) : oRng.EntireColumn.AutoFit : oRng.EntireRow.AutoFit

            'Show the opened workbook
            oExcel.Visible = True
            oExcel.UserControl = True
        Catch ex As Exception
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK)
            Exit Sub
        Finally
            oRng = Nothing
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes visible grid columns, in display order, to a CSV at the caller's path, replacing any
    ''' earlier file. The file is then opened, and errors are rethrown.
    ''' </summary>
    Public Sub CreateCSVFileFromXceedGrid(ByVal Grid As Xceed.Grid.GridControl, ByVal FileName As String)

        Dim stringBuilder As New System.Text.StringBuilder()
        Try
            Dim FilePath As String = FileName

            'Loop through the columns and write them into the first row of the spreadsheet
            Dim I As Integer = 0
            Dim iColIndex As Integer = 0
            Dim ColString As String = ""
            Dim bFirstCol As Boolean = False
            Dim CellVal As String = ""
            'add headers to string builder
            For iHeaderCol As Integer = 0 To Grid.Columns.Count - 1
                For Each C As Xceed.Grid.Column In Grid.Columns
                    If C.VisibleIndex = iHeaderCol Then
                        If C.Visible Then
                            CellVal = ""
                            ' Unlike the other grid CSV export, the header here uses the column's
                            ' field name, not its title.
                            CellVal = C.FieldName.Trim()
                            If Not bFirstCol Then
                                ColString = ExcelSafeString(CellVal)
                                bFirstCol = True
                            Else
                                ColString = ColString & "," & ExcelSafeString(CellVal)
                            End If
                            I += 1
                        End If
                    End If
                Next
            Next
            stringBuilder.Append(ColString)

            'Loop through the rows and populate each with data
            Dim iRowCount As Integer = 0
            Dim iColCount As Integer = 0
            For Each R As Xceed.Grid.DataRow In Grid.DataRows
                Dim RowString As String = ""
                ' Resets the first-field flag so each row starts without a leading comma.
                bFirstCol = False
                iColIndex = 0
                For iColCount = 0 To Grid.Columns.Count - 1
                    For Each C As Xceed.Grid.Column In Grid.Columns
                        If C.VisibleIndex = iColCount Then
                            If C.Visible Then
                                ' A cell with no value adds no field at all, so that row has fewer
                                ' fields than the header.
                                If R.Cells(iColIndex).Value Is Nothing = False Then
                                    If (R.Cells(C.FieldName).Value Is Nothing) = False Then
                                        CellVal = ""
                                        CellVal = R.Cells(C.FieldName).Value.ToString.Trim
                                        If Not bFirstCol Then
                                            RowString = ExcelSafeString(CellVal)
                                            bFirstCol = True
                                        Else
                                            RowString = RowString & "," & ExcelSafeString(CellVal)
                                        End If
                                    End If
                                End If
                                iColIndex = iColIndex + 1
                            End If
                        End If
                    Next
                Next
                iColCount = 0
                iRowCount = iRowCount + 1
                ' Each row is prefixed with a newline, so the file ends without a trailing line
                ' break.
                stringBuilder.Append(vbNewLine & RowString)
            Next
            ' Written as ASCII, so characters outside that range become question marks.
            My.Computer.FileSystem.WriteAllText(FilePath, stringBuilder.ToString(), False, System.Text.Encoding.ASCII)
            'Start the document.
            Process.Start(FilePath)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region " Methods "

#End Region
End Class
