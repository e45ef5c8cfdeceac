' Runs a scheduled custom job as a Quartz job and emails its output to the job's recipients.
' Execute checks the job data map, loads the application settings and calls RunCustomJob with the
' stored job ID. RunCustomJob picks the output formats from the job's display type. Report jobs
' are exported through a report view model created by reflection. Other jobs run their SQL into a
' DataTable, which becomes HTML, CSV or PDF through a GridView. All outputs go into one email, and
' errors are also emailed to the recipients. mlst_FooterSummaryFields is filled by
' GetGridViewControl and can carry over between grids built on the same instance.
Imports Quartz
Imports WelviNo
Imports System.Diagnostics
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text
Imports System.IO

''' <summary>
''' Quartz never runs two instances of this job key at once, and it saves JobDataMap changes made
''' during a run.
''' </summary>
<DisallowConcurrentExecution()>
<PersistJobDataAfterExecution()>
Public Class WC_JobSchedulerJob_CustomJob
    Implements IJob

    ' Custom Job EMail Type Addition
    Private mlst_FooterSummaryFields As New List(Of WC_NameValueValue)

    ''' <summary>
    ''' Quartz entry point: the work runs synchronously inside Execute, and an already completed
    ''' task is returned afterwards.
    ''' </summary>
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    ''' <summary>
    ''' Exceptions are logged with their base exception. They are rethrown as JobExecutionException
    ''' so Quartz sees the failure, except when a debugger is attached, where they are swallowed.
    ''' </summary>
    Public Sub Execute(context As IJobExecutionContext)
        Try
            WC_JobSchedulerManager.LogSchedulerAction("Executing Custom Job", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

            Dim IsRunning As Boolean = True

            'we're a bit different here because the "IsRunning" JobData 
            ' is set as a StartTime JobData from the WC_JobSchedulerJobImplementation_CustomJob class
            If context IsNot Nothing Then
                ' When the map holds "IsRunning" and it converts to True, the local flag becomes
                ' False and the run is skipped with an "already running" log entry. A missing
                ' entry leaves the flag True.
                If context.JobDetail.JobDataMap("IsRunning") IsNot Nothing Then
                    If CBool(context.JobDetail.JobDataMap("IsRunning")) Then
                        IsRunning = False
                    End If
                End If
            End If

            If IsRunning Then
                ' Application settings must be populated from the context before any data or email
                ' manager is used below.
                WC_JobSchedulerManager.PopulateApplicationSettings(context)

                ' A zero or negative ID, for example a map value of "0", skips the work without
                ' logging anything.
                Dim CustomJobID As Integer = CInt(context.JobDetail.JobDataMap("CustomJobID"))
                If CustomJobID > 0 Then
                    RunCustomJob(CustomJobID)
                End If

            Else
                WC_JobSchedulerManager.LogSchedulerAction("Job is already running", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
            End If

        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
            If Not Debugger.IsAttached Then
                Throw New JobExecutionException(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' On each data row, adds each summary column's value to that entry's Value1. On the footer
    ''' row, writes the footer item's value for each summary column into the cell at index Value2,
    ''' formatted with two decimals.
    ''' </summary>
    Private Sub CustomJobRowDataBound(sender As Object, e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim currVal As Double = 0
            For Each NVV As WC_NameValueValue In mlst_FooterSummaryFields
                currVal = e.Row.DataItem(NVV.Name)
                NVV.Value1 += currVal
            Next
        End If

        'New stuff for Custom
        If e.Row.RowType = DataControlRowType.Footer Then
            Dim currVal As Double = 0

            'get real data
            For Each NVV As WC_NameValueValue In mlst_FooterSummaryFields
                currVal = e.Row.DataItem(NVV.Name)
                e.Row.Cells(NVV.Value2).Text = currVal.ToString("f2")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the job, gathers an HTML body and file attachments according to the display type, and
    ''' sends a single email. If the job is not found (JobID 0), no email is sent. A failure outside
    ''' the output-building block is logged, emailed as an error notice and rethrown.
    ''' </summary>
    Public Sub RunCustomJob(CustomJobID As Integer)

        WC_JobSchedulerManager.LogSchedulerAction("Loading WC_Job Object For Custom JobID " & CustomJobID.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

        Dim CustomJobMgr As WC_JobManager = New WC_JobManager
        ' Report parameter values must be loaded with the job, because
        ' GetInitializedCrystalReportVM reads Job.ReportParamValues.
        CustomJobMgr.IncludeReportParamValuesInDataMapping = True
        Dim CustomJob As WC_Job = CustomJobMgr.GetJob(CustomJobID)

        WC_JobSchedulerManager.LogSchedulerAction("Custom Job " & CustomJob.TitleWithJobID & " loaded.", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

        Try
            If CustomJob.JobID > 0 Then
                'Send Email
                Dim EmailMgr As WC_EmailManager = New WC_EmailManager
                Dim lst_Attachments As List(Of String) = New List(Of String)
                Dim strJobMessageBody As String = ""

                Dim BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage

                Try
                    If CustomJob.IsReport Then
                        ' An "all" display type satisfies each of the three checks, so the job
                        ' gets an HTML body plus an Excel or CSV attachment and a PDF attachment.
                        If (CustomJobMgr.IsClientFacingHTMLDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            ' If both HTML and other formats are requested, each format runs the
                            ' report or query again separately.
                            BooleanWithMessage = GetCrystalReportEmailHTML(CustomJob)
                            strJobMessageBody = BooleanWithMessage.Message
                        End If
                        If (CustomJobMgr.IsClientFacingCSVDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            BooleanWithMessage = GetCrystalReportAsExcelFileToAttach(CustomJob)
                            lst_Attachments.Add(BooleanWithMessage.Message)
                        End If
                        If (CustomJobMgr.IsClientFacingPDFDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            BooleanWithMessage = GetCrystalReportAsPDFFileToAttach(CustomJob)
                            lst_Attachments.Add(BooleanWithMessage.Message)
                        End If
                    Else
                        If (CustomJobMgr.IsClientFacingHTMLDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            BooleanWithMessage = GetDERTEmailHTML(CustomJob)
                            strJobMessageBody = BooleanWithMessage.Message
                        End If
                        If (CustomJobMgr.IsClientFacingCSVDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            BooleanWithMessage = GetDERTCSVFileToAttach(CustomJob)
                            ' Non-report outputs attach a file only when creation succeeded. On
                            ' failure, Message holds error text, not a path.
                            If BooleanWithMessage.Value Then lst_Attachments.Add(BooleanWithMessage.Message)
                        End If
                        If (CustomJobMgr.IsClientFacingPDFDisplayType(CustomJob) Or CustomJobMgr.IsClientFacingAllDisplayType(CustomJob)) Then
                            BooleanWithMessage = GetDERTPDFFileToAttach(CustomJob)
                            If BooleanWithMessage.Value Then lst_Attachments.Add(BooleanWithMessage.Message)
                        End If

                    End If
                Catch ex As Exception
                    ' A failure here is logged and reported to the job's own addresses in a
                    ' plain-text notice. Any error while sending that notice is ignored, and the
                    ' main email below is still sent with whatever body and attachments were
                    ' gathered before the failure.
                    WC_JobSchedulerManager.LogSchedulerAction("Custom Job " & CustomJob.TitleWithJobID & " Error .   " & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
                    Try
                        Dim EmailAddress As String = CustomJob.Email
                        If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(EmailAddress) Then
                            EmailMgr.SendEmail(EmailAddress, EmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, "Job Error", "Error Creating Email Data Attachment" & vbCrLf & vbCrLf & ex.Message, False, Nothing, "", "", "", "", "")
                        End If
                    Catch
                    End Try
                End Try

                'actually send it
                EmailMgr.SendEmail(CustomJob.Email, CustomJob.Email, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, CustomJob.DisplaySubject, strJobMessageBody, True, lst_Attachments, "", "", "", "", "")
                ' Logged only after SendEmail returns; a send failure goes to the outer handler
                ' instead.
                WC_JobSchedulerManager.LogSchedulerAction("Email sent to " & CustomJob.Email & " for Custom JobID " & CustomJobID.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
            End If

        Catch ex As Exception
            ' CustomJob is dereferenced here again. The error notice goes out only when the
            ' address passes the single-or-semicolon-list check, and the exception is rethrown so
            ' Execute can report it to Quartz.
            WC_JobSchedulerManager.LogSchedulerAction("Custom Job " & CustomJob.TitleWithJobID & " Error .   " & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
            Dim EmailAddress As String = CustomJob.Email
            If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(EmailAddress) Then
                Dim EmailMgr As WC_EmailManager = New WC_EmailManager
                EmailMgr.SendEmail(EmailAddress, EmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, "Job Error", ex.GetBaseException.ToString, False, Nothing, "", "", "", "", "")
            End If
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a temp-directory path from a filesystem-safe, made-unique version of the job title
    ''' plus the given extension. For example, ".pdf" yields a temp path whose name ends in ".pdf".
    ''' </summary>
    Private Function GetFullFilePath(Job As WC_Job, Extension As String)
        Return Path.GetTempPath() & WC_FileSystemUtilities.GetUniqueFileName(WC_FileSystemUtilities.GetSafeFileName(Job.Title)) & Extension
    End Function

    ''' <summary>
    ''' Renders the control's HTML into memory, then feeds that markup to the iTextSharp simple HTML
    ''' parser. The parser lays it out on an A2 page with 7-point left, right and top margins and no
    ''' bottom margin. The file at FilePath is created or overwritten.
    ''' </summary>
    Public Sub RenderControlAsPDF(Control As Control, FilePath As String)
        Dim Writer As StringWriter = New StringWriter()
        Dim HTWriter As HtmlTextWriter = New HtmlTextWriter(Writer)

        Control.RenderControl(HTWriter)

        Dim Document As New iTextSharp.text.Document(iTextSharp.text.PageSize.A2, 7.0F, 7.0F, 7.0F, 0.0F)
        Dim FStream As New FileStream(FilePath, System.IO.FileMode.Create)

        Dim PDFWriter As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(Document, FStream)
        Document.Open()
        Dim SReader As New StringReader(Writer.ToString)
        Dim Worker As iTextSharp.text.html.simpleparser.HTMLWorker = New iTextSharp.text.html.simpleparser.HTMLWorker(Document)
        Worker.Parse(SReader)
        ' The document is closed before the stream so the PDF is completed before the file handle
        ' is released.
        Document.Close()
        FStream.Close()
    End Sub

    ''' <summary>
    ''' Builds and data-binds a styled GridView with one bound column per DataTable column, in table
    ''' order. Numeric and date columns get formats. Each Double or Decimal column is also
    ''' registered as a footer summary field.
    ''' </summary>
    Private Function GetGridViewControl(Job As WC_Job, dt As DataTable) As GridView
        Dim gv As GridView = New GridView()
        gv.AutoGenerateColumns = False
        gv.BorderStyle = BorderStyle.Solid
        gv.BorderWidth = 1
        gv.CellPadding = 5

        gv.AlternatingRowStyle.BackColor = Drawing.Color.Gainsboro
        gv.RowStyle.VerticalAlign = VerticalAlign.Top
        ' The font list gives the rendered HTML a fallback when the first font is unavailable.
        gv.RowStyle.Font.Names = {"Segoe UI", "Verdana"}
        gv.RowStyle.Font.Size = 10

        gv.HeaderStyle.Font.Names = {"Segoe UI", "Verdana"}
        gv.HeaderStyle.Font.Size = 10
        gv.HeaderStyle.Font.Bold = True
        gv.HeaderStyle.VerticalAlign = VerticalAlign.Top

        For Each dc As DataColumn In dt.Columns
            Dim bf As New BoundField
            bf.DataField = dc.ColumnName
            bf.HeaderText = dc.ColumnName

            'Add number style
            'add currency style
            If dc.DataType Is GetType(Double) Or dc.DataType Is GetType(Decimal) Then
                bf.ItemStyle.HorizontalAlign = HorizontalAlign.Right
                bf.DataFormatString = "{0:f2}"

                Dim isExist As Boolean = False
                For Each NVV As WC_NameValueValue In mlst_FooterSummaryFields
                    ' The comparison ignores case and surrounding spaces, so building a second
                    ' grid for the same table in one run does not add duplicate summary entries.
                    If NVV.Name.ToLower.Trim = dc.ColumnName.ToLower.Trim Then
                        isExist = True
                        Exit For
                    End If
                Next

                If Not isExist Then
                    mlst_FooterSummaryFields.Add(New WC_NameValueValue(dc.ColumnName.ToLower.Trim, 0, dc.Ordinal))
                End If
            End If

            ' Integer columns are right-aligned with no decimals.
            If dc.DataType Is GetType(Integer) Then
                bf.ItemStyle.HorizontalAlign = HorizontalAlign.Right
                bf.DataFormatString = "{0:f0}"
            End If

            If dc.DataType Is GetType(DateTime) Or dc.DataType Is GetType(Date) Then
                bf.DataFormatString = "{0:d}"
            End If
            gv.Columns.Add(bf)
        Next

        gv.DataSource = dt
        ' Binding here means the returned grid already holds its rows, ready to render to HTML or
        ' PDF.
        gv.DataBind()
        Return gv
    End Function

    ''' <summary>
    ''' Runs the job's SQL text and returns the filled table. Any failure is rethrown with the job
    ''' ID, the SQL and the original message, so the caller's error email shows which query failed.
    ''' </summary>
    Private Function GetDataTable(Job As WC_Job) As DataTable
        'Run sql command here
        Dim dt As New DataTable
        Try
            Dim Data As New WC_Data("")
            Dim da As SqlClient.SqlDataAdapter = Data.GetDataAdapter(Job.SQL, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dt)
        Catch ex As Exception
            Throw New Exception("Error trying to execute the following SQL on JobID " & Job.JobID.ToString & ":  " & Job.SQL & ".  " & ex.Message)
        End Try

        Return dt
    End Function

#Region "DERTs"
    ''' <summary>
    ''' Writes the query result to a temp CSV file. On success, Value is True and Message is the
    ''' file path; on failure, Value is False and Message is the error text, and no exception
    ''' escapes.
    ''' </summary>
    Private Function GetDERTCSVFileToAttach(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage

        Try
            Dim strCSVFilePath As String = ""
            Dim dt As DataTable = GetDataTable(Job)

            Dim ds As DataSet = New DataSet
            ' The CSV writer takes a DataSet plus a table name, so the fresh table is wrapped in a
            ' new DataSet.
            ds.Tables.Add(dt)

            strCSVFilePath = GetFullFilePath(Job, ".csv")

            WC_ExcelUtilities.CreateExcelFile_CSV(ds, dt.TableName, strCSVFilePath)

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = strCSVFilePath
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function

    ''' <summary>
    ''' Produces a complete HTML page for the email body: the HTML-encoded job title as a heading,
    ''' then the rendered grid. It uses the same True/path-or-HTML versus False/error-text result
    ''' convention as the other builders.
    ''' </summary>
    Private Function GetDERTEmailHTML(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage

        Try
            Dim HTML As String = ""
            Dim dt As DataTable = GetDataTable(Job)
            Dim gv As GridView = GetGridViewControl(Job, dt)

            Dim sbHTML As StringBuilder = New StringBuilder()
            Dim swHTML As StringWriter = New StringWriter(sbHTML)
            Dim htwHTML As HtmlTextWriter = New HtmlTextWriter(swHTML)

            gv.RenderControl(htwHTML)

            HTML = "<html>" & "<body>" & "<h2 style='font-family:Segoe UI,Verdana;'>" & System.Web.HttpUtility.HtmlEncode(Job.Title) & "</h2>" & sbHTML.ToString & "</body>" & "</html>"

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = HTML
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function

    ''' <summary>
    ''' Renders the query result grid to a temp PDF file. It returns the path on success or the
    ''' error text on failure, with the same Value flag.
    ''' </summary>
    Private Function GetDERTPDFFileToAttach(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage

        Try
            Dim strPDFFilePath As String = ""
            Dim dt As DataTable = GetDataTable(Job)
            Dim gv As GridView = GetGridViewControl(Job, dt)

            strPDFFilePath = GetFullFilePath(Job, ".pdf")

            RenderControlAsPDF(gv, strPDFFilePath)

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = strPDFFilePath
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function
#End Region

#Region "Crystal Reports"

    ''' <summary>
    ''' Creates the report view model by reflection and returns it as a late-bound object, with its
    ''' report loaded, connected and parameterised. The customer-specific report folder under the
    ''' web root is tried before the shared folder. If neither file exists, an exception naming the
    ''' shared path is thrown.
    ''' </summary>
    Private Function GetInitializedCrystalReportVM(Job As WC_Job)
        Dim WC_ReportViewModel As Object = Activator.CreateInstance(System.Reflection.Assembly.Load("ElsaRo").GetType("ElsaRo.WC_ReportViewModel", True, True), True)

        Dim sFilename As String = Path.GetFileName(Job.ReportPath)
        Dim sSharedPath As String = "D:\WCWebComp\WC_Shared\Reports\" & sFilename
        Dim sCustomerPath As String = WC_ApplicationManager.ApplicationInstance.WebRootLocalPath & "\CALLANIX\External\WCControls\_Files\Reports\Custom\" & sFilename

        If File.Exists(sCustomerPath) Then
            WC_ReportViewModel.ReportPath = sCustomerPath
        ElseIf File.Exists(sSharedPath) Then
            WC_ReportViewModel.ReportPath = sSharedPath
        Else
            Throw New Exception("The report file at " & sSharedPath & " was not found.")
        End If

        ' The steps run in this order: load, record selection, database logon, parameter
        ' initialisation, then parameter loading. ParametersNeedingUserValues is read only after
        ' this sequence.
        WC_ReportViewModel.LoadReport()

        WC_ReportViewModel.SetRecordSelection()
        WC_ReportViewModel.LogOnToDatabase(WC_ReportViewModel.Report)
        WC_ReportViewModel.InitializeParameterCurrentValues()
        WC_ReportViewModel.LoadParameters()


        For Each RepParam As WC_ReportParameter In WC_ReportViewModel.ParametersNeedingUserValues
            For Each RepParamVal As WC_Job_ReportParamValue In Job.ReportParamValues

                ' Stored values are matched to report parameters by name, ignoring case and
                ' spaces. Every stored value with a matching name is added, so duplicates add
                ' several current values.
                If RepParamVal.ReportParameterValue.ParameterName.ToLower.Trim = RepParam.ParameterName.ToLower.Trim Then
                    Select Case RepParam.ParameterType.ToString.ToUpper
                        Case "SYSTEM.DATETIME", "SYSTEM.DATE"
                            ' With relative dates, the stored date keeps its offset from the
                            ' anchor date. For example, a value 9 days after its anchor, run 30
                            ' days after the anchor, becomes today plus 9 days. Unset values are
                            ' left unchanged.
                            If RepParamVal.ReportParameterValue.UseRelativeDates Then
                                If Not IsReportParamValueNotSet(RepParamVal.ReportParameterValue.ParameterValueDiscrete) Then

                                    Dim epApp As DateTime = CDate(RepParamVal.ReportParameterValue.ParameterValueDiscrete)
                                    Dim an As DateTime = RepParamVal.ReportParameterValue.AnchorDate
                                    ' Only whole days between the anchor's date part and today are
                                    ' counted; the week arguments do not affect a day interval.
                                    Dim daysCalc As Int64 = DateDiff(DateInterval.Day, an.Date, DateTime.Today, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                                    Dim kappa As DateTime = epApp.AddDays(daysCalc)
                                    ' The shifted date is written back into the job's stored
                                    ' parameter value object before it is added below.
                                    RepParamVal.ReportParameterValue.ParameterValueDiscrete = kappa

                                End If
                            End If
                        Case Else
                    End Select

                    RepParam.ParameterCurrentValues.Add(RepParamVal.ReportParameterValue)
                End If
            Next
        Next


        'actually apply
        WC_ReportViewModel.ApplyUserInputParametersCommand.Execute(Nothing)

        Return WC_ReportViewModel
    End Function

    ''' <summary>
    ''' Treats a value whose text is "System.Object", in any case and with spaces trimmed, as not
    ''' set. That is the text a plain Object gives from ToString.
    ''' </summary>
    Private Function IsReportParamValueNotSet(Value As String) As Boolean
        If Value.ToLower.Trim = "system.object" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Exports the initialised report to a temp .xls file and returns its path, or the error text
    ''' with Value False.
    ''' </summary>
    Private Function GetCrystalReportAsExcelFileToAttach(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage
        Try
            Dim strPDFFilePath As String = GetFullFilePath(Job, ".xls")

            Dim WC_ReportViewModel As Object = GetInitializedCrystalReportVM(Job)
            WC_ReportViewModel.ExportToExcel(strPDFFilePath)

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = strPDFFilePath
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function

    ''' <summary>
    ''' Exports the initialised report to a temp PDF file and returns its path, or the error text
    ''' with Value False.
    ''' </summary>
    Private Function GetCrystalReportAsPDFFileToAttach(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage
        Try
            Dim strPDFFilePath As String = GetFullFilePath(Job, ".pdf")

            Dim WC_ReportViewModel As Object = GetInitializedCrystalReportVM(Job)
            WC_ReportViewModel.ExportToPDF(strPDFFilePath)

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = strPDFFilePath
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function

    ''' <summary>
    ''' Exports the report to a temp .htm file, then reads that file back so its full text becomes
    ''' the email body.
    ''' </summary>
    Private Function GetCrystalReportEmailHTML(Job As WC_Job) As WC_BooleanWithMessage
        Dim Return_BooleanWithMessage As WC_BooleanWithMessage = New WC_BooleanWithMessage
        Try
            Dim HTML As String = ""
            Dim strHTMLFilePath As String = GetFullFilePath(Job, ".htm")

            Dim WC_ReportViewModel As Object = GetInitializedCrystalReportVM(Job)
            WC_ReportViewModel.ExportToHTML(strHTMLFilePath)

            HTML = My.Computer.FileSystem.ReadAllText(strHTMLFilePath)

            Return_BooleanWithMessage.Value = True
            Return_BooleanWithMessage.Message = HTML
        Catch ex As Exception
            Return_BooleanWithMessage.Value = False
            Return_BooleanWithMessage.Message = ex.Message
        End Try

        Return Return_BooleanWithMessage
    End Function


#End Region

End Class
