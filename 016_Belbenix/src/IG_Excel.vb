Imports System.Data.OleDb

Public Class IG_Excel
#Region " Constructors "

    ''' <summary>
    ''' Setting CurrentCulture changes the whole calling thread, not just this object, so later
    ''' number and date formatting on that thread uses en-US.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#End Region

#Region " Methods "

    ''This method queries an Excel worksheet, sends the data to a datatable 
    ''in a DataSet and returns the DataSet.  
    Function GetExcelFileAsDataset(ByVal FilePath As String, Optional ByVal WorksheetName As String = "") As DataSet
        Dim oDS As DataSet = New DataSet
        Dim oFile As New System.IO.FileInfo(FilePath)

        'Determine if the file exists
        If Not oFile.Exists Then
            Throw New Exception("File not found.")
        End If

        'Build a connection string based on the extension of the file
        Dim oConStr As String = ""
        ' Only .xlsx goes to the ACE provider; every other extension, .xls, .xlsm or anything
        ' else, is opened with Jet as an Excel 8.0 file.
        If oFile.Extension.ToLower().Trim() = ".xlsx" Then
            oConStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FilePath & ";Extended Properties=Excel 12.0"
        Else
            oConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePath & ";Extended Properties=Excel 8.0"
        End If

        Dim oSheetName As String = "[Sheet1$]"
        Dim oConn As OleDbConnection
        Try
            'Connect to the excel file using the proper object model
            oConn = New OleDbConnection(oConStr)

            'Open the connection
            oConn.Open()

            'Retrieve worksheet schema information from the Excel file
            Dim oDT As DataTable = oConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})


            'If no worksheets are found, throw an exception
            If oDT.Rows.Count = 0 Then
                Throw New Exception("This workbook has no valid worksheets.")
            End If

            'Define SheetName
            If WorksheetName.Trim() <> "" Then
                Dim bValidUserWorksheet As Boolean = False
                For Each r As DataRow In oDT.Rows
                    ' Worksheet names from the provider end in "$", so the caller must pass a name
                    ' like "Sheet1$"; the match ignores case and surrounding spaces.
                    If r("TABLE_NAME").ToString.Trim.ToUpper = WorksheetName.Trim.ToUpper Then
                        oSheetName = "[" + r("TABLE_NAME").ToString.Trim.ToUpper + "]"
                        bValidUserWorksheet = True
                    End If
                Next
                If Not bValidUserWorksheet Then Throw New Exception("The specified worksheet was not found.")
            Else
                'Search for a table in the current workbook.
                oSheetName = "[" + oDT.Rows(0)("TABLE_NAME").ToString() + "]"
            End If

            ' The connection string sets no header option, so the provider's default applies and
            ' the first sheet row becomes the column names rather than data.
            Dim oComm As String = "SELECT * FROM " + oSheetName

            'Create a new DataAdapter, Fill the DataSet and return it
            Dim oCommand As New OleDbCommand(oComm, oConn)
            Dim oAdapter As New OleDbDataAdapter(oCommand)
            oAdapter.Fill(oDS)

            'Trim any leading or trailing white spaces from the data
            For Each r As DataRow In oDS.Tables(0).Rows
                r.BeginEdit()
                For Each c As DataColumn In oDS.Tables(0).Columns
                    ' DBNull.ToString gives "", so empty cells in text columns come back as empty
                    ' strings instead of DBNull.
                    r(c.ColumnName) = r(c.ColumnName).ToString.Trim
                Next
                r.EndEdit()
            Next

            'Trim any leading or trailing white spaces from the columns
            For Each c As DataColumn In oDS.Tables(0).Columns
                ' Two headers that differ only by outer spaces collide after trimming and raise a
                ' DuplicateNameException.
                c.ColumnName = c.ColumnName.Trim
            Next
            oConn.Close()
        Catch ex As Exception
            Throw ex
        Finally
            'Close the connection if it is open
            If oConn.State = ConnectionState.Open Then
                oConn.Close()
            End If
        End Try
        Return oDS
    End Function
#End Region

End Class
