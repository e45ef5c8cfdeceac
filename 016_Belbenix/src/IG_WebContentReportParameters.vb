' Stores and reads the parameters of reports kept as files in WebContent. Saved parameter values
' live in WebContentReportParameters, where rows are cleared per content item, added one at a time
' or deleted by ID. Parameter names are read from the report itself: the stored file is written to
' a temp path, opened through ElsaRo.WC_ReportViewModel, and its parameter fields are listed. Each
' method opens its own IG_Data.
Imports System.IO
Imports ElsaRo
Imports CrystalDecisions.CrystalReports.Engine
Public Class IG_WebContentReportParameters

    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub ClearCurrentReportParameters(ByVal ContentID As Integer)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            ' Removes all saved parameters for the content item; call this before re-adding to
            ' replace the whole set.
            igData.ExecuteDeleteCommand("Delete From WebContentReportParameters " & _
                                        "Where ContentID = " & ContentID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub AddWebContentReportParameter(ByVal ContentID As Integer, _
                                            ByVal ParameterName As String, _
                                            ByVal ParameterValues As String)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' ParameterName and ParameterValues are quoted with embedded quotes doubled; a Nothing
            ' argument throws before the insert runs.
            igData.ExecuteInsertCommand("INSERT INTO WebContentReportParameters(ContentID, ParameterName, ParameterValues)" & _
                                        "VALUES(" & ContentID.ToString & ", '" & ParameterName.Replace("'", "''") & "', '" & ParameterValues.Replace("'", "''") & "')", Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeletedWebContentReportParameter(ByVal ID As Integer)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            igData.ExecuteDeleteCommand("Delete From WebContentReportParameters " & _
                                        "Where ID = " & ID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetReportParameters(ByVal ContentID As Integer) As ArrayList
        Dim arrRetVal As New ArrayList
        Dim wc_Reports As ElsaRo.WC_ReportViewModel
        Try
            Try

                Dim igData As New IG_Data("")

                Dim strFileType As String = ""
                ' Read first because the temp file's name depends on it. If the scalar result is
                ' Nothing, the ToString call throws and the inner Catch handles it.
                strFileType = igData.ExecuteScalarCommand("Select FileType From WebContent Where ContentID = " & ContentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

                'Set the temporary report path to appand the correct file extension (this is done to ensure Crystal doesn't get too smart for its purpose)
                Dim strReportPath As String = System.IO.Path.GetTempPath & "\tmp" & strFileType

                ' Every call with the same FileType writes to the same temp path. The 240 timeout
                ' applies to the next query, which returns the whole stored report file.
                igData.SetCommandTimeout(240)
                Dim objReport As Object = igData.ExecuteScalarCommand("Select ContentFile From WebContent Where ContentID = " & ContentID.ToString, IG_Data.ExpectedType.ImageType, Nothing, Nothing)
                ' Anything other than a byte array, including Nothing, counts as an empty report
                ' and raises the error below.
                If TypeOf objReport Is Byte() Then
                    Dim byteContent As Byte() = DirectCast(objReport, Byte())

                    ' FileMode.Create overwrites any earlier temp file. The stream is closed
                    ' before the report model opens the path.
                    Dim binwriter As New FileStream(strReportPath, FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite)
                    binwriter.Write(byteContent, 0, byteContent.Length)
                    binwriter.Close()

                    wc_Reports = New ElsaRo.WC_ReportViewModel(strReportPath)
                    wc_Reports.LoadReport()
                    wc_Reports.LogOnToDatabase(wc_Reports.Report)

                    ' Only the name of each parameter field definition is collected, in the order
                    ' the report lists them.
                    For Each rptpmt As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition In wc_Reports.Report.DataDefinition.ParameterFields
                        arrRetVal.Add(rptpmt.ParameterFieldName)
                    Next

                    ' The loaded report is disposed first, then the view model, and the reference
                    ' is cleared.
                    If wc_Reports.Report IsNot Nothing Then wc_Reports.Report.Dispose()
                    wc_Reports.Dispose()
                    wc_Reports = Nothing

                Else
                    Throw New Exception("Report File has no data")
                End If
            Catch ex As Exception
                ' Errors inside this block, including the no-data case, go to a message box
                ' instead of being rethrown. The caller then gets only the names gathered before
                ' the failure, often an empty list.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
            ' Reached only if showing the message box itself fails.
            Throw ex
        End Try
        Return arrRetVal
    End Function
End Class
