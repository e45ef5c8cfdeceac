' Shows a set of events one at a time, chosen either by a caller-supplied SELECT or by added event
' IDs, with the current event's sign-ups in a grid below. The text fields bind through DsEvents1's
' EventList, and the one binding manager for that table drives navigation, CurrentEventID and the
' position label. Each move reloads the sign-ups from EventSignUps for the current ID. Callers
' must set the SELECT or the IDs before the form loads, because Load runs GetEvents. Refund lists
' from other screens colour the sign-up rows after each reload.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' The events record screen: the events chosen in the browser (AddSQLString / AddEventID), one at a
''' time, with the sign-ups of the current event below. Other screens call GetEventChildRecords after
''' they change an event's sign-ups, payments or items; the refund screen reports which sign-ups it
''' refunded (shown in green) and which it could not (shown in red).
''' </summary>
Public Class frmEventsMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' When not empty, GetEvents runs this text as it stands and ignores the ID list. It must
    ''' return EventId, which GetEvents and CurrentEventID read.
    ''' </summary>
    Private mstr_SQL As String = ""
    ''' <summary>
    ''' The list only grows: duplicates are skipped, and GetEvents adds the ID of every event it
    ''' loads.
    ''' </summary>
    Private mary_EventIDs As New ArrayList
    ''' <summary>
    ''' Sign-up IDs to show green; mary_NotRefundedIDs below holds those to show red. Each list is
    ''' replaced whole with a copy, so later changes to the caller's list have no effect here.
    ''' </summary>
    Private mary_RefundedIDs As New ArrayList
    Private mary_NotRefundedIDs As New ArrayList

    ''' <summary>The SELECT (over EventList) that gives the events shown.</summary>
    Public Sub AddSQLString(ByVal SQL As String)
        mstr_SQL = SQL
    End Sub

    Public Sub AddEventID(ByVal EventID As Integer)
        If Not mary_EventIDs.Contains(EventID) Then mary_EventIDs.Add(EventID)
    End Sub

    Public Sub SetRefundedIDsToArrayList(ByVal EventSignUpIDs As ArrayList)
        mary_RefundedIDs = New ArrayList(EventSignUpIDs)
        ' The reload reapplies the colours with the new list.
        GetEventChildRecords()
    End Sub

    Public Sub SetNotRefundedIDsToArrayList(ByVal EventSignUpIDs As ArrayList)
        mary_NotRefundedIDs = New ArrayList(EventSignUpIDs)
        GetEventChildRecords()
    End Sub

    ''' <summary>
    ''' Shows a part of the event: 2 is the sign-ups (the grid below the event, which gets the focus); the
    ''' event itself is shown for any other number.
    ''' </summary>
    Public Sub SetSelectedTab(ByVal TabIndex As Integer)
        If TabIndex = 2 Then
            dgEventSignUps.Focus()
        Else
            txtEventName.Focus()
        End If
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtEventID.ReadOnly = True
        ' Every field uses the same source and the "EventList." path, so all of them share the
        ' binding manager that the navigation buttons, CurrentEventID and cmdSave use.
        txtEventID.DataBindings.Add("Text", DsEvents1, "EventList.EventId")
        txtEventName.DataBindings.Add("Text", DsEvents1, "EventList.EventName")
        txtEventDate.DataBindings.Add("Text", DsEvents1, "EventList.EventDate")
        txtEventTime.DataBindings.Add("Text", DsEvents1, "EventList.EventTime")
        txtLocation.DataBindings.Add("Text", DsEvents1, "EventList.Location")
        txtDescr.DataBindings.Add("Text", DsEvents1, "EventList.Descr")
        txtMaxAttendees.DataBindings.Add("Text", DsEvents1, "EventList.MaxAttendees")
        dgEventSignUps.DataSource = DsEventSignUps1
        dgEventSignUps.DataMember = "EventSignUps"
        ' Runs at load, so AddSQLString or AddEventID must already have been called.
        GetEvents()
    End Sub

    ''' <summary>Loads the events of the given SELECT, or of the one the form was opened with, or of the event IDs added.</summary>
    Public Sub GetEvents(Optional ByVal SQL As String = "")
        ' A passed SELECT replaces the stored one for later calls too.
        If SQL <> "" Then mstr_SQL = SQL
        Try
            Me.Cursor = Cursors.WaitCursor
            DsEvents1.Clear()
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Dim cmd As New SqlCommand("", cn)
                If mstr_SQL <> "" Then
                    cmd.CommandText = mstr_SQL
                Else
                    Dim aryParams As New List(Of String)
                    For i As Integer = 0 To mary_EventIDs.Count - 1
                        aryParams.Add("@ID" & i.ToString)
                        cmd.Parameters.AddWithValue("@ID" & i.ToString, CInt(mary_EventIDs(i)))
                    Next
                    ' With no IDs the statement becomes "IN (0)", which stays valid. With IDs 4
                    ' and 9 it reads "IN (@ID0, @ID1)", one parameter per ID.
                    If aryParams.Count = 0 Then aryParams.Add("0")
                    cmd.CommandText = "SELECT * FROM EventList WHERE EventID IN (" & String.Join(", ", aryParams) & ")"
                End If
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(DsEvents1, "EventList")
                End Using
            End Using
            For Each row As DataRow In DsEvents1.Tables("EventList").Rows
                AddEventID(CInt(row("EventId")))
            Next
            ' After the fill, the binding position is on the first event, so its sign-ups are the
            ' ones loaded.
            GetEventChildRecords()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The cursor is restored even when the load fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private ReadOnly Property CurrentEventID() As Integer
        Get
            Dim bm As BindingManagerBase = Me.BindingContext(DsEvents1, "EventList")
            ' Returns 0 when there is no event or no current row; callers take 0 to mean "nothing
            ' to act on".
            If bm.Count = 0 OrElse bm.Position < 0 Then Return 0
            Return CInt(CType(bm.Current, DataRowView)("EventId"))
        End Get
    End Property

    ''' <summary>Reloads the sign-ups of the current event and marks the refunded ones.</summary>
    Public Sub GetEventChildRecords()
        Try
            DsEventSignUps1.Clear()
            Dim bm As BindingManagerBase = Me.BindingContext(DsEvents1, "EventList")
            ' Position is zero-based, so position 2 of 5 events reads "Event 3 of 5".
            lblRecordPosition.Text = If(bm.Count = 0, "No events", "Event " & (bm.Position + 1).ToString & " of " & bm.Count.ToString)
            ' Exiting after the Clear leaves the sign-up grid empty when there is no event.
            If CurrentEventID = 0 Then Exit Sub
            Using da As New SqlDataAdapter("SELECT * FROM EventSignUps WHERE EventID = @EventID", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@EventID", CurrentEventID)
                da.Fill(DsEventSignUps1, "EventSignUps")
            End Using
            ' Colours rows once the fill is done. The DataBindingComplete handler repeats this
            ' whenever the grid rebinds, since rebuilt rows lose their styles.
            MarkRefunds()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MarkRefunds()
        For Each gridRow As DataGridViewRow In dgEventSignUps.Rows
            Dim drv As DataRowView = TryCast(gridRow.DataBoundItem, DataRowView)
            ' Skips the grid's new-row placeholder, which has no bound item, and rows without an
            ' ID.
            If drv Is Nothing OrElse IsDBNull(drv("EventSignUpID")) Then Continue For
            Dim iID As Integer = CInt(drv("EventSignUpID"))
            ' An ID found in both lists is shown as refunded.
            If mary_RefundedIDs.Contains(iID) Then
                gridRow.DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf mary_NotRefundedIDs.Contains(iID) Then
                gridRow.DefaultCellStyle.BackColor = Color.LightCoral
            End If
        Next
    End Sub

    Private Sub dgEventSignUps_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgEventSignUps.DataBindingComplete
        MarkRefunds()
    End Sub

    Private Sub MoveToEvent(ByVal Position As Integer)
        Dim bm As BindingManagerBase = Me.BindingContext(DsEvents1, "EventList")
        ' Commits field edits to the row being left, so cmdSave later finds it Modified.
        bm.EndCurrentEdit()
        If bm.Count = 0 Then Exit Sub
        ' Clamps to the valid range. With 5 events on the last one, Next asks for 5 and stays at
        ' 4; Previous on the first asks for -1 and stays at 0.
        bm.Position = Math.Max(0, Math.Min(bm.Count - 1, Position))
        GetEventChildRecords()
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        MoveToEvent(0)
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        MoveToEvent(Me.BindingContext(DsEvents1, "EventList").Position - 1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        MoveToEvent(Me.BindingContext(DsEvents1, "EventList").Position + 1)
    End Sub

    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        MoveToEvent(Me.BindingContext(DsEvents1, "EventList").Count - 1)
    End Sub

    ''' <summary>Writes the edited event fields back to EventList, keyed by EventId.</summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.BindingContext(DsEvents1, "EventList").EndCurrentEdit()
        ' Only edited rows are written; GetChanges returns Nothing when there are none, and the
        ' save then ends without a message.
        Dim changes As DataTable = DsEvents1.Tables("EventList").GetChanges(DataRowState.Modified)
        If changes Is Nothing Then Exit Sub
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                cn.Open()
                For Each row As DataRow In changes.Rows
                    ' One UPDATE per changed row, all over the one open connection.
                    Dim cmd As New SqlCommand("UPDATE EventList SET EventName = @EventName, EventDate = @EventDate, EventTime = @EventTime, Location = @Location, Descr = @Descr, MaxAttendees = @MaxAttendees, DateChanged = @DateChanged WHERE EventId = @EventId", cn)
                    cmd.Parameters.AddWithValue("@EventName", row("EventName"))
                    cmd.Parameters.AddWithValue("@EventDate", row("EventDate"))
                    cmd.Parameters.AddWithValue("@EventTime", row("EventTime"))
                    cmd.Parameters.AddWithValue("@Location", row("Location"))
                    cmd.Parameters.AddWithValue("@Descr", row("Descr"))
                    cmd.Parameters.AddWithValue("@MaxAttendees", row("MaxAttendees"))
                    cmd.Parameters.AddWithValue("@DateChanged", Date.Now)
                    cmd.Parameters.AddWithValue("@EventId", row("EventId"))
                    cmd.ExecuteNonQuery()
                Next
            End Using
            ' Changes are accepted only after every UPDATE succeeds. If one fails, all rows stay
            ' Modified, and the next save resends those already written as well.
            DsEvents1.Tables("EventList").AcceptChanges()
            MessageBox.Show("Event Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A sign-up double-clicked in the list opens in the sign-up screen (frmEventSignUpMain), which refreshes this
    ''' screen's sign-ups when it closes.
    ''' </summary>
    Private Sub dgEventSignUps_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgEventSignUps.CellDoubleClick
        ' A header click gives row index -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim drv As DataRowView = TryCast(dgEventSignUps.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If drv Is Nothing OrElse IsDBNull(drv("EventSignUpID")) Then Exit Sub
        Dim frm As New frmEventSignUpMain
        frm.EventID = CurrentEventID
        ' The sign-up list's DisplayName refuses nulls; the screen fills it in after the load.
        frm.SQL = "Select *, '' As DisplayName From EventSignUps Where EventSignUpID = " & CInt(drv("EventSignUpID")).ToString
        ShowChildScreen(frm)
    End Sub

    ''' <summary>Adds an item (an event price) to the current event in frmEventsItemInsert.</summary>
    Private Sub cmdAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        If CurrentEventID = 0 Then Exit Sub
        Dim frm As New frmEventsItemInsert
        ' The event ID is written straight into the child screen's field before it is shown.
        frm.txtEventID.Text = CurrentEventID.ToString
        ShowChildScreen(frm)
    End Sub

    ''' <summary>Adds a sponsor to the current event in frmEventSponsorInsert.</summary>
    Private Sub cmdAddSponsor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddSponsor.Click
        If CurrentEventID = 0 Then Exit Sub
        Dim frm As New frmEventSponsorInsert
        frm.txtEventID.Text = CurrentEventID.ToString
        frm.txtEventName.Text = txtEventName.Text
        ShowChildScreen(frm)
    End Sub

    ''' <summary>
    ''' Child screens open as maximised MDI siblings of this one.
    ''' </summary>
    Private Sub ShowChildScreen(ByVal frm As WC_WindowsForm)
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.ShowInSelvaTix()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
