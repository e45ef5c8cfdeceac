''' <summary>
''' Lists submitted events held in EventListHT in an editable grid and lets staff approve, reject or
''' edit them. On load, the grid is filled with rows that are neither approved nor rejected. The
''' grid also gets a combo editor of event types, a multiline description editor and viewer, and
''' hyperlinks for URL and email cells. Approving copies each selected row into a new IG_Event (plus
''' an IG_EventSponsor when a sponsor is named), then flags the row, emails the submitter and
''' reloads the grid. Rejecting flags the row, sends the email and reloads. Saving writes grid edits
''' back through daEventsHT, and Refresh reloads by date range with optional approved or rejected
''' rows. All database reads share SqlConnection1 and SqlCommand1, so each read opens the connection
''' and closes it again before the next read.
''' </summary>
Public Class frmEventsHT
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Setup must run before the data load so form defaults are applied before the grid columns get
    ''' their editors.
    ''' </summary>
    Private Sub frmEventsHT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
        GetEventsHTData()

    End Sub

    Private Sub frmEventsHT_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Disposes the form once it has closed, releasing its components and the shared connection
        ' objects it owns.
        MyBase.Dispose()
    End Sub
    ' Local procedures
    Private Sub GetSetUp()
        'make any changes here to the form object by including a 
        'call to another procedure/module
        Dim myFormSetUp As FormSetUp = New FormSetUp()
        ' ApplyDefaults receives the whole form, so any styling it applies covers every control on
        ' it.
        myFormSetUp.ApplyDefaults(Me)
    End Sub

    ''' <summary>
    ''' Reloads the pending-submission view and rebuilds the column editors, and is called on load
    ''' and after each approve or reject pass. It always shows only unapproved, unrejected rows,
    ''' whatever filter Refresh last used.
    ''' </summary>
    Private Sub GetEventsHTData()
        'Data is retrieved from the database
        Try
            'clear dataset
            DsEventsHT1.Clear()
            'set the command text for the SELECT statement (this will include a where clause)
            daEventsHT.SelectCommand.CommandText = "Select * From EventListHT Where Approved = 0 and Rejected = 0 "

            'now fill the dataset with data from the database
            daEventsHT.Fill(DsEventsHT1)

            'create a combo box control for the column
            Dim cboEventType As New Xceed.Grid.Editors.GridComboBox
            ' Opening a connection that is already open throws, so any earlier open state is
            ' cleared first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            ' Event types are read in ascending order, so the combo lists them alphabetically; a
            ' NULL EventType would make GetString throw.
            SqlCommand1.CommandText = "Select EventType From EventTypes Order By EventType ASC"
            SqlConnection1.Open()
            Dim rdr8 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            While rdr8.Read()
                cboEventType.Items.Add(rdr8.GetString(0))
            End While
            ' The reader is closed before the connection so the command can be reused by later
            ' reads in this form.
            rdr8.Close()
            SqlConnection1.Close()

            ' Editing EventType now picks from the listed types instead of free text.
            dgEventsHT.Columns("EventType").CellEditor = cboEventType

            'create a multiline textbox editor for the descr field.
            Dim txtDescr As New Xceed.Grid.Editors.GridTextBox()
            txtDescr.Multiline = True
            txtDescr.AcceptsReturn = True
            txtDescr.AcceptsTab = True
            txtDescr.ScrollBars = ScrollBars.Vertical
            ' The editor is used only while a Descr cell is being edited; Enter and Tab insert
            ' text rather than leaving the cell.
            dgEventsHT.Columns("Descr").CellEditor = txtDescr
            Dim txtDescr2 As New TextBox()
            txtDescr2.Multiline = True
            txtDescr2.AcceptsReturn = True
            txtDescr2.AcceptsTab = True
            txtDescr2.ScrollBars = ScrollBars.Vertical
            txtDescr2.BorderStyle = BorderStyle.None
            ' The viewer shows Descr through a borderless multiline TextBox bound on its Text
            ' property, so line breaks stay visible when the cell is not being edited.
            Dim viewer0 As New Xceed.Grid.Editors.ControlViewer(txtDescr2, "Text")
            dgEventsHT.Columns("Descr").CellViewer = viewer0

            'now call the utility function to set hyperlinks for text cells that appear to be URLS and email addresses
            Dim util As New IG_DataGridUtilities()
            util.AddEmailAndURLHyperlinks(dgEventsHT, Me)

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure, so the shared connection is never left open by this
            ' load.
            If Not SqlConnection1.State = ConnectionState.Closed Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Approves every selected row in turn, with each row becoming a new event record.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'approve selected event(s)
        For Each row As Xceed.Grid.DataRow In dgEventsHT.DataRows
            If row.IsSelected = True Then
                ' Rows can already be approved when Refresh included approved rows. Cancelling the
                ' prompt leaves the whole handler, so later selected rows are skipped and the grid
                ' is not reloaded.
                If row.Cells("Approved").Value = "True" Then
                    Dim response As Object = WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_TextBlockMessageYesNoWarning("", String.Format("This event has already been approved. Approving it again will create a new event {0}in your system for the submission. Would you like to continue?", vbCrLf), "BelbeNix Connect", "Approve", "Cancel")
                    If response <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If
                Dim IGEvt As New IG_Event
                Dim tmpDate As Date
                If Date.TryParse(row.Cells("EventDate").Value.ToString(), tmpDate) Then
                    ' A parsable date keeps only its day and is set to noon. For example, a value
                    ' with time 09:30 becomes that same day at 12:00, written as month/day/year
                    ' then 24-hour time.
                    IGEvt.EventStartDate = tmpDate.Date.AddHours(12).ToString("MM/dd/yyyy HH:mm")
                Else
                    IGEvt.EventStartDate = CDate(row.Cells("EventDate").Value).ToString
                End If

                If Not Date.TryParse(row.Cells("EventEndDate").Value.ToString(), tmpDate) Then
                    IGEvt.EventEndDate = tmpDate.Date.AddHours(12).ToString("MM/dd/yyyy HH:mm")
                Else
                    IGEvt.EventEndDate = row.Cells("EventEndDate").Value.ToString
                End If

                IGEvt.DateChanged = System.DateTime.Now.ToString()
                IGEvt.DateCreated = System.DateTime.Now.ToString()
                IGEvt.Email = row.Cells("Email").Value.ToString

                ' EventEndDate is assigned again here as noon on the cell's date, replacing the
                ' value from the If/Else above. A cell that cannot convert to a date throws at
                ' this point.
                IGEvt.EventEndDate = CDate(row.Cells("EventEndDate").Value).Date.AddHours(12).ToString
                IGEvt.EventDescription = row.Cells("Descr").Value.ToString
                IGEvt.EventName = row.Cells("EventName").Value.ToString
                IGEvt.StartTime = row.Cells("EventTime").Value.ToString
                IGEvt.EndTime = row.Cells("EndTime").Value.ToString
                IGEvt.EventType = row.Cells("EventType").Value.ToString
                IGEvt.Location = row.Cells("Location").Value.ToString
                ' Every approved submission is created public, open and unassigned, with
                ' registration disabled and no payment methods.
                IGEvt.MaxAttendees = 0
                IGEvt.PhoneNumber = row.Cells("Phone").Value.ToString
                IGEvt.Address1 = row.Cells("Address1").Value.ToString
                IGEvt.Address2 = row.Cells("Address2").Value.ToString
                IGEvt.City = row.Cells("City").Value.ToString
                IGEvt.State = row.Cells("State").Value.ToString
                IGEvt.Zip = row.Cells("Zip").Value.ToString
                IGEvt.ZipExt = row.Cells("ZipExt").Value.ToString
                IGEvt.IsPublic = 1
                IGEvt.MembersOnly = 0
                IGEvt.Internal = 0
                IGEvt.ProfileID = 0
                IGEvt.Closed = 0
                IGEvt.AssignedTo = 0
                IGEvt.DisableRegistartion = 1
                IGEvt.SendQuestionsToEmail = ""
                IGEvt.SpecialRegistrationURL = row.Cells("SpecialRegistrationURL").Value.ToString
                IGEvt.FreeEvent = 0
                IGEvt.AcceptAmex = 0
                IGEvt.AcceptMastercard = 0
                IGEvt.AcceptVisa = 0
                IGEvt.AcceptDiscover = 0
                IGEvt.AcceptBillSignUp = 0
                IGEvt.AcceptPayAtDoor = 0
                IGEvt.RelatedWebsite = row.Cells("RelatedWebsite").Value.ToString
                IGEvt.MapLink = row.Cells("MapLink").Value.ToString
                IGEvt.WeatherLink = row.Cells("WeatherLink").Value.ToString
                ' Version is set to 3 only when the global event version is not 1; otherwise the
                ' IG_Event default is left.
                If WC_WindowsFormApplication.GetWPFApplicationHelperObject.GetEventGlobalVersion <> 1 Then
                    IGEvt.Version = 3
                End If

                ' InsertEvent's return value is shown to the user as the outcome of the insert.
                MessageBox.Show(IGEvt.InsertEvent(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim ightEvt As New IG_EventHT
                ' The submission is flagged as approved right after the insert, before any sponsor
                ' or email step.
                ightEvt.UpdateEventHTSetAsApproved(CInt(row.Cells("EventID").Value))
                ' A sponsor record is added only when SponsorName is non-blank after trimming.
                If Not row.Cells("SponsorName").Value.ToString.Trim = "" Then
                    Dim IGSponsor As New IG_EventSponsor
                    IGSponsor.DateCreated = System.DateTime.Now.ToString()
                    IGSponsor.DateChanged = System.DateTime.Now.ToString()
                    ' EventID is read after InsertEvent has run, which ties the sponsor to the
                    ' event just inserted.
                    IGSponsor.EventID = IGEvt.EventID
                    IGSponsor.ProfileID = IGEvt.ProfileID
                    IGSponsor.SponsorLogoURL = row.Cells("SponsorLogoURL").Value.ToString
                    IGSponsor.SponsorMessage = row.Cells("SponsorMessage").Value.ToString
                    IGSponsor.SponsorName = row.Cells("SponsorName").Value.ToString
                    IGSponsor.SponsorWebsite = row.Cells("SponsorWebsite").Value.ToString
                    MessageBox.Show(IGSponsor.InsertEventSponsor, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Email failures are logged and shown inside SendEmail, so the loop goes on to the
                ' next selected row.
                SendEmail(True, row)
            End If

        Next
        ' Reloads so that rows now approved drop out of the pending view.
        GetEventsHTData()

    End Sub

    ''' <summary>
    ''' Rejects every selected row without a prompt, flagging it and emailing the submitter.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        For Each row As Xceed.Grid.DataRow In dgEventsHT.DataRows
            If row.IsSelected = True Then
                Dim ightEvt As New IG_EventHT
                ightEvt.UpdateEventHTSetAsRejected(CInt(row.Cells("EventID").Value))
                SendEmail(False, row)
            End If
        Next
        GetEventsHTData()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Try
            ' The DialogResult is compared by its name, so only the Yes button continues.
            Dim response As String = MessageBox.Show("Are you sure you want to save these changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString()
            If response = "Yes" Then
                For Each row As Xceed.Grid.DataRow In dgEventsHT.DataRows
                    ' Ending each row's edit pushes pending cell values into the dataset.
                    ' EndCurrentEdit then commits the bound current row, so HasChanges can see
                    ' them.
                    row.EndEdit()
                Next
                BindingContext.Item(DsEventsHT1, "EventListHT").EndCurrentEdit()
                If DsEventsHT1.HasChanges Then  'if no changes, don't write to the database
                    ' Only changed EventListHT rows are sent back, through the adapter's update
                    ' commands.
                    daEventsHT.Update(DsEventsHT1, "EventListHT")
                    MessageBox.Show("Changes saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Emails the submitter at the row's Email address, saying whether the event was accepted or
    ''' rejected. The body holds the event name and description, separated by blank lines.
    ''' </summary>
    Private Sub SendEmail(ByVal Accepted As Boolean, ByVal row As Xceed.Grid.DataRow)
        Try
            Dim destinationAddress As String = row.Cells("Email").Value.ToString()
            Dim fromAddress As String = ""
            Dim subject As String = "Event Submission Request"
            Dim body As String = ""
            If Accepted Then
                body = "The following event has been accepted:" & vbCrLf & vbCrLf & row.Cells("EventName").Value.ToString & vbCrLf & vbCrLf & row.Cells("Descr").Value.ToString
            Else
                body = "The following event has been rejected:" & vbCrLf & vbCrLf & row.Cells("EventName").Value.ToString & vbCrLf & vbCrLf & row.Cells("Descr").Value.ToString
            End If

            ' If Websettings has several rows, the loop keeps the last one's address.
            SqlCommand1.CommandText = "Select COMCAL_AdminEmail From Websettings"
            SqlConnection1.Open()
            Dim rdr6 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            While rdr6.Read()
                fromAddress = rdr6.GetString(0)
            End While
            rdr6.Close()
            SqlConnection1.Close()

            ' When no admin address is set, the sender falls back to the Email column of
            ' AssociationInfo; OrgName is selected but only column 1 is read.
            If fromAddress.Trim = "" Then
                SqlCommand1.CommandText = "Select OrgName, Email From AssociationInfo"
                SqlConnection1.Open()
                Dim rdr7 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
                While rdr7.Read()
                    fromAddress = rdr7.GetString(1)
                End While
                rdr7.Close()
                SqlConnection1.Close()
            End If

            Dim email As New IG_Email
            ' The same address is passed twice for the recipient and twice for the sender, and
            ' False with the empty strings fills the remaining options.
            email.SendEmail(destinationAddress, destinationAddress, fromAddress, fromAddress, subject, body, False, "", "", "", "")
        Catch ex As Exception
            ' Errors are recorded with the user, database catalog and form name, then shown, and
            ' not rethrown, so callers keep running.
            Dim IGErr As New IG_Error
            IGErr.ErrorDate = DateTime.Now.ToString
            IGErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            IGErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGErr.StackTrace = ex.StackTrace
            IGErr.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then IGErr.InnerException = ex.InnerException.ToString
            IGErr.FormName = Name
            IGErr.RecordError()
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Reloads submissions whose EventDate falls within the picked range. Ticking a box includes
    ''' that status; unticking it adds a filter excluding it.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Try
            Dim strApproved As String = ""
            Dim strRejected As String = ""
            If Not Me.chkApproved.Checked Then
                ' With both boxes unticked, the query ends in " AND Approved = 0 AND Rejected = 0
                ' ", which matches the pending view.
                strApproved = " AND Approved = 0 "
            End If
            If Not Me.chkRejected.Checked Then
                strRejected = " AND Rejected = 0 "
            End If
            'clear dataset
            DsEventsHT1.Clear()
            'set the command text for the SELECT statement (this will include a where clause)
            daEventsHT.SelectCommand.Parameters.Clear()
            daEventsHT.SelectCommand.CommandText = "Select * From EventListHT Where EventDate Between @StartDate AND @EndDate" & strApproved & strRejected
            ' Both bounds are truncated to midnight and Between includes both ends, so the end
            ' bound is the first moment of the end day.
            daEventsHT.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = Me.dteStartDate.Value.Date
            daEventsHT.SelectCommand.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = Me.dteEndDate.Value.Date
            'now fill the dataset with data from the database
            daEventsHT.Fill(DsEventsHT1)

        Catch ex As Exception
            Dim IGErr As New IG_Error
            IGErr.ErrorDate = DateTime.Now.ToString
            IGErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            IGErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGErr.StackTrace = ex.StackTrace
            IGErr.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then IGErr.InnerException = ex.InnerException.ToString
            IGErr.FormName = Name
            IGErr.RecordError()
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Closes the shared connection if Fill left it in any state other than closed.
            If Not SqlConnection1.State = ConnectionState.Closed Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
End Class
