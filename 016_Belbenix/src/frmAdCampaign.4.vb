' Loads, filters, exports and edits the campaign, item, order and agreement data behind the ad
' campaign form, and handles its links and context-menu items. GetAdCampaignOrders joins two
' SELECTs with UNION ALL, adds the clause picked in ddOrdersFilter to both halves, and fills
' DsCampaignOrders.AdCampaignOrder, which the orders export then writes out. Handlers that reload
' data read the campaign ID from txtAdCampaignID with CInt, so that box must hold an integer
' before they run. ddFilter and the item binding source also wait for mbol_InitialLoadComplete.
' All methods but MenuItem1_Click catch their own exceptions, record them through IG_Error and
' show the message.
Imports Belbenix.IG_Data
Imports System.Drawing
Imports Xceed.Grid
Imports BelreNo


Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm

#Region "Class Level Variables"
#End Region

#Region "Class specific Declarations"
#End Region
    ''' <summary>
    ''' Rebuilds the orders table for one campaign: it clears the table, builds the union query text
    ''' for CampaignID and the current ddOrdersFilter index, and fills the table from it. Because
    ''' the table is cleared first, a failure after that leaves the previous campaign's rows gone
    ''' rather than on screen.
    ''' </summary>
    Sub GetAdCampaignOrders(CampaignID as Integer)
        Try
            ' Fill adds rows to what is already in the table, so without this a second call would
            ' mix rows from an earlier campaign or filter with the new result.
            DsCampaignOrders.AdCampaignOrder.Clear()

            Dim DBO As New IG_Data("")

            ' First half of the union, covering order details linked to a campaign item
            ' (AdCampaignItemID <> 0 is appended below). Amount is the item's Rate times the
            ' detail's Quantity, with a null rate counted as 0; for example, Rate 250 and Quantity
            ' 3 give 750. Invoiced and paid use the detail's override when it is above 0.
            ' Otherwise they use the Invoice_View sums for the detail's LineItemID, and no
            ' matching rows give 0. The XML literal only carries the text, and .Value returns it
            ' as a plain string.
            Dim XMLStatementMain As XElement = <xml>
                                                  <%= "
            Select 
             Profile.ReportName
            , AdCampaign.Descr as Campaign
            , AdCampaign.SalesID 
            , AdCampaignItem.Descr as CampaignItem
            , AdCampaignOrder.*
            , AdCampaignOrderDetails.*
            , ISNULL((Select Username From users Where Users.UserNum = AdCampaignOrder.SoldBy), '') as SoldByName 
            , ISNULL((Select Username From users Where Users.UserNum = AdCampaignOrderDetails.CompletedBy), '') as CompletedByName 
            , Amount = ISNULL(AdCampaignItem.Rate, 0) * AdCampaignOrderDetails.Quantity 
            , AmountInvoiced = CASE WHEN AdCampaignOrderDetails.Override_AmountInvoiced > 0 THEN AdCampaignOrderDetails.Override_AmountInvoiced ELSE ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where Invoice_View.InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID), 0) END
            , AmountPaid = CASE WHEN AdCampaignOrderDetails.Override_AmountPaid > 0 THEN AdCampaignOrderDetails.Override_AmountPaid ELSE ISNULL((Select Sum(AdjustedPaymentAmount) From Invoice_View Where Invoice_View.InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID), 0) END

            From 

            AdCampaignOrder Inner Join AdCampaignOrderDetails On AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID
            Inner Join AdCampaign On AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID
            Inner Join AdCampaignItem On AdCampaignOrderDetails.AdCampaignItemID = AdCampaignItem.AdCampaignItemID
            left outer Join profile on AdCampaign.profileID = profile.ProfileID
                                                               " %>
                                              </xml>


            'added 440 thru 444
            Dim Filter As String = ""     'added 440
            Dim Filter2 As String = ""     'added 440
            Dim Filter3 As String = ""     'added 440
            Dim Filter4 As String = ""     'added 440
            Dim Filter5 As String = ""     'added 440
            ' Indexes 1 to 5 keep records whose profile, line item, completed flag, billing ID or
            ' cancelled flag is 0. Index 0, or any index above 10, leaves all five strings empty,
            ' so no extra condition is added. Since SelectedIndex has a single value, at most one
            ' of the five strings ends up non-empty.
            If Me.ddOrdersFilter.SelectedIndex = 1 Then Filter = " AND AdCampaignOrder.ProfileID = 0 "             'added 440
            If Me.ddOrdersFilter.SelectedIndex = 2 Then Filter2 = " AND AdCampaignOrderDetails.LineItemID = 0 "   'added 440
            If Me.ddOrdersFilter.SelectedIndex = 3 Then Filter3 = " AND AdCampaignOrderDetails.Completed = 0 "     'added 440
            If Me.ddOrdersFilter.SelectedIndex = 4 Then Filter4 = " AND AdCampaignOrderDetails.BillingID = 0 "     'added 440
            If Me.ddOrdersFilter.SelectedIndex = 5 Then Filter5 = " AND AdCampaignOrderDetails.Cancelled = 0 "     'added 440

            ' Indexes 6 to 10 are the opposites of 1 to 5 and reuse the same variables. For
            ' example, 1 and 6 both set Filter, so index 6 yields " AND AdCampaignOrder.ProfileID
            ' > 0 ". Every clause is table-qualified, so it resolves in both halves of the union.
            If Me.ddOrdersFilter.SelectedIndex = 6 Then Filter = " AND AdCampaignOrder.ProfileID > 0 "             'added 440
            If Me.ddOrdersFilter.SelectedIndex = 7 Then Filter2 = " AND AdCampaignOrderDetails.LineItemID > 0 "   'added 440
            If Me.ddOrdersFilter.SelectedIndex = 8 Then Filter3 = " AND AdCampaignOrderDetails.Completed = 1 "     'added 440
            If Me.ddOrdersFilter.SelectedIndex = 9 Then Filter4 = " AND AdCampaignOrderDetails.BillingID > 0 "     'added 440
            If Me.ddOrdersFilter.SelectedIndex = 10 Then Filter5 = " AND AdCampaignOrderDetails.Cancelled = 1 "     'added 440
            'end 440

            Dim SqlCmdItems As String = XMLStatementMain.Value & " Where AdCampaignOrderDetails.AdCampaignItemID <> 0 And AdCampaign.AdCampaignID = " & CampaignID.ToString & Filter & Filter2 & Filter3 & Filter4 & Filter5

            ' Second half of the union, covering order details with no campaign item
            ' (AdCampaignItemID = 0, appended below). It has no AdCampaignItem join, so
            ' CampaignItem is an empty string and Amount uses the detail's own Rate. Each detail
            ' column is named one by one because LineItemID is replaced: when the detail's value
            ' is 0 or less, it falls back to the first OrderDetailLineItemMapping row, and to 0 if
            ' there is none. UNION ALL matches columns by position, so this list must keep the
            ' count and order of AdCampaignOrderDetails.* in the first SELECT. Invoiced and paid
            ' sums here go through the mapping table and ignore the override columns.
            Dim XMLStatement As XElement = <xml>
                                                                           <%= "
                                                        UNION ALL

            Select 
             Profile.ReportName
            , AdCampaign.Descr as Campaign
            , AdCampaign.SalesID 
            , CampaignItem = ''
            , AdCampaignOrder.*
            , OrderDetailID = AdCampaignOrderDetails.OrderDetailID
            , OrderID = AdCampaignOrderDetails.OrderID
            , Descr = AdCampaignOrderDetails.Descr
            , ItemNum = AdCampaignOrderDetails.ItemNum
            , Category = AdCampaignOrderDetails.Category
            , Quantity = AdCampaignOrderDetails.Quantity
            , Rate = AdCampaignOrderDetails.Rate
            , LineItemID = CASE WHEN AdCampaignOrderDetails.LineItemID > 0 THEN AdCampaignOrderDetails.LineItemID ELSE ISNULL((Select Top 1 OrderDetailLineItemMapping.LineItemID From OrderDetailLineItemMapping Where OrderDetailLineItemMapping.OrderDetailsID = AdCampaignOrderDetails.OrderDetailID), 0) END
            , AdCampaignItemID = AdCampaignOrderDetails.AdCampaignItemID
            , ServicePeriod_StartPeriod = AdCampaignOrderDetails.ServicePeriod_StartPeriod
            , ServicePeriod_EndPeriod = AdCampaignOrderDetails.ServicePeriod_EndPeriod
            , BillingCycle = AdCampaignOrderDetails.BillingCycle
            , BannerID = AdCampaignOrderDetails.BannerID
            , ListingID = AdCampaignOrderDetails.ListingID
            , Completed = AdCampaignOrderDetails.Completed
            , CompletedBy = AdCampaignOrderDetails.CompletedBy
            , DateCompleted = AdCampaignOrderDetails.DateCompleted
            , BillingID = AdCampaignOrderDetails.BillingID
            , URL = AdCampaignOrderDetails.URL
            , Comp = AdCampaignOrderDetails.Comp
            , CompReason = AdCampaignOrderDetails.CompReason
            , Override_AmountInvoiced = AdCampaignOrderDetails.Override_AmountInvoiced
            , Override_AmountPaid = AdCampaignOrderDetails.Override_AmountPaid
            , Cancelled = AdCampaignOrderDetails.Cancelled
            , DateCancelled = AdCampaignOrderDetails.DateCancelled
            , AdUnitTypeID = AdCampaignOrderDetails.AdUnitTypeID
            , OrderPackageID = AdCampaignOrderDetails.OrderPackageID
            , WebMenuID = AdCampaignOrderDetails.WebMenuID
            , MemberCategoryID = AdCampaignOrderDetails.MemberCategoryID
            , StandardCategoryID = AdCampaignOrderDetails.StandardCategoryID
            , ISNULL((Select Username From users Where Users.UserNum = AdCampaignOrder.SoldBy), '') as SoldByName 
            , ISNULL((Select Username From users Where Users.UserNum = AdCampaignOrderDetails.CompletedBy), '') as CompletedByName 
            , Amount = ISNULL(AdCampaignOrderDetails.Rate, 0) * AdCampaignOrderDetails.Quantity 
            , AmountInvoiced = ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View LEFT OUTER JOIN OrderDetailLineItemMapping ON Invoice_View.InvoiceLineItem_LineItemID = OrderDetailLineItemMapping.LineItemID Where OrderDetailLineItemMapping.OrderDetailsID = AdCampaignOrderDetails.OrderDetailID), 0)
            , AmountPaid = ISNULL((Select Sum(AdjustedPaymentAmount) From Invoice_View LEFT OUTER JOIN OrderDetailLineItemMapping ON Invoice_View.InvoiceLineItem_LineItemID = OrderDetailLineItemMapping.LineItemID Where OrderDetailLineItemMapping.OrderDetailsID = AdCampaignOrderDetails.OrderDetailID), 0)

            From 

            AdCampaignOrder Inner Join AdCampaignOrderDetails On AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID
            Inner Join AdCampaign On AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID
            left outer Join profile on AdCampaign.profileID = profile.ProfileID
                                                    " %>
                                           </xml>

            ' SqlCmdItems already holds the first SELECT with its WHERE, campaign ID and filter
            ' strings. The same ID and filters are repeated here, so the chosen filter limits both
            ' item and non-item rows. The final Order By sorts the whole union newest first.
            ' Example: CampaignID 12 with filter index 3 gives "... Where
            ' AdCampaignOrderDetails.AdCampaignItemID <> 0 And AdCampaign.AdCampaignID = 12 AND
            ' AdCampaignOrderDetails.Completed = 0 UNION ALL ... Where
            ' AdCampaignOrderDetails.AdCampaignItemID = 0 And AdCampaign.AdCampaignID = 12 AND
            ' AdCampaignOrderDetails.Completed = 0 Order By OrderDate Desc".
            Dim SqlCmd As String = SqlCmdItems & XMLStatement.Value & " Where AdCampaignOrderDetails.AdCampaignItemID = 0 And AdCampaign.AdCampaignID = " & CampaignID.ToString & Filter & Filter2 & Filter3 & Filter4 & Filter5 & " Order By OrderDate Desc "

            ' CommandType.Text runs the string as plain SQL. The result goes into the typed
            ' AdCampaignOrder table that ExportToExcelToolStripMenuItemOrders_Click exports.
            DBO.GetDataAdapter(SqlCmd, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCampaignOrders.AdCampaignOrder)

            DBO.Dispose()

        Catch ex As Exception
                ' Records the failure with the time, user, database, stack trace, message, any
                ' inner exception and form name, then shows the message. The method then returns
                ' normally, so a caller such as ddOrdersFilter_SelectedIndexChanged never sees
                ' this exception in its own Catch.
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
    End Sub
    ''' <summary>
    ''' Deletes the campaign item whose ID is in txtAdCampaignItemID after a Yes/No confirmation,
    ''' then reloads the items of the campaign in txtAdCampaignID. Answering No changes nothing.
    ''' </summary>
    Private Sub cmdDeleteCampaignItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCampaignItem.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then
                Dim DB As New IG_AdCampaignItem
                ' Any exception from this assignment or from the delete skips both the success
                ' message and the reload.
                DB.AdCampaignItemID = Me.txtAdCampaignItemID.Text.Trim
                DB.DeleteAdCampaignItem()

                MessageBox.Show("Record Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' CInt throws on an empty or non-numeric campaign ID box. The Catch then reports
                ' it even though the delete has already run.
                GetAdCampaignItems(CInt(Me.txtAdCampaignID.Text))
            End If

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' Runs after the Try, whether it succeeded or a caught error was reported, so the wait
        ' cursor set above is put back.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the campaigns when the main filter changes. While mbol_InitialLoadComplete is False
    ''' the change is ignored, so CInt on txtAdCampaignID is never reached during that time.
    ''' </summary>
    Private Sub ddFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddFilter.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            If mbol_InitialLoadComplete = True Then
                GetAdCampaigns(CInt(Me.txtAdCampaignID.Text))
            End If

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the profile whose ID is in txtProfileID. A blank box or "0" opens nothing, which keeps
    ''' CInt away from empty text.
    ''' </summary>
    Private Sub lnkProfileID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProfileID.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try

            If Me.txtProfileID.Text.Trim <> "" And Me.txtProfileID.Text <> "0" Then
                Dim DB As New IG_Profile
                DB.AddProfileToProfileMainForm(CInt(Me.txtProfileID.Text), True, -1)
            End If

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the whole DsAdCampaign dataset, together with the name of its AdCampaign table, to
    ''' CreateExcelFile.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ExportDB As New IG_ExcelExport
            ExportDB.CreateExcelFile(Me.DsAdCampaign, Me.DsAdCampaign.AdCampaign.TableName)

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports whatever GetAdCampaignOrders last loaded, so the campaign and the ddOrdersFilter
    ''' choice in effect at that load also limit the export.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItemOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItemOrders.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ExportDB As New IG_ExcelExport
            ExportDB.CreateExcelFile(Me.DsCampaignOrders, Me.DsCampaignOrders.AdCampaignOrder.TableName)

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the order page address from SSL_HTTPS_URL and the raw campaign ID text. The whole
    ''' address, base included, is lowercased and trimmed before Process.Start hands it to the
    ''' shell; for example, ID 12 ends in "adcampaignorders.aspx?adcampaignid=12".
    ''' </summary>
    Private Sub lnkOrderForm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOrderForm.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim MyUrl As String = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & "/external/wcpages/wcadcampaign/adcampaignorders.aspx?adcampaignid=" & Me.txtAdCampaignID.Text
            System.Diagnostics.Process.Start(MyUrl.ToLower.Trim)


        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refreshes the item detail fields whenever the current item row changes, but only once
    ''' mbol_InitialLoadComplete is True. A Nothing Current, as with an empty list, is skipped, so
    ''' GetCurrentAdCampaignItemRecord only runs when there is a row. The wait cursor is set and
    ''' reset inside the If, so the cursor is untouched while loading.
    ''' </summary>
    Private Sub AdCampaignItemBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdCampaignItemBindingSource.CurrentChanged
        If mbol_InitialLoadComplete = True Then
            Me.Cursor = Cursors.WaitCursor

            Try

                If AdCampaignItemBindingSource.Current Is Nothing Then
                Else
                    GetCurrentAdCampaignItemRecord()
                End If


            Catch ex As Exception
                    Dim IG_Error As New IG_Error
                    IG_Error.ErrorDate = Date.Now.ToString
                    IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    IG_Error.StackTrace = ex.StackTrace
                    IG_Error.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                    IG_Error.FormName = Me.Name
                    IG_Error.RecordError()
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same export as the campaign one, but for DsAdCampaignItem and its AdCampaignItem table.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ExportDB As New IG_ExcelExport
            ExportDB.CreateExcelFile(Me.DsAdCampaignItem, Me.DsAdCampaignItem.AdCampaignItem.TableName)

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike the order form link, this address is built from WebRoot, keeps its case, and needs no
    ''' campaign ID.
    ''' </summary>
    Private Sub lnkDashBoard_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDashBoard.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try


            Dim RedirectPage As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/External/WCPages/WCAdCampaign/AdCampaignDashboard.aspx"
            System.Diagnostics.Process.Start(RedirectPage)

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports DsAdCampaignAgreement. The inner Catch reports export failures itself, so the outer
    ''' Catch only sees exceptions raised by the cursor lines or the inner handler.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Cursor = Cursors.WaitCursor

            Try

                Dim ExportDB As New IG_ExcelExport
                ExportDB.CreateExcelFile(Me.DsAdCampaignAgreement, Me.DsAdCampaignAgreement.AdCampaignAgreement.TableName)

            Catch ex As Exception
                    Dim IG_Error As New IG_Error
                    IG_Error.ErrorDate = Date.Now.ToString
                    IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    IG_Error.StackTrace = ex.StackTrace
                    IG_Error.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                    IG_Error.FormName = Me.Name
                    IG_Error.RecordError()
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Me.Cursor = Cursors.Default

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reruns GetAdCampaignOrders so the new ddOrdersFilter index is read when the filter strings
    ''' are built. Unlike ddFilter, this handler doesn't check mbol_InitialLoadComplete. An index
    ''' change while txtAdCampaignID doesn't parse fails at CInt and is reported by this Catch.
    ''' </summary>
    Private Sub ddOrdersFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddOrdersFilter.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            GetAdCampaignOrders(CInt(Me.txtAdCampaignID.Text))

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmAdAgreement modally without setting AgreementID, then calls GetAdAgreements(0)
    ''' after the dialog closes, whatever the dialog result. There is no Try here, so an exception
    ''' from the dialog or the reload is not caught in this handler.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim frm As New Belbenix.frmAdAgreement
        frm.ShowDialog()

        GetAdAgreements(0)

    End Sub

    ''' <summary>
    ''' Opens the agreement of the current AdCampaignAgreementBindingSource row in frmAdAgreement.
    ''' When no row is current, Current is Nothing and the Item call throws, which the Catch reports
    ''' before any dialog opens.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            'get id from popup menu
            Dim AgreementID As Integer = CType(Me.AdCampaignAgreementBindingSource.Current, System.Data.DataRowView).Item("AgreementID")


            'display dialog
            Dim frm As New Belbenix.frmAdAgreement
            frm.AgreementID = AgreementID

            frm.ShowDialog()



        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the agreement in the first selected grid row after confirmation. With no selection,
    ''' or after a No answer, nothing happens.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            'delete agreement
            If Me.dgAgreements.SelectedRows.Count > 0 Then

                Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete the selected agreement?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = DialogResult.Yes Then
                    ' Only an Xceed.Grid.DataRow has the AgreementID cell, so if the first
                    ' selected row is of another row type it is skipped without a message.
                    If TypeOf Me.dgAgreements.SelectedRows(0) Is Xceed.Grid.DataRow Then
                        Dim dr As Xceed.Grid.DataRow = Me.dgAgreements.SelectedRows(0)
                        Dim AgreementID As Integer = CInt(dr.Cells("AgreementID").Value)

                        'delete from db
                        Dim adminDB As New IG_AdCampaignAgreement
                        adminDB.AgreementID = AgreementID
                        adminDB.DeleteAdCampaignAgreement()


                        ' Reloads the agreement list through GetAdAgreements(0), the same call
                        ' MenuItem1_Click makes after its dialog, so the deleted agreement drops
                        ' out of the grid.
                        GetAdAgreements(0)

                    End If
                End If

            End If

        Catch ex As Exception
                Dim IG_Error As New IG_Error
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then IG_Error.InnerException = ex.InnerException.ToString()
                IG_Error.FormName = Me.Name
                IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Me.Cursor = Cursors.Default

    End Sub

End Class
