''' <summary>
''' Issues a yearly batch number: it reads the highest stored number for the year, adds one, records
''' the new number in the Batch table and returns it as year-dash-number. The parameterless overload
''' passes the current year.
''' </summary>
Public Class WC_BatchManager

    Public Shared Function GetBatchNumber() As String

        Return GetBatchNumber(Date.Now.Year)

    End Function

    Public Shared Function GetBatchNumber(ByVal iCurrentYear As Integer) As String

        Dim strBatchNum As String = ""
        Dim objData As New WC_Data("")

        Try

            Dim iBatchNumber As Integer = 0

            '-- Get the next batch number
            Dim strSQL As String = "Select Max(BatchNum) + 1  From Batch Where BatchYear = " + iCurrentYear.ToString
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            ' The Max query yields one row, and it is NULL when the year has no batches, so
            ' iBatchNumber stays zero and then becomes 1.
            While objData.DataReader.Read()
                If Not objData.DataReader.IsDBNull(0) Then
                    iBatchNumber += CInt(objData.DataReader(0))
                End If
            End While
            objData.CloseDataReader()

            If (iBatchNumber = 0) Then
                iBatchNumber = 1
            End If

            strSQL = "Insert Into Batch(BatchNum, BatchYear)" +
              "Values(" + iBatchNumber.ToString + ", " + iCurrentYear.ToString + ")"
            objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)

            ' A year Y with batch 7 gives "Y-7", without zero padding.
            strBatchNum = CStr(iCurrentYear) + "-" + iBatchNumber.ToString

        Catch ex As Exception
            ' Any failure is rethrown as a new exception that keeps only the original message.
            Throw New Exception("Batch Number Creation Error: " + ex.Message)
        Finally
            ' The data object is disposed on success and on failure.
            objData.Dispose()
        End Try

        Return strBatchNum

    End Function

End Class
