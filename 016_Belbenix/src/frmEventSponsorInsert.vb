''' <summary>
''' Saves an event sponsor record made from a profile ID, an event ID and a sponsor message, after a
''' Yes/No confirmation, and shows the text the insert returns. A profile can be picked through a
''' separate browser form that is given this form's name and the txtProfileID control. Any change to
''' txtProfileID triggers a database lookup that fills in the profile name. On close, each open
''' frmEventsMain reloads its child records so the new sponsor shows there.
''' </summary>
Public Class frmEventSponsorInsert
#Region "form subs"

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetSetUp()
    End Sub

    Private Sub frm_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim wfa As WC_WindowsFormApplication = WC_WindowsFormApplication.ApplicationInstance

        For Each frm As Form In wfa.OpenForms
            If frm.Name = "frmEventsMain" Then
                CType(frm, frmEventsMain).GetEventChildRecords()
            End If
        Next

        Dispose()
    End Sub

    Private Sub GetSetUp()
        Dim setup As New FormSetUp
        setup.ApplyDefaults(Me)
    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The dialog result is compared by its string name, so the save runs only when it is
        ' "Yes".
        Dim sMessage As String = MessageBox.Show("Are you sure you want to save this Event Attendee?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

        If sMessage = "Yes" Then
            Try
                Dim lEventSponsor As New IG_EventSponsor
                lEventSponsor.DateChanged = Date.Now.ToString
                lEventSponsor.DateCreated = Date.Now.ToString
                ' CInt raises an exception on empty or non-numeric text, and the Catch rethrows it
                ' to the caller.
                lEventSponsor.ProfileID = CInt(txtProfileID.Text)
                lEventSponsor.EventID = CInt(txtEventID.Text)
                lEventSponsor.SponsorMessage = txtSponsorMessage.Text

                MessageBox.Show(lEventSponsor.InsertEventSponsor, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The event ID is left in place, so more sponsors can be added to the same event.
                ClearForm()
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearForm()
        ' Setting "0" fires TextChanged, but that handler skips "0", so no lookup runs.
        txtProfileID.Text = "0"
        txtSponsorMessage.Text = ""
    End Sub

    Private Sub cmdProfileLookUp_Click(sender As Object, e As EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor

        Dim newfrm As New frmProfilesBrowser()
        newfrm.MdiParent = Me.MdiParent
        newfrm.WindowState = System.Windows.Forms.FormWindowState.Maximized

        newfrm.CallingFormsName = Name
        newfrm.CallingFormsControlToPopulate = "txtProfileID"
        newfrm.MultipleProfilesToReturn = False
        newfrm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        If Trim(txtProfileID.Text) <> "" And txtProfileID.Text <> "0" Then
            GetProfileName()
        End If
    End Sub

    Private Sub GetProfileName()
        Try
            ' Closing first keeps the later Open from failing on a connection that is already
            ' open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlCommand1.CommandText = "Select * from Profile Where ProfileID = @ProfileID"
            ' The shared command is reused on every call, so old parameters are cleared before
            ' @ProfileID is added again.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            SqlConnection1.Open()

            Dim sqlDR As SqlClient.SqlDataReader

            sqlDR = SqlCommand1.ExecuteReader

            ' If several rows match, the last one's name wins; if none match, the name box keeps
            ' its previous text.
            While sqlDR.Read
                txtProfileName.Text = sqlDR.Item("ASF").ToString
            End While
            sqlDR.Close()

        Catch ex As Exception
            Throw ex

        Finally
            'clean up any resources if needed
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

#End Region

End Class
