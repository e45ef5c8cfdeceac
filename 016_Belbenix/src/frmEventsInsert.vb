' Creates one EventList row from the entered fields and opens it in the events screen. The INSERT
' and a SELECT of SCOPE_IDENTITY run as one batch, so the new EventID comes back from the same
' command. That ID is passed to frmEventsMain before it is shown, because its Load reads the added
' IDs. This form closes only after the insert and the hand-off succeed.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>Creates an event (EventList) and opens it in the events screen (frmEventsMain) to be completed.</summary>
Public Class frmEventsInsert
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A name of only spaces counts as empty, and nothing is inserted.
        If txtEventName.Text.Trim = "" Then
            MessageBox.Show("Please enter the event's name.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Dim iEventID As Integer
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Dim cmd As New SqlCommand("INSERT INTO EventList(EventName, EventDate, EventTime, Location, Descr, MaxAttendees, DateCreated, DateChanged) VALUES(@EventName, @EventDate, @EventTime, @Location, @Descr, @MaxAttendees, @DateCreated, @DateChanged); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
                cmd.Parameters.AddWithValue("@EventName", txtEventName.Text.Trim)
                ' Only the date part of the picker is stored; the time goes in EventTime as typed
                ' text.
                cmd.Parameters.AddWithValue("@EventDate", dteEventDate.Value.Date)
                cmd.Parameters.AddWithValue("@EventTime", txtEventTime.Text.Trim)
                cmd.Parameters.AddWithValue("@Location", txtLocation.Text.Trim)
                cmd.Parameters.AddWithValue("@Descr", txtDescr.Text)
                ' Val reads the leading number and CInt rounds it, so "12 seats" gives 12, "7.6"
                ' gives 8 and an empty box gives 0.
                cmd.Parameters.AddWithValue("@MaxAttendees", CInt(Val(txtMaxAttendees.Text)))
                cmd.Parameters.AddWithValue("@DateCreated", Date.Now)
                cmd.Parameters.AddWithValue("@DateChanged", Date.Now)
                cn.Open()
                iEventID = CInt(cmd.ExecuteScalar)
            End Using
            Dim frmEvents As New frmEventsMain
            frmEvents.MdiParent = Me.MdiParent
            frmEvents.WindowState = FormWindowState.Maximized
            ' The ID must be added before the screen is shown: its Load calls GetEvents, which,
            ' with no SELECT set, loads exactly the added IDs.
            frmEvents.AddEventID(iEventID)
            frmEvents.ShowInSelvaTix()
            ' On any error the catch below keeps this form open with its entries, so the user can
            ' retry.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
