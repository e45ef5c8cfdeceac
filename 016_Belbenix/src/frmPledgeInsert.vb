' Collects the fields of a new pledge for a campaign and saves it through IG_Pledge, optionally
' creating its billing records as well. On load it fills the revenue-item, user and pledge-level
' pick lists and selects defaults. Choosing a profile in the profile browser writes into
' txtProfileID, and that change fills txtProfileName from the Profile table. The lookups share
' SqlConnection1 and SqlCommand1, so each one closes the connection before or after use and clears
' parameters before reuse. On close, an open frmPledgeCampaignMain reloads its pledge child
' records.
#Region "Imports statements"
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
#End Region

Public Class frmPledgeInsert

#Region "Class Variables and Event Handlers"
    Private Sub frmPledgeInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub

    ''' <summary>
    ''' Every open form whose Name is exactly "frmPledgeCampaignMain" reloads its pledge child
    ''' records, so a newly saved pledge shows up there. This happens on any close, including Close
    ''' without saving.
    ''' </summary>
    Private Sub frmPledgeInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim oForm As Form
        For Each oForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If oForm.Name = "frmPledgeCampaignMain" Then
                CType(oForm, frmPledgeCampaignMain).GetPledgeChildRecords()
            End If
        Next
        MyBase.Dispose()

    End Sub

#End Region

#Region "Class level procedures"

    ''' <summary>
    ''' The order matters: setting SelectedIndex to 0 needs ddPledgeLevel to hold at least one row
    ''' from GetPledgeLevels, and ddBillingCycle to hold at least one item, or it throws.
    ''' </summary>
    Private Sub GetSetUp()
        Dim oFormSetup As New FormSetUp
        oFormSetup.ApplyDefaults(Me)
        GetRevenueItems()
        GetUsers()
        GetPledgeLevels()
        ddPledgeLevel.SelectedIndex = 0
        ddBillingCycle.SelectedIndex = 0

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The browser opens as a maximized sibling MDI child. It gets this form's name and the control
    ''' name "txtProfileID" as the target for its result, with single selection.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oChild As New frmProfilesBrowser
        oChild.MdiParent = Me.MdiParent
        oChild.WindowState = FormWindowState.Maximized
        oChild.CallingFormsName = "frmPledgeInsert"
        oChild.CallingFormsControlToPopulate = "txtProfileID"
        oChild.MultipleProfilesToReturn = False 'This is for the campaign manager forms
        oChild.ShowInSelvaTix()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' If several rows match, the last name read wins. If none match, txtProfileName keeps its
    ''' previous text. Empty text skips the query.
    ''' </summary>
    Private Sub GetProfileName()
        Try
            Dim objDr As SqlDataReader

            If txtProfileID.Text <> "" Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.CommandText = "Select ASF " & _
                                          "from Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                objDr = SqlCommand1.ExecuteReader()
                While objDr.Read
                    txtProfileName.Text = objDr(0).ToString()
                End While
                objDr.Close()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try


    End Sub

    ''' <summary>
    ''' "0" means no profile is associated. Any other text, including empty, goes to GetProfileName,
    ''' which does nothing when the text is empty.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        If txtProfileID.Text <> "0" Then
            Call GetProfileName()
        Else
            txtProfileName.Text = "No Associated Profile"
        End If
    End Sub

    ''' <summary>
    ''' Both "0" and empty are rejected because the pledge needs a real ProfileID.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If txtProfileID.Text = "0" Or txtProfileID.Text = "" Then
                MessageBox.Show("Please select a valid Profile ID before saving.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim intResult As Integer
            intResult = CInt(MessageBox.Show("Are you sure you want to save this pledge?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information))
            ' 6 is the numeric value of DialogResult.Yes, so only a Yes answer saves.
            If intResult = 6 Then
                Dim oPledge As New IG_Pledge
                oPledge.AssignedTo = CInt(ddAssignedTo.SelectedValue)
                oPledge.BillingCycle = ddBillingCycle.Text
                oPledge.Custom1 = txtCustom1.Text
                oPledge.Custom2 = txtCustom2.Text
                oPledge.Custom3 = txtCustom3.Text
                oPledge.Custom4 = txtCustom4.Text
                oPledge.Custom5 = txtCustom5.Text
                ' Dates are passed as short-date strings in the current culture format.
                oPledge.EndDate = dteEndDate.Value.ToShortDateString
                oPledge.ItemNum = CInt(ddRevenueItem.SelectedValue)
                oPledge.Notes = txtNotes.Text
                ' CInt and CDec throw on non-numeric or empty text. The exception is rethrown, so
                ' nothing is saved and the form stays open.
                oPledge.PledgeCampaignID = CInt(txtPledgeCampaignID.Text)
                oPledge.PledgeLevel = ddPledgeLevel.Text
                oPledge.PledgeTotal = CDec(txtPledgeTotal.Text)
                oPledge.PledgeYears = CDec(txtPledgeYears.Text)
                oPledge.ProfileID = CInt(txtProfileID.Text)
                oPledge.StartDate = dteStartDate.Value.ToShortDateString()
                'save Pledge
                MessageBox.Show(oPledge.InsertPledge(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'save billings
                If chkCreateBillingRecords.Checked Then
                    ' This runs only after InsertPledge has returned and its message has been
                    ' shown, and it reads PledgeID from the same object.
                    MessageBox.Show(oPledge.CreateBillingRecordsForPledge(oPledge.PledgeID), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Close()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills the active-user list, then preselects the profile's SoldBy user. If there is no
    ''' profile row, or the value is 0, it falls back to the logged-in user's number.
    ''' </summary>
    Private Sub GetUsers()
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            ' Clearing the dataset before Fill keeps repeat calls from duplicating rows.
            DsUserPickList1.Clear()
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(DsUserPickList1)

            'Get the user assigned to for the profile if theres a profile attached
            SqlCommand1.CommandText = "Select SoldBy From Profile Where ProfileID = @ProfileID"
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            Dim objDr As SqlDataReader
            Dim intUserNum As Integer = 0
            SqlConnection1.Open()
            objDr = SqlCommand1.ExecuteReader
            While objDr.Read
                ' With several rows, the last value read wins.
                intUserNum = CInt(objDr(0))
            End While
            objDr.Close()
            If intUserNum <> 0 Then
                ddAssignedTo.SelectedValue = intUserNum
            Else
                ddAssignedTo.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum

            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Lists only active revenue items flagged as pledge items and selects the first one when any
    ''' exist. The dataset is cleared first, so the list is replaced rather than appended to.
    ''' </summary>
    Private Sub GetRevenueItems()
        Try
            DsRevenueItemPickList1.Clear()
            daRevenueItemPickList.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Pledge = 1 AND Inactive = 0 Order By ItemName ASC"
            daRevenueItemPickList.Fill(DsRevenueItemPickList1)
            If DsRevenueItemPickList1.Tables(0).Rows.Count > 0 Then
                ddRevenueItem.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Items.Add appends without clearing, so each call adds another copy of every level.
    ''' SelectedIndex = 0 in GetSetUp then picks the first level in alphabetical order.
    ''' </summary>
    Private Sub GetPledgeLevels()
        Try
            SqlCommand1.CommandText = "Select Pledgelevel From PledgeLevel Order By PledgeLevel ASC"
            SqlConnection1.Open()
            Dim objDr As SqlDataReader = SqlCommand1.ExecuteReader()
            While objDr.Read
                ddPledgeLevel.Items.Add(objDr.GetString(0))
            End While
            objDr.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

#End Region

End Class
