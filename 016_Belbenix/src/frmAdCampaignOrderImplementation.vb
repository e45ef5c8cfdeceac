''' <summary>
''' A form that edits the implementation record tied to one order detail. On load it fills the
''' completed-by dropdown with users, fetches the implementation rows for OrderDetailsID, and picks
''' edit mode if that fetch yields an OrderImplementationID above zero, otherwise new mode. In edit
''' mode the controls are filled from the first row. Save copies each control into an
''' IG_AdCampaignOrderImplementation object, turning checkboxes into 1 or 0, then inserts or updates
''' depending on the mode chosen at load.
''' </summary>
Public Class frmAdCampaignOrderImplementation
    Private mint_OrderDetailsID As Integer = 0
    ''' <summary>
    ''' Stays 0 unless the fetched table has a row, and a 0 here makes SetMode choose new mode.
    ''' </summary>
    Private mint_OrderImplementationID As Integer = 0

    Private mobj_AdCampaignOrderImplementationMode As AdCampaignOrderImplementationModeEnum
    Private Enum AdCampaignOrderImplementationModeEnum
        NewMode
        EditMode
    End Enum

    ''' <summary>
    ''' Holds the rows returned for the order detail, though only row 0 is ever read, both for the
    ''' ID and in LoadData.
    ''' </summary>
    Private mdt_OrderImplementation As New DataTable

#Region " Properties "

    ''' <summary>
    ''' Must be assigned before the form is shown, because Load passes it to the data fetch and Save
    ''' writes it into the record; left at 0, the fetch runs for ID 0.
    ''' </summary>
    Public Property OrderDetailsID() As Integer
        Get
            Return mint_OrderDetailsID
        End Get
        Set(ByVal Value As Integer)
            mint_OrderDetailsID = Value
        End Set
    End Property

#End Region


    Private Sub frmAdCampaignOrderImplementation_Load(sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim objformsetup As New FormSetUp
            objformsetup.ApplyDefaults(Me)

            ' GetUsers runs before LoadData so the dropdown already has its data source and value
            ' member when SelectedValue is set, and the fetch must come before SetMode, which
            ' reads the ID the fetch sets.
            GetUsers()
            GetOrderImplementationDataTable()
            SetMode()

            If mobj_AdCampaignOrderImplementationMode = AdCampaignOrderImplementationModeEnum.EditMode Then
                LoadData()
            Else
                ' New records start with a follow-up count of 0 so that Save's CInt on this text
                ' box has a number to parse.
                txtFollowUpCount.Text = "0"
            End If

        Catch ex As Exception
            ' Any failure in setup, fetching or LoadData lands here, and the form still opens with
            ' whatever controls were already filled.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub LoadData()
        Try
            ' Column values go straight into Checked and Value, so a DBNull in any of these fields
            ' raises an exception that Load reports.
            chkAdLive.Checked = mdt_OrderImplementation.Rows(0).Item("AdLive")
            chkCompleted.Checked = mdt_OrderImplementation.Rows(0).Item("Completed")
            ' SelectedValue matches on UserNum, so a stored 0 selects the "None" row added by
            ' GetUsers.
            ddCompletedBy.SelectedValue = CInt(mdt_OrderImplementation.Rows(0).Item("CompletedBy"))
            chkCreativeDevelopment.Checked = mdt_OrderImplementation.Rows(0).Item("CreativeDevelopment")
            dteDateCompleted.Value = mdt_OrderImplementation.Rows(0).Item("DateCompleted")
            dteDateLastFollowUp.Value = mdt_OrderImplementation.Rows(0).Item("DateLastFollowedUp")
            txtNotes.Text = mdt_OrderImplementation.Rows(0).Item("Notes").ToString
            txtFollowUpCount.Text = mdt_OrderImplementation.Rows(0).Item("FollowUpCount").ToString
            chkMemberContact.Checked = mdt_OrderImplementation.Rows(0).Item("MemberContact")
            chkWaitingOnApproval.Checked = mdt_OrderImplementation.Rows(0).Item("WaitingOnApproval")
            chkWaitingOnCreative.Checked = mdt_OrderImplementation.Rows(0).Item("WaitingOnCreative")
            chkWaitingOnTechSupport.Checked = mdt_OrderImplementation.Rows(0).Item("WaitingOnTechSupport")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub GetOrderImplementationDataTable()
        Dim objAdCampaignOrderImplementation As New IG_AdCampaignOrderImplementation
        mdt_OrderImplementation = objAdCampaignOrderImplementation.GetOrderImplementationDataTable(mint_OrderDetailsID)
        ' Only the first row counts, and when no row comes back the ID stays 0, which SetMode
        ' treats as new.
        If mdt_OrderImplementation.Rows.Count > 0 Then mint_OrderImplementationID = mdt_OrderImplementation.Rows(0).Item("OrderImplementationID")
    End Sub


    Private Sub SetMode()
        ' An ID above 0 means an existing row to update; for example, 0 gives new mode.
        If mint_OrderImplementationID > 0 Then
            mobj_AdCampaignOrderImplementationMode = AdCampaignOrderImplementationModeEnum.EditMode
        Else
            mobj_AdCampaignOrderImplementationMode = AdCampaignOrderImplementationModeEnum.NewMode
        End If
    End Sub

    Private Sub GetUsers()
        Dim objData As New IG_Data("")
        Dim strSQL As String = ""
        Dim dtUsers As New DataTable
        Dim dcNameCol As New DataColumn("UserName", GetType(String))
        Dim dcNumCol As New DataColumn("UserNum", GetType(Integer))
        dtUsers.Columns.Add(dcNameCol)
        dtUsers.Columns.Add(dcNumCol)
        'first add a blank.
        Dim drBlank As DataRow
        ' The placeholder row is added before Fill, so "None" appears first, ahead of the users
        ' sorted by name, and saving with it selected stores CompletedBy as 0.
        drBlank = dtUsers.NewRow
        drBlank.Item(0) = "None"
        drBlank.Item(1) = 0
        dtUsers.Rows.Add(drBlank)

        strSQL = "Select UserName, UserNum From Users Order By Username ASC"
        ' Fill appends the query rows into dtUsers by matching the UserName and UserNum column
        ' names.
        objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtUsers)
        objData.Dispose()

        ddCompletedBy.DataSource = dtUsers
        ddCompletedBy.DisplayMember = "UserName"
        ddCompletedBy.ValueMember = "UserNum"

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Dim objOrderImplementation As New IG_AdCampaignOrderImplementation
        Try
            If chkAdLive.Checked = True Then
                objOrderImplementation.AdLive = 1
            Else
                objOrderImplementation.AdLive = 0
            End If

            If chkCompleted.Checked = True Then
                objOrderImplementation.Completed = 1
            Else
                objOrderImplementation.Completed = 0
            End If

            ' CompletedBy is the selected UserNum, which is 0 when "None" is chosen.
            objOrderImplementation.CompletedBy = CInt(ddCompletedBy.SelectedValue)

            If chkCreativeDevelopment.Checked = True Then
                objOrderImplementation.CreativeDevelopment = 1
            Else
                objOrderImplementation.CreativeDevelopment = 0
            End If

            ' Dates go out as short date strings, so the pickers' time part is dropped and the
            ' format follows the current culture.
            objOrderImplementation.DateCompleted = dteDateCompleted.Value.ToShortDateString
            objOrderImplementation.DateLastFollowedUp = dteDateLastFollowUp.Value.ToShortDateString
            objOrderImplementation.Notes = txtNotes.Text
            If chkMemberContact.Checked = True Then
                objOrderImplementation.MemberContact = 1
            Else
                objOrderImplementation.MemberContact = 0
            End If
            objOrderImplementation.OrderDetailsID = mint_OrderDetailsID
            If chkWaitingOnApproval.Checked = True Then
                objOrderImplementation.WaitingOnApproval = 1
            Else
                objOrderImplementation.WaitingOnApproval = 0
            End If
            If chkWaitingOnCreative.Checked = True Then
                objOrderImplementation.WaitingOnCreative = 1
            Else
                objOrderImplementation.WaitingOnCreative = 0
            End If
            If chkWaitingOnTechSupport.Checked = True Then
                objOrderImplementation.WaitingOnTechSupport = 1
            Else
                objOrderImplementation.WaitingOnTechSupport = 0
            End If
            ' CInt throws on text such as an empty box or "abc", and the catch shows the message
            ' while the form stays open.
            objOrderImplementation.FollowUpCount = CInt(txtFollowUpCount.Text)
            ' New mode inserts without an ID, while edit mode carries the ID loaded earlier so the
            ' update targets that row.
            If mobj_AdCampaignOrderImplementationMode = AdCampaignOrderImplementationModeEnum.NewMode Then
                objOrderImplementation.InsertAdCampaignOrderImplementation()
            Else
                objOrderImplementation.OrderImplementationID = mint_OrderImplementationID
                objOrderImplementation.UpdateAdCampaignOrderImplementation()
            End If
            ' The form closes only after a successful insert or update; on an exception it stays
            ' open with the entries intact.
            Me.Dispose()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
