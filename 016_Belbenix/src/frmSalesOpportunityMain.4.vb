' Event handlers of the sales opportunity form. They refresh child data when the tab or the
' current record changes, open related forms, launch web pages, and build parameter lists for the
' proposal and agreement reports. The database work shares SqlConnection1 and SqlCommand1. Each
' query handler replaces CommandText, opens the connection, closes it on success, and has a
' Finally block that closes it if an exception left it open, so the next handler finds it closed.
' Errors are written to an IG_Error record with the user, catalog, stack trace and form name, then
' shown in a message box instead of being rethrown.
Imports BelreNo
Imports System.Data.SqlClient


Partial Public Class frmSalesOpportunityMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Any failure while loading child records is logged and shown here, so it does not propagate
    ''' out of the tab-change event.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            GetSalesChildRecords()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            ' The inner exception is stored only when one exists, so a missing inner exception
            ' does not cause a second error.
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lnkProfileID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProfileID.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim prof As New IG_Profile
        ' CInt requires txtProfileID to hold an integer string; any other text throws before the
        ' cursor is reset.
        prof.AddProfileToProfileMainForm(CInt(txtProfileID.Text), True, -1)
        prof = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The contact form opens as a maximized child of this form's MDI parent and starts with
        ' this opportunity's profile and sales IDs already filled in.
        Dim frm As New frmContactsInsert
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.txtProfileID.Text = txtProfileID.Text
        frm.txtSalesID.Text = lblSalesID.Text
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a query string from the sales ID, the user's full name, the profile ID and the
    ''' working-with name, appends two values read from the Profile table, and opens the address
    ''' with the system's default handler.
    ''' </summary>
    Private Sub lnkCreateProposal_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            Dim NewUrl As String = "http://www.members.example/cgi/foxweb.dll/success/members?action=PROPOSAL"
            NewUrl = NewUrl & "&SalesID=" & lblSalesID.Text
            NewUrl = NewUrl & "&Username=" & BelreNo.WC_ApplicationManager.ApplicationInstance.WC_FullName
            NewUrl = NewUrl & "&ProfileID=" & txtProfileID.Text
            NewUrl = NewUrl & "&WorkingWithName=" & ddWorkingWithProfileID.Text

            ' Returns one row holding EmployeesFT and the profile's first custom field 42 value.
            ' That value is cast to MONEY when ISNUMERIC accepts it and is 0 otherwise, and ISNULL
            ' turns a missing custom field row into 0. Converting the profile ID with CInt before
            ' concatenating it means only an integer reaches the SQL text.
            SqlCommand1.CommandText = "Select TOP 1 EmployeesFT, ISNULL((SELECT TOP 1 CustomValue = CASE ISNUMERIC(CAST(ProfileCustomFields.FieldValue AS NVARCHAR(4000))) WHEN 0 THEN 0 ELSE CAST(CAST(ProfileCustomFields.FieldValue AS NVARCHAR(4000)) AS MONEY) END FROM ProfileCustomFields WHERE ProfileCustomFields.CustomFieldID = 42 AND ProfileCustomFields.ProfileID = Profile.ProfileID), 0) From Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString
            SqlConnection1.Open()
            Dim dr1 As SqlDataReader
            dr1 = SqlCommand1.ExecuteReader
            ' Because of TOP 1, this loop runs at most once. If no profile row exists, MemberCount
            ' and AnnualRevenue are left out of the address.
            While dr1.Read
                NewUrl = NewUrl & "&MemberCount=" & dr1.Item(0).ToString
                NewUrl = NewUrl & "&AnnualRevenue=" & dr1.Item(1).ToString
            End While
            dr1.Close()
            SqlConnection1.Close()

            System.Diagnostics.Process.Start(NewUrl)
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This is true only when an exception was thrown between Open and Close, so the shared
            ' connection is never left open for other handlers.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the opportunity browser as a maximized child of the same MDI parent.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim frm As New frmSalesOpportunityBrowser
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.ShowInSelvaTix()
    End Sub

    Private Sub lnkProposal2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProposal.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Pending edits are saved before the report is requested, so unsaved changes on the
            ' form are written first.
            SaveChanges()

            'load parameters
            Dim parameters As New ArrayList
            Dim ReportName As String = "/Reports/Sales_Proposal.rpt"

            ' Each report parameter is a three-element array: the name, an empty second element,
            ' and the value. ProfileID is always the first entry in the list.
            Dim param(2) As Object
            param(0) = "ProfileID"
            param(1) = ""
            param(2) = CInt(txtProfileID.Text)
            parameters.Add(param)

            Dim myDatarow As Object

            ' Adds one SalesID entry for each row in the opportunity table, all under the same
            ' name. For example, with three rows the list holds one ProfileID entry and three
            ' SalesID entries.
            For Each myDatarow In DsSalesOpportunity1.Tables(0).Rows
                Dim param2() As Object
                param2 = {"SalesID", "", CInt(myDatarow.Item("SalesID"))}
                parameters.Add(param2)
            Next

            Dim iWorkingWithProfileID As Integer = 0
            ' The working-with profile is used when its selected value is above zero; otherwise
            ' the form's own profile is used. For example, SelectedValue 0 with txtProfileID "512"
            ' passes 512. A Nothing SelectedValue converts to 0 and also falls back.
            If CInt(ddWorkingWithProfileID.SelectedValue) > 0 Then
                iWorkingWithProfileID = CInt(ddWorkingWithProfileID.SelectedValue)
            Else
                iWorkingWithProfileID = CInt(txtProfileID.Text)
            End If

            ' The third argument keeps its default, and the chosen profile ID goes in the fourth.
            WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(ReportName, parameters, , iWorkingWithProfileID)

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This handler never opens SqlConnection1 itself; the check only closes the connection
            ' if it is still open after saving or after an error.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same sequence as the proposal link, but for the agreement report: save, build ProfileID and
    ''' per-row SalesID parameters, choose the profile, then show the report.
    ''' </summary>
    Private Sub lnkAgreement_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAgreement.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try
            SaveChanges()

            'load parameters
            Dim parameters As New ArrayList
            Dim ReportName As String = "/Reports/Sales_Agreement.rpt"

            Dim param(2) As Object
            param(0) = "ProfileID"
            param(1) = ""
            param(2) = CInt(txtProfileID.Text)
            parameters.Add(param)

            Dim myDatarow As Object

            For Each myDatarow In DsSalesOpportunity1.Tables(0).Rows
                Dim param2() As Object
                param2 = {"SalesID", "", CInt(myDatarow.Item("SalesID"))}
                parameters.Add(param2)
            Next

            Dim iWorkingWithProfileID As Integer = 0
            If CInt(ddWorkingWithProfileID.SelectedValue) > 0 Then
                iWorkingWithProfileID = CInt(ddWorkingWithProfileID.SelectedValue)
            Else
                iWorkingWithProfileID = CInt(txtProfileID.Text)
            End If

            WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(ReportName, parameters, , iWorkingWithProfileID)

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Standard pricing is reloaded each time the revenue item selection changes.
    ''' </summary>
    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged
        GetStandardPricing()
    End Sub

    Private Sub lnkPriceList_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPriceList.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' Unlike the other forms opened here, the price list gets no MDI parent or window state,
        ' only the profile ID.
        Dim frm As New frmPriceList
        frm.ProfileID = CInt(txtProfileID.Text)
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub chkCustomize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustomizeProposal.CheckedChanged
        ' When checked, the editable box is shown and seeded with the revenue item's default text
        ' only if it is blank, so existing custom text is kept.
        If chkCustomizeProposal.Checked = True Then
            txtProposalDescr.Visible = True
            txtDefaultProposalDescr.Visible = False
            If txtProposalDescr.Text.Trim = "" Then
                ' SelectedValue is converted implicitly to the Integer item number that the lookup
                ' expects.
                txtProposalDescr.Text = GetDefaultProposalDescr(ddRevenueItem.SelectedValue)
            End If
        Else
            ' When unchecked, the default box is shown, refreshed from the current revenue item,
            ' and the custom text is cleared.
            txtProposalDescr.Visible = False
            txtDefaultProposalDescr.Visible = True
            txtDefaultProposalDescr.Text = GetDefaultProposalDescr(ddRevenueItem.SelectedValue)
            txtProposalDescr.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads the proposal description for one revenue item and trims it. A NULL column becomes an
    ''' empty string. When no row matches, ExecuteScalar returns Nothing and ToString throws, so the
    ''' error is logged and shown and the initial empty string is returned.
    ''' </summary>
    Private Function GetDefaultProposalDescr(ByVal iItemNum As Integer) As String
        Dim strRet As String = ""
        Try
            SqlCommand1.CommandText = "Select TOP 1 ProposalDescr From RevenueItems Where ItemNum = " & iItemNum.ToString
            SqlConnection1.Open()
            strRet = SqlCommand1.ExecuteScalar.ToString.Trim
            SqlConnection1.Close()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return strRet
    End Function


    ''' <summary>
    ''' Same show, seed and clear logic as the proposal checkbox, applied to the agreement
    ''' description boxes.
    ''' </summary>
    Private Sub chkCustomizeAgreement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomizeAgreement.CheckedChanged
        If chkCustomizeAgreement.Checked = True Then
            txtAgreementDescr.Visible = True
            txtDefaultAgreementDescr.Visible = False
            If txtAgreementDescr.Text.Trim = "" Then
                txtAgreementDescr.Text = GetDefaultAgreementDescr(ddRevenueItem.SelectedValue)
            End If
        Else
            txtAgreementDescr.Visible = False
            txtDefaultAgreementDescr.Visible = True
            txtDefaultAgreementDescr.Text = GetDefaultAgreementDescr(ddRevenueItem.SelectedValue)
            txtAgreementDescr.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and failure behaviour as GetDefaultProposalDescr, but reading AgreementDescr.
    ''' </summary>
    Private Function GetDefaultAgreementDescr(ByVal iItemNum As Integer) As String
        Dim strRet As String = ""
        Try
            SqlCommand1.CommandText = "Select TOP 1 AgreementDescr From RevenueItems Where ItemNum = " & iItemNum.ToString
            SqlConnection1.Open()
            strRet = SqlCommand1.ExecuteScalar.ToString.Trim
            SqlConnection1.Close()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return strRet
    End Function

    ''' <summary>
    ''' Although it is named for CurrentChanged, this handler is wired to PositionChanged, so child
    ''' records reload whenever the binding source moves to another opportunity.
    ''' </summary>
    Private Sub bsSalesOpportunity_CurrentChanged(sender As Object, e As EventArgs) Handles bsSalesOpportunity.PositionChanged
        GetSalesChildRecords()
    End Sub

    Private Sub lnkProject_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkProject.LinkClicked
        ' The Nothing check comes before CInt, so a project list with no selection does nothing. A
        ' value of zero or less means no project and shows a message.
        If ddProject.SelectedValue IsNot Nothing Then
            If CInt(ddProject.SelectedValue) > 0 Then
                Dim IGEnc As New IG_Encryption
                ' The address is built from the web root, the form's website root folder field and
                ' the encrypted profile ID; the selected project ID is not part of the address.
                Dim NewURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/ClientStart.aspx?PID=" & IGEnc.Encrypt(txtProfileID.Text)
                System.Diagnostics.Process.Start(NewURL)
            Else
                MessageBox.Show("There is no associated project.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub


End Class
