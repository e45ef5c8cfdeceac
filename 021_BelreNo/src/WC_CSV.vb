' Writes and builds CSV text in two independent ways. The shared CSVSafeString overloads escape
' one field by doubling its quotes. CreateCSVFile feeds every header and value through
' CSVSafeString, joins them with commas and writes the lines to a file. CsvFromDatatable turns a
' DataTable into one string using the instance properties TextDelimiter, TextQualifiers and
' HasColumnHeaders, with its own quoting. Only the DataTable path reads those properties, so
' setting them does not change the file output.
Imports System.IO
Imports System.Text
Imports System.Data
Imports System.IO.StreamWriter

Public Class WC_CSV


    ''' <summary>
    ''' Takes the supplied string and makes it safe to be used in CSV Data
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CSVSafeString(ByVal s As String) As String
        ' Each embedded quote is doubled and the whole value wrapped, so a"b becomes "a""b" and
        ' commas or line breaks inside stay in one field; s must not be Nothing, since Replace is
        ' called on it.
        Dim Qualifier = """"
        Dim ret As String

        ret = Qualifier & s.Replace(Qualifier, Qualifier & Qualifier) & Qualifier

        Return ret

    End Function

    ''' <summary>
    ''' Takes the supplied string and makes it safe to be used in CSV Data. There is a choice to wrap it in quotes or not
    ''' </summary>
    ''' <param name="s"></param>
    ''' <param name="wrapInQuotes"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CSVSafeString(ByVal s As String, ByVal wrapInQuotes As Boolean) As String
        Dim Qualifier = """"
        Dim ret As String

        ' Without wrapping, quotes are still doubled, so the caller must add the surrounding
        ' quotes itself or a value holding a comma will split into two fields.
        If wrapInQuotes Then
            ret = Qualifier & s.Replace(Qualifier, Qualifier & Qualifier) & Qualifier
        Else
            ret = s.Replace(Qualifier, Qualifier & Qualifier)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Writes one header line, then one line per inner list, every field quoted; inner lists are
    ''' written at their own length and are not checked against the header count.
    ''' </summary>
    Sub CreateCSVFile(ByVal ColumnHeaders As List(Of String), ByVal Values As List(Of List(Of String)), ByVal OutputFilename As String)

        ' An empty Values list gets a row of empty strings, one per header, so the file holds
        ' "","" under two headers; the row is added to the caller's own list.
        If Values.Count = 0 Then

            Dim emptyRow As New List(Of String)

            For Each v In ColumnHeaders
                emptyRow.Add("")
            Next

            Values.Add(emptyRow)

        End If


        Try

            Dim filename As String = OutputFilename
            ' Passing False overwrites any existing file rather than appending to it.
            Dim strw As New StreamWriter(filename, False)

            Dim i As Integer = 0
            Dim linedef As String = ""

            For Each colheader In ColumnHeaders

                ' Only the first field omits the leading comma, so headers A and B give "A","B".
                If i = 0 Then
                    linedef = CSVSafeString(colheader)
                Else
                    linedef &= "," & CSVSafeString(colheader)
                End If

                i += 1

            Next

            strw.WriteLine(linedef)


            Dim j As Integer = 0
            Dim value = ""

            For Each line In Values

                ' k restarts at zero for each row, so each row's first field replaces the text
                ' left from the previous row.
                Dim k As Integer = 0

                For Each val As String In line
                    If k = 0 Then
                        value = CSVSafeString(val)
                    Else
                        value &= "," & CSVSafeString(val)
                    End If

                    k += 1

                Next

                j += 1

                strw.WriteLine(value)

            Next

            ' Close flushes the buffered lines to the file; without it the tail of the output may
            ' never be written.
            strw.Close()

            strw = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Property TextDelimiter As Char = ","
    Public Property TextQualifiers As Char = """"
    Public Property HasColumnHeaders As Boolean = True


    ''' <summary>
    ''' Header, when enabled, is appended before the rows into the same builder, so the order of the
    ''' two calls fixes the line order.
    ''' </summary>
    Public Function CsvFromDatatable(ByVal InputTable As DataTable) As String

        Dim finalBuilder As New StringBuilder

        If HasColumnHeaders Then

            CreateHeader(InputTable, finalBuilder)

        End If

        CreateRows(InputTable, finalBuilder)

        Return finalBuilder.ToString()
    End Function


    Private Sub CreateRows(ByVal InputTable As DataTable, ByVal CsvBuilder As StringBuilder)
        For Each dataRow As DataRow In InputTable.Rows
            For Each column As DataColumn In InputTable.Columns
                ' A DBNull value gives an empty string from ToString, so it is written as an empty
                ' quoted field.
                Dim field As String = dataRow(column.ColumnName).ToString()

                field = field.Replace(TextQualifiers.ToString(), TextQualifiers.ToString() + TextQualifiers.ToString())

                ' The qualifier is doubled inside the field and then wrapped, and the delimiter
                ' follows every field including the last, so a row of 1 and x becomes "1","x",
                ' with a trailing comma.
                CsvBuilder.Append(TextQualifiers & field & TextQualifiers)
                CsvBuilder.Append(Me.TextDelimiter)
            Next
            CsvBuilder.AppendLine()
        Next
    End Sub


    Private Sub CreateHeader(ByVal InputTable As DataTable, ByVal CsvBuilder As StringBuilder)
        ' Column names get the same doubling, wrapping and trailing delimiter as the data fields,
        ' so header and rows line up.
        For Each column As DataColumn In InputTable.Columns
            Dim columnName As String = column.ColumnName.ToString()

            columnName = columnName.Replace(TextQualifiers.ToString(), TextQualifiers.ToString() + TextQualifiers.ToString())

            CsvBuilder.Append(TextQualifiers & columnName & TextQualifiers)
            CsvBuilder.Append(TextDelimiter)
        Next
        CsvBuilder.AppendLine()
    End Sub

End Class
