' Hosts a WebBrowser that shows a dashboard page and turns clicks on links carrying a WCACTION
' query parameter into pop-up action menus instead of page loads. Each Navigating event parses the
' target URL's query string into mobj_QuerystringCollection. Every later menu handler reads that
' collection back through GetQueryStringParamValue to learn the period, revenue type, month, year
' or segment the user clicked. The handlers build a profile ID list or a Profile_View table for
' that selection and pass it to shared actions that open forms, export, email, map, print or run
' reports. URL and Title must be set before Load, which navigates once.
Imports BelreNo

Public Class frmDashboardWebBrowser

    ''' <summary>
    ''' Address loaded by Load and reloaded by Refresh. It starts empty, so a form shown without
    ''' setting URL navigates to an empty address.
    ''' </summary>
    Private mstr_URL As String = ""
    Private mstr_Title As String = ""
    ''' <summary>
    ''' Becomes True on the first DocumentCompleted and is never reset. Until then Refresh does
    ''' nothing, so a Refresh requested before the first page finishes is dropped rather than
    ''' queued.
    ''' </summary>
    Private mbol_InitialLoadComplete As Boolean = False
    ''' <summary>
    ''' Parsed query string of the most recent navigation attempt, including attempts cancelled as
    ''' actions. Every Navigating event replaces it. It stays Nothing until the first navigation,
    ''' and all the query-driven helpers below read from it.
    ''' </summary>
    Private mobj_QuerystringCollection As System.Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Only stores the address. Changing it after the form has loaded has no effect until Refresh
    ''' is called.
    ''' </summary>
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = Value
        End Set
    End Property
    ''' <summary>
    ''' Copied into the window caption only during Load, so setting it afterwards does not change
    ''' the caption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = Value
        End Set
    End Property
    ''' <summary>
    ''' Has the same name as the inherited Control.Refresh, so a caller typed as this form
    ''' re-navigates to mstr_URL instead of repainting. Errors are logged and shown here, not
    ''' rethrown.
    ''' </summary>
    Public Sub Refresh()
        Try
            If mbol_InitialLoadComplete Then wbWebBrowser.Navigate(mstr_URL)
        Catch ex As Exception
            ' This logging block recurs across the form. It fills an IG_Error with time, user,
            ' database, stack trace, message, inner exception and form name, calls RecordError,
            ' and then shows the message, so the exception does not reach the caller.
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters here: defaults are applied, then the caption is set, then navigation
    ''' starts. That first navigation raises Navigating, which shows the loading status.
    ''' </summary>
    Private Sub frmWebBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ApplyDefaults runs before the caption is assigned, so Title is the final caption
            ' even if the defaults touch Text.
            GetFormSetup()
            Me.Text = mstr_Title
            SetStatusBarLoaction()
            wbWebBrowser.Navigate(mstr_URL)
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Calls the same placement routine as Load each time the browser control is resized.
    ''' </summary>
    Private Sub wbWebBrowser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles wbWebBrowser.Resize
        Try
            SetStatusBarLoaction()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub SetStatusBarLoaction()
    End Sub
    Private Sub GetFormSetup()
        Dim objFormSetup As New FormSetUp
        objFormSetup.ApplyDefaults(Me)
    End Sub
    ''' <summary>
    ''' Hides the browser and shows the label and progress bar while a page loads. HideLoadingStatus
    ''' reverses exactly these five property changes, and the two are always called as a pair.
    ''' </summary>
    Private Sub ShowLoadingStatus(Optional ByVal StatusMessage As String = "Loading...")
        Try
            wbWebBrowser.Visible = False
            lblStatus.Text = StatusMessage
            lblStatus.Visible = True
            progStatus.Visible = True
            progStatus.Enabled = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Clears the label text as well as hiding it, so the next ShowLoadingStatus starts from a
    ''' blank label.
    ''' </summary>
    Private Sub HideLoadingStatus()
        Try
            wbWebBrowser.Visible = True
            lblStatus.Text = ""
            lblStatus.Visible = False
            progStatus.Visible = False
            progStatus.Enabled = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Runs for every completed document, not only the first. Because the flag is only ever set to
    ''' True, repeated completions just restore the view and cursor again.
    ''' </summary>
    Private Sub wbWebBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbWebBrowser.DocumentCompleted
        Try
            HideLoadingStatus()
            mbol_InitialLoadComplete = True
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub wbWebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbWebBrowser.Navigating
        ' The wait cursor is set before the Try so the Catch can put it back. On a normal load,
        ' DocumentCompleted restores it.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strQuery As String = e.Url.Query
            ' ParseQueryString splits and URL-decodes the query. For example,
            ' "?WCAction=ReceivablesSummary&PastDuePeriod=60&RevenueType=Dues" yields three keys.
            ' The key WCAction upper-cased matches WCACTION, so ExecuteWCAction gets
            ' "ReceivablesSummary".
            mobj_QuerystringCollection = System.Web.HttpUtility.ParseQueryString(strQuery)
            ' Loading status is shown before the action check. A recognised action hides it again,
            ' and any other link keeps it until DocumentCompleted.
            ShowLoadingStatus()
            For Each strQueryString As String In mobj_QuerystringCollection
                ' Key matching ignores case and surrounding spaces, so "wcaction" and " WCAction "
                ' both count.
                If strQueryString.ToUpper.Trim = "WCACTION" Then
                    ' If the parameter appears twice, NameValueCollection.Item returns both values
                    ' joined by a comma, such as "A,B". That value matches no action, and
                    ' navigation proceeds.
                    Dim WCActionStr As String = mobj_QuerystringCollection.Item(strQueryString).ToString
                    ' A recognised action cancels the navigation, so the dashboard page stays in
                    ' place under the menu. An unrecognised action returns False and the link
                    ' loads normally.
                    If ExecuteWCAction(WCActionStr) Then
                        e.Cancel = True
                        HideLoadingStatus()
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception from ExecuteWCAction leaves e.Cancel unset. The error is logged, and
            ' the status and cursor are restored here.
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            Me.Cursor = Cursors.Default
            HideLoadingStatus()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Public, so it can be called outside Navigating, but it relies on mobj_QuerystringCollection
    ''' already holding the clicked link's parameters. The header setters below read from that
    ''' collection. It returns True only for the four names matched, compared upper-cased and
    ''' trimmed. Exceptions from the header setters, such as an unrecognised period, propagate to
    ''' the caller.
    ''' </summary>
    Public Function ExecuteWCAction(ByVal Action As String) As Boolean
        Try
            Select Case Action.ToUpper.Trim
                Case "MEMBERJOINS"
                    ' Cursor.Position is in screen coordinates, which is what
                    ' ContextMenuStrip.Show(Point) expects, so the menu opens at the mouse
                    ' pointer. The header text is filled in just after the menu is shown.
                    mnuMemberJoins.Show(Cursor.Position)
                    SetMemberJoinMenuHeaderText()
                Case "MEMBERDROPS"
                    mnuMemberDrops.Show(Cursor.Position)
                    SetMemberDropMenuHeaderText()
                Case "MEMBERSEGMENTATION"
                    mnuMemberSegmentation.Show(Cursor.Position)
                    SetMemberSegmentationMenuHeaderText()
                Case "RECEIVABLESSUMMARY"
                    mnuReceivablesSummary.Show(Cursor.Position)
                    SetReceivablesSummaryMenuHeaderText()
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Scans every key instead of using a direct lookup so the match ignores case and spaces around
    ''' the key. ParamName itself is upper-cased but not trimmed. When several keys match, the last
    ''' one wins. If the parameter is absent, the result is "". For example, "pastdueperiod" against
    ''' the key PastDuePeriod returns "60".
    ''' </summary>
    Public Function GetQueryStringParamValue(ByVal ParamName As String) As String
        Dim strParamValue As String = ""
        Try
            For Each strQueryStringName As String In mobj_QuerystringCollection
                If strQueryStringName.ToUpper.Trim = ParamName.ToUpper.ToString Then
                    strParamValue = mobj_QuerystringCollection.Item(strQueryStringName).ToString
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return strParamValue
    End Function
#Region "ActionMenu Common Methods"
    ''' <summary>
    ''' Opens a profiles browser preloaded with each ID as an MDI child of the form OpenForms
    ''' returns for "frmMain". Each list item is converted to Integer by the For Each. An empty list
    ''' still opens the browser, and errors are logged and shown, not rethrown.
    ''' </summary>
    Public Sub WorkWithProfiles(ByVal aryProfileIDsArraylist As ArrayList)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objProfilesBrowser As New frmProfilesBrowser
            For Each intprofileid As Integer In aryProfileIDsArraylist
                objProfilesBrowser.AddDefaultProfileID(intprofileid)
            Next
            objProfilesBrowser.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            objProfilesBrowser.WindowState = FormWindowState.Maximized
            objProfilesBrowser.ShowInSelvaTix()
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adds each profile in turn, always passing True and -1. An empty list does nothing visible.
    ''' </summary>
    Public Sub ViewProfiles(ByVal aryProfileIDsArraylist As ArrayList)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objIGProfile As New IG_Profile
            For Each intprofileid As Integer In aryProfileIDsArraylist
                objIGProfile.AddProfileToProfileMainForm(intprofileid, True, -1)
            Next
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' A DataTable can belong to only one DataSet, so the table passed in must not already sit in
    ''' another one. Every caller here passes a freshly filled table. The CSV is named from the
    ''' table's TableName, which is read after the Add.
    ''' </summary>
    Public Sub ExportProfiles(ByVal dtProfileViewDataTable As DataTable)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objExportDataset As New DataSet
            objExportDataset.Tables.Add(dtProfileViewDataTable)
            Dim objExcelExport As New IG_ExcelExport
            objExcelExport.CreateExcelFile_CSV(objExportDataset, dtProfileViewDataTable.TableName)
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The mailer is shown only when at least one ID was added, so an empty selection silently does
    ''' nothing. The first recipient is preselected so the list has a current item when the form
    ''' opens.
    ''' </summary>
    Public Sub EmailProfiles(ByVal aryProfileIDsArraylist As ArrayList)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objMailer As New frmMailer
            objMailer.lstTOProfileIDs.Items.Clear()
            For Each intProfileID As Integer In aryProfileIDsArraylist
                objMailer.lstTOProfileIDs.Items.Add(intProfileID.ToString)
            Next
            If objMailer.lstTOProfileIDs.Items.Count > 0 Then
                objMailer.lstTOProfileIDs.SelectedIndex = 0
                objMailer.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                objMailer.WindowState = FormWindowState.Maximized
                objMailer.ShowInSelvaTix()
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each row must have the seven Profile_ columns named below, as the Profile_View rows from the
    ''' Get…DataTable helpers do. A missing column throws ArgumentException, which is logged and
    ''' shown here. Each row adds one address, and the map opens even for an empty table.
    ''' </summary>
    Public Sub MapProfiles(ByVal dtProfileViewDataTable As DataTable)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objMap As New frmGoogleMap
            For Each objRow As DataRow In dtProfileViewDataTable.Rows
                objMap.AddAddressToMap(objRow.Item("Profile_ProfileId").ToString, objRow.Item("Profile_ASF").ToString, objRow.Item("Profile_Address1").ToString, objRow.Item("Profile_Address2").ToString, objRow.Item("Profile_City").ToString, objRow.Item("Profile_State").ToString, objRow.Item("Profile_Zip").ToString)
            Next
            objMap.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            objMap.WindowState = FormWindowState.Maximized
            objMap.ShowInSelvaTix()
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Receivables Summary Action Menu Functions"
    ''' <summary>
    ''' The period and revenue type are both read from the current query string. An unrecognised or
    ''' missing value throws, and the exception goes to the caller before any data is fetched.
    ''' </summary>
    Private Function GetReceivablesSummaryProfileIDs() As ArrayList
        Dim aryProfileIDs As New ArrayList()
        Try
            Dim objIGInvoice As New IG_Invoice
            Dim enumPastDuePeriod As IG_Invoice.PastDuePeriod = GetPastDueInvoicePeriodForCurrentQuerystring()
            Dim enumRevenuePeriod As IG_Invoice.AgingRevenueType = GetPastDueRevenueItemTypeFromCurrentQuerystring()
            aryProfileIDs = objIGInvoice.GetPastDueProfileIDs_AllProfiles(enumPastDuePeriod, enumRevenuePeriod)
        Catch ex As Exception
            Throw ex
        End Try
        Return aryProfileIDs
    End Function
    ''' <summary>
    ''' Same selection as the profile ID list, but returns invoice numbers. PrintPastDueInvoices
    ''' uses this list.
    ''' </summary>
    Private Function GetReceivablesSummaryInvoiceNumbers() As ArrayList
        Dim aryInvoiceNumbers As New ArrayList()
        Try
            Dim objIGInvoice As New IG_Invoice
            Dim enumPastDuePeriod As IG_Invoice.PastDuePeriod = GetPastDueInvoicePeriodForCurrentQuerystring()
            Dim enumRevenuePeriod As IG_Invoice.AgingRevenueType = GetPastDueRevenueItemTypeFromCurrentQuerystring()
            aryInvoiceNumbers = objIGInvoice.GetPastDueInvoiceNumbers_AllProfiles(enumPastDuePeriod, enumRevenuePeriod)
        Catch ex As Exception
            Throw ex
        End Try
        Return aryInvoiceNumbers
    End Function
    ''' <summary>
    ''' Expands the ID list into an IN clause through ConvertArraylistToCommaSeperatedString and
    ''' fills a new table from Profile_View. The result therefore carries the Profile_ columns that
    ''' MapProfiles needs.
    ''' </summary>
    Private Function GetReceivablesSummaryProfileDataTable() As DataTable
        Dim dtProfiles As New DataTable
        Try
            Dim objIGData As New IG_Data("")
            Dim aryProfileIDs As ArrayList = GetReceivablesSummaryProfileIDs()
            Dim strSQL As String
            strSQL = "Select * from Profile_View Where Profile_ProfileID in (" & objIGData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            Dim objDataAdapter As SqlClient.SqlDataAdapter = objIGData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            objDataAdapter.Fill(dtProfiles)
            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtProfiles
    End Function
    ''' <summary>
    ''' The header shows the enum member name, not the raw query value. For example,
    ''' PastDuePeriod=60 gives "Receivables Summary Actions (Aging Period - Sixty)".
    ''' </summary>
    Private Sub SetReceivablesSummaryMenuHeaderText()
        Try
            Dim enumPastDuePeriod As IG_Invoice.PastDuePeriod = GetPastDueInvoicePeriodForCurrentQuerystring()
            toolstripReceivablesSummaryHeader.Text = "Receivables Summary Actions (Aging Period - " + enumPastDuePeriod.ToString + ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Maps the PastDuePeriod parameter, upper-cased and trimmed, onto the enum. "NotYetDue"
    ''' becomes None60DaysInFuture and "30" becomes Thirty. An empty or missing parameter falls to
    ''' Case Else and throws "Past Due Period Not Recognized".
    ''' </summary>
    Private Function GetPastDueInvoicePeriodForCurrentQuerystring() As IG_Invoice.PastDuePeriod
        Dim enumPastDuePeriod As IG_Invoice.PastDuePeriod
        Try
            Dim objIGInvoice As New IG_Invoice
            Dim strPastDuePeriod As String = GetQueryStringParamValue("PastDuePeriod")
            Select Case strPastDuePeriod.ToUpper.Trim
                Case "NOTYETDUE"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture
                Case "CURRENT"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.Current
                Case "30"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.Thirty
                Case "60"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.Sixty
                Case "90"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.Ninety
                Case "120"
                    enumPastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty
                Case Else
                    Throw New Exception("Past Due Period Not Recognized")
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return enumPastDuePeriod
    End Function
    ''' <summary>
    ''' "Dues", "Non-Dues" (with the hyphen) and "All" are the only accepted values, in any letter
    ''' case. Anything else, including an absent parameter, throws "Revenue Type Not Recognized".
    ''' </summary>
    Private Function GetPastDueRevenueItemTypeFromCurrentQuerystring() As IG_Invoice.AgingRevenueType
        Dim enumAgingRevenueType As IG_Invoice.AgingRevenueType
        Try
            Dim strRevenueType As String = GetQueryStringParamValue("RevenueType")
            Select Case strRevenueType.ToUpper.Trim
                Case "DUES"
                    enumAgingRevenueType = IG_Invoice.AgingRevenueType.DuesRevenueItems
                Case "NON-DUES"
                    enumAgingRevenueType = IG_Invoice.AgingRevenueType.NonDuesRevenueItems
                Case "ALL"
                    enumAgingRevenueType = IG_Invoice.AgingRevenueType.All
                Case Else
                    Throw New Exception("Revenue Type Not Recognized")
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return enumAgingRevenueType
    End Function
    ''' <summary>
    ''' Joins the past-due invoice numbers with commas, so 101, 102 and 105 give "101,102,105". That
    ''' string goes into a SELECT in the invoices form's SQL box, and the form opens maximised for
    ''' editing. If there are no numbers, it throws a message exception to the caller instead of
    ''' opening an empty form.
    ''' </summary>
    Private Sub ShowPastDueInvoices()
        Try
            Dim objIGInvoice As New IG_Invoice
            Dim intPer As IG_Invoice.PastDuePeriod = GetPastDueInvoicePeriodForCurrentQuerystring()
            Dim enumAgingRevenueType As IG_Invoice.AgingRevenueType = GetPastDueRevenueItemTypeFromCurrentQuerystring()
            Dim strNums As String = ""
            For Each intnum As Integer In objIGInvoice.GetPastDueInvoiceNumbers_AllProfiles(intPer, enumAgingRevenueType)
                If strNums = "" Then
                    strNums = intnum.ToString
                Else
                    strNums = strNums + "," + intnum.ToString
                End If
            Next
            If strNums.Trim <> "" Then
                Dim objform As New frmInvoicesMain
                objform.WindowState = FormWindowState.Maximized
                objform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                objform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                objform.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & strNums & ")"
                objform.ShowInSelvaTix()
            Else
                Throw New Exception("There are no invoices that meet this criteria.")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The flag is passed straight to PrintInvoices. The two print menu items pass True and False.
    ''' Errors are logged and shown in a plain message box, without a title or icon.
    ''' </summary>
    Private Sub PrintPastDueInvoices(ByVal PrintDirectly As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objIGInvoice As New IG_Invoice
            objIGInvoice.PrintInvoices(GetReceivablesSummaryInvoiceNumbers(), PrintDirectly)
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs the report with only the path and the final argument True. Unlike the join and drop
    ''' reports, no parameters are taken from the query string.
    ''' </summary>
    Private Sub RunReceivablesSummaryAgingDetailsReport()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim strReportPath As String = "\Reports\Revenue_AgingDetailsReport.rpt"

            WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, , , , True)
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same shape as the details report, but with the aging summary report path.
    ''' </summary>
    Private Sub RunReceivablesSummaryAgingSummaryReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strReportPath As String = "\Reports\Revenue_AgingSummary.rpt"

            WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, , , , True)
        Catch ex As Exception
            Dim objError As New IG_Error
            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each click handler rebuilds its selection from mobj_QuerystringCollection at click time. The
    ''' data therefore reflects the most recent navigation, which is normally the action link that
    ''' opened the menu.
    ''' </summary>
    Private Sub toolstripReceivablesSummaryWorkWithProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryWorkWithProfiles.Click
        WorkWithProfiles(GetReceivablesSummaryProfileIDs)
    End Sub
    Private Sub toolstripReceivablesSummaryViewProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryViewProfiles.Click
        ViewProfiles(GetReceivablesSummaryProfileIDs)
    End Sub
    Private Sub toolstripReceivablesSummaryExportProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryExportProfiles.Click
        ExportProfiles(GetReceivablesSummaryProfileDataTable)
    End Sub
    Private Sub toolstripReceivablesSummaryEmailProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryEmailProfiles.Click
        EmailProfiles(GetReceivablesSummaryProfileIDs)
    End Sub
    Private Sub toolstripReceivablesSummaryMapProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryMapProfiles.Click
        MapProfiles(GetReceivablesSummaryProfileDataTable)
    End Sub
    Private Sub toolstripReceivablesSummaryViewInvoices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryViewInvoices.Click
        ShowPastDueInvoices()
    End Sub
    Private Sub toolstripReceivablesSummaryRunReceivablesReportAgingSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryRunReceivablesReportAgingSummary.Click
        RunReceivablesSummaryAgingSummaryReport()
    End Sub
    Private Sub toolstripReceivablesSummaryRunReceivablesReportAgingDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripReceivablesSummaryRunReceivablesReportAgingDetails.Click
        RunReceivablesSummaryAgingDetailsReport()
    End Sub


    ''' <summary>
    ''' Both print items share PrintPastDueInvoices and differ only in the flag they pass.
    ''' </summary>
    Private Sub toolstripReceivablesSummaryPrintInvoicesPrintDirectly_Click(sender As Object, e As EventArgs) Handles toolstripReceivablesSummaryPrintInvoicesPrintDirectly.Click
        PrintPastDueInvoices(True)
    End Sub

    Private Sub toolstripReceivablesSummaryPrintInvoicesPreview_Click(sender As Object, e As EventArgs) Handles toolstripReceivablesSummaryPrintInvoicesPreview.Click
        PrintPastDueInvoices(False)
    End Sub
#End Region
#Region "Join Drop Report Page - Run Join Report"
    ''' <summary>
    ''' When StartMonth is present, the report gets a start date on day 1 of StartMonth in StartYear
    ''' and an end date on the last day of EndMonth in EndYear. Each date is passed as a {name, "",
    ''' value} triple. Without StartMonth, the report opens with no parameters. Exceptions are
    ''' rethrown to the click handler.
    ''' </summary>
    Private Sub RunJoinReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")
            Dim strEndMonth As String = GetQueryStringParamValue("EndMonth")
            Dim strEndYear As String = GetQueryStringParamValue("EndYear")

            Dim strReportPath As String = "\Reports\Member_MemberJoined.rpt"
            Dim aryProperty As New ArrayList

            If strStartMonth <> "" Then
                ' The text is built month-first, as in "3/1/" followed by the year, and CType
                ' parses it with the current culture. The ToShortDateString round trip leaves a
                ' date with no time part.
                Dim dtmStartDate As Date = CType(strStartMonth + "/1/" + strStartYear, Date).ToShortDateString
                Dim dtmEndDate As Date = IG_DateHelper.GetLastDayOfMonth(strEndMonth, strEndYear).ToShortDateString
                aryProperty.Add({"Start_Date", "", dtmStartDate})
                aryProperty.Add({"End_Date", "", dtmEndDate})

                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, aryProperty, , , True)

            Else
                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, , , , True)

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub RunDropReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")
            Dim strEndMonth As String = GetQueryStringParamValue("EndMonth")
            Dim strEndYear As String = GetQueryStringParamValue("EndYear")

            ' Follows the same pattern as RunJoinReport, but with the drop report's own parameter
            ' names.
            Dim strReportPath As String = "\Reports\Member_MemberDropped.rpt"
            Dim aryProperty As New ArrayList

            If strStartMonth <> "" Then
                Dim dtmStartDate As Date = CType(strStartMonth + "/1/" + strStartYear, Date).ToShortDateString
                Dim dtmEndDate As Date = IG_DateHelper.GetLastDayOfMonth(strEndMonth, strEndYear).ToShortDateString
                aryProperty.Add({"Date Dropped (Start)", "", dtmStartDate})
                aryProperty.Add({"Date Dropped (End)", "", dtmEndDate})
                ' The drop report also receives a fixed sort choice, which the join report does
                ' not get.
                aryProperty.Add({"Sort By", "", "Sort Name"})

                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, aryProperty, , , True)

            Else
                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, , , , True)

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only StartMonth and StartYear filter the query. It returns each current member
    ''' (Profile.Member = 1) whose MemberSince falls in that single month. CInt throws on an empty
    ''' or non-numeric value, so a link without these parameters fails here. GetInt32(0) requires
    ''' the ProfileID column to be an integer.
    ''' </summary>
    Private Function GetMemberJoinProfileIDs() As ArrayList
        Dim aryProfileIDs As New ArrayList()
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")
            Dim strEndMonth As String = GetQueryStringParamValue("EndMonth")
            Dim strEndYear As String = GetQueryStringParamValue("EndYear")
            Dim strSQL As String = "Declare @Year as int " & _
                                   "Declare @Month as int " & _
                                   "Set @Year = " + CInt(strStartYear).ToString + " " & _
                                   "Set @Month = " + CInt(strStartMonth).ToString + " " & _
                                   "Select Distinct(Profile.ProfileID) " & _
                                   "From Profile " & _
                                   "Inner Join Member On Profile.ProfileID = Member.ProfileID " & _
                                   "Where profile.Member = 1 " & _
                                   "AND YEAR(MemberSince) = @Year and Month(MemberSince) = @Month"

            Dim objData As New IG_Data("")
            objData.ValidateSQLExpression = False
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                aryProfileIDs.Add(objData.DataReader.GetInt32(0))
            End While
            objData.CloseDataReader()
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return aryProfileIDs
    End Function
    ''' <summary>
    ''' Returns non-members (Profile.Member = 0) with an activity whose type has DropCode = 1, dated
    ''' in the StartMonth/StartYear month. Distinct removes duplicates when a profile has several
    ''' such activities in that month.
    ''' </summary>
    Private Function GetMemberDropProfileIDs() As ArrayList
        Dim aryProfileIDs As New ArrayList()
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")
            Dim strEndMonth As String = GetQueryStringParamValue("EndMonth")
            Dim strEndYear As String = GetQueryStringParamValue("EndYear")
            Dim strSQL As String = "Declare @Year as int " & _
                                   "Declare @Month as int " & _
                                   "Set @Year = " + CInt(strStartYear).ToString + " " & _
                                   "Set @Month = " + CInt(strStartMonth).ToString + " " & _
                                   "Select Distinct(Profile.ProfileID) " & _
                                   "From Profile " & _
                                   "Inner Join MemberActivity  On Profile.ProfileID = MemberActivity.ProfileID " & _
                                   "Inner Join MemberActivityType ON MemberActivityType.ActivityTypeID = MemberActivity.ActivityTypeID " & _
                                   "Where Profile.Member = 0 " & _
                                   "AND MemberActivityType.DropCode = 1 and Year(MemberActivity.ActivityDate) = @Year and Month(MemberActivity.ActivityDate) = @Month "

            Dim objData As New IG_Data("")
            objData.ValidateSQLExpression = False
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                aryProfileIDs.Add(objData.DataReader.GetInt32(0))
            End While
            objData.CloseDataReader()
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return aryProfileIDs
    End Function
    ''' <summary>
    ''' Same Profile_View fill as the receivables helper, but driven by the join ID list.
    ''' </summary>
    Private Function GetMemberJoinDataTable() As DataTable
        Dim dtProfiles As New DataTable
        Try
            Dim objIGData As New IG_Data("")
            Dim aryProfileIDs As ArrayList = GetMemberJoinProfileIDs()
            Dim strSQL As String
            strSQL = "Select * from Profile_View Where Profile_ProfileID in (" & objIGData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            Dim objDataAdapter As SqlClient.SqlDataAdapter = objIGData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            objDataAdapter.Fill(dtProfiles)
            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtProfiles
    End Function
    ''' <summary>
    ''' Same Profile_View fill, driven by the drop ID list.
    ''' </summary>
    Private Function GetMemberDropDataTable() As DataTable
        Dim dtProfiles As New DataTable
        Try
            Dim objIGData As New IG_Data("")
            Dim aryProfileIDs As ArrayList = GetMemberDropProfileIDs()
            Dim strSQL As String
            strSQL = "Select * from Profile_View Where Profile_ProfileID in (" & objIGData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            Dim objDataAdapter As SqlClient.SqlDataAdapter = objIGData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            objDataAdapter.Fill(dtProfiles)
            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtProfiles
    End Function
    ''' <summary>
    ''' MonthName(3, False) gives the full month name, so StartMonth=3 shows "Member Join Actions
    ''' (March " followed by StartYear and ")". A non-numeric StartMonth throws, and the error
    ''' reaches Navigating through ExecuteWCAction.
    ''' </summary>
    Private Sub SetMemberJoinMenuHeaderText()
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")

            toolstripMemberJoinHeader.Text = "Member Join Actions (" & MonthName(CInt(strStartMonth), False) + " " + strStartYear.ToString + ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub SetMemberDropMenuHeaderText()
        Try
            Dim strStartMonth As String = GetQueryStringParamValue("StartMonth")
            Dim strStartYear As String = GetQueryStringParamValue("StartYear")

            toolstripMemberDropHeader.Text = "Member Drop Actions (" & MonthName(CInt(strStartMonth), False) + " " + strStartYear.ToString + ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The join menu items reuse the shared actions with the join ID list or the join table.
    ''' </summary>
    Private Sub toolstripMemberJoinWorkWithProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinWorkWithProfiles.Click
        WorkWithProfiles(GetMemberJoinProfileIDs)
    End Sub
    Private Sub toolstripMemberJoinViewProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinViewProfiles.Click
        ViewProfiles(GetMemberJoinProfileIDs)
    End Sub
    Private Sub toolstripMemberJoinExportProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinExportProfiles.Click
        ExportProfiles(GetMemberJoinDataTable)
    End Sub
    Private Sub toolstripMemberJoinEmailProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinEmailProfiles.Click
        EmailProfiles(GetMemberJoinProfileIDs)
    End Sub
    Private Sub toolstripMemberJoinMapProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinMapProfiles.Click
        MapProfiles(GetMemberJoinDataTable)
    End Sub
    Private Sub toolstripMemberJoinRunJoinReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberJoinRunJoinReport.Click
        RunJoinReport()
    End Sub
    Private Sub toolstripMemberDropWorkWithProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropWorkWithProfiles.Click
        WorkWithProfiles(GetMemberDropProfileIDs)
    End Sub
    Private Sub toolstripMemberDropViewProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropViewProfiles.Click
        ViewProfiles(GetMemberDropProfileIDs)
    End Sub
    Private Sub toolstripMemberDropExportProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropExportProfiles.Click
        ExportProfiles(GetMemberDropDataTable)
    End Sub
    Private Sub toolstripMemberDropEmailProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropEmailProfiles.Click
        EmailProfiles(GetMemberDropProfileIDs)
    End Sub
    Private Sub toolstripMemberDropMapProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropMapProfiles.Click
        MapProfiles(GetMemberDropDataTable)
    End Sub
    ''' <summary>
    ''' Wired to the drop menu's report item despite its name, and runs the drop report.
    ''' </summary>
    Private Sub toolstripMemberDropRunJoinReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberDropRunDropReport.Click
        RunDropReport()
    End Sub
#End Region
#Region "Member Segmentation - Run Segmentation Report"
    ''' <summary>
    ''' Public and takes no query parameters; it always opens the full segmentation report.
    ''' </summary>
    Public Sub RunSegmentationReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strReportPath As String = "\Reports\Member_SegmentationReport.rpt"

            WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportPath, , , , True)
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Converts the Segment name to an enum and then to a Segmentation_View column name. It matches
    ''' that column against MetricRange as a quoted string, doubling single quotes. For example,
    ''' MetricRange "10-20" gives "= '10-20'". Metric is read but does not affect the query.
    ''' </summary>
    Private Function GetMemberSegmentProfileIDs() As ArrayList
        Dim aryProfileIDs As New ArrayList()
        Try
            Dim strSegmentName As String = GetQueryStringParamValue("Segment")
            Dim strMetric As String = GetQueryStringParamValue("Metric")
            Dim strMetricRange As String = GetQueryStringParamValue("MetricRange")

            Dim objSegmentation As New IG_Segmentation
            Dim enumSegment As IG_Segmentation.Segment = objSegmentation.ConvertSegmentNameToSegmentEnum(strSegmentName)
            Dim strSQLView_FieldMapping As String = objSegmentation.ConvertSegmentToSegmentationSQLViewFieldName(enumSegment)
            Dim strSQL As String = "Select Profile_ProfileID From Segmentation_View Where " + strSQLView_FieldMapping + " = '" + strMetricRange.Replace("'", "''") + "'"

            Dim objData As New IG_Data("")
            objData.ValidateSQLExpression = False
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                aryProfileIDs.Add(objData.DataReader.GetInt32(0))
            End While
            objData.CloseDataReader()
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return aryProfileIDs
    End Function
    ''' <summary>
    ''' Profile_View fill driven by the segment ID list, giving MapProfiles and ExportProfiles the
    ''' same columns as the other selections.
    ''' </summary>
    Private Function GetMemberSegmentDataTable() As DataTable
        Dim dtProfiles As New DataTable
        Try
            Dim objIGData As New IG_Data("")
            Dim aryProfileIDs As ArrayList = GetMemberSegmentProfileIDs()
            Dim strSQL As String
            strSQL = "Select * from Profile_View Where Profile_ProfileID in (" & objIGData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            Dim objDataAdapter As SqlClient.SqlDataAdapter = objIGData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            objDataAdapter.Fill(dtProfiles)
            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtProfiles
    End Function
    ''' <summary>
    ''' The header uses Metric and MetricRange as given, so "Years" and "10-20" show "Member
    ''' Segmentation Actions (Years 10-20)". The segment conversions still run here, even though
    ''' their result is not used in the text.
    ''' </summary>
    Private Sub SetMemberSegmentationMenuHeaderText()
        Try
            Dim strSegmentName As String = GetQueryStringParamValue("Segment")
            Dim strMetric As String = GetQueryStringParamValue("Metric")
            Dim strMetricRange As String = GetQueryStringParamValue("MetricRange")

            Dim objSegmentation As New IG_Segmentation
            Dim enumSegment As IG_Segmentation.Segment = objSegmentation.ConvertSegmentNameToSegmentEnum(strSegmentName)
            Dim strSQLView_FieldMapping As String = objSegmentation.ConvertSegmentToSegmentationSQLViewFieldName(enumSegment)

            toolstripMemberSegmentationHeader.Text = "Member Segmentation Actions (" + strMetric + " " + strMetricRange + ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The segmentation menu items reuse the shared actions with the segment ID list or the segment
    ''' table.
    ''' </summary>
    Private Sub toolstripMemberSegmentationWorkWithProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationWorkWithProfiles.Click
        WorkWithProfiles(GetMemberSegmentProfileIDs)
    End Sub
    Private Sub toolstripMemberSegmentationViewProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationViewProfiles.Click
        ViewProfiles(GetMemberSegmentProfileIDs)
    End Sub
    Private Sub toolstripMemberSegmentationExportProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationExportProfiles.Click
        ExportProfiles(GetMemberSegmentDataTable)
    End Sub
    Private Sub toolstripMemberSegmentationEmailProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationEmailProfiles.Click
        EmailProfiles(GetMemberSegmentProfileIDs)
    End Sub
    Private Sub toolstripMemberSegmentationMapProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationMapProfiles.Click
        MapProfiles(GetMemberSegmentDataTable)
    End Sub
    Private Sub toolstripMemberSegmentationRunSegmentationReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripMemberSegmentationRunSegmentationReport.Click
        RunSegmentationReport()
    End Sub
#End Region
End Class
