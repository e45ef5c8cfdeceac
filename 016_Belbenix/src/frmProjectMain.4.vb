' Drives a project form's participant notification and task-grid features. Participant strings
' from ListBox1 are parsed into the dgParticipants grid. cmdNotify_Click then reads each row's
' Notify and Include Update Link flags to look up the recipient's email, log a contact for profile
' recipients, and send the message. GetTaskColors must fill lstvColorLegend before task rows are
' added, because GridControl1_AddingDataRow colors each dgTasks row from that legend by position
' and by task type text. Menu handlers act on selected dgTasks rows or toggle participant flags in
' bulk, and every query opens and closes the shared SqlConnection1 around its own reader.
Imports BelreNo
Imports Belbenix.DomainEntities
Imports System.Math
Imports Xceed.Grid
Imports Xceed.Grid.Styles
Imports Xceed.Grid.Collections
Imports System.Data.SqlClient
Imports Xceed.Ftp
Imports Xceed.Utils


Partial Public Class frmProjectMain
    Inherits WC_WindowsForm


#Region "Declarations"

#End Region

#Region "Subs And Functions"


    ''' <summary>
    ''' Rebuilds the participant grid from ListBox1 entries shaped like "Name -- ProfileID n" or
    ''' "Name -- UserNum n". Columns are created only on the first call, and later calls just clear
    ''' and refill the rows. Every new row starts with both Notify and Include Update Link checked.
    ''' </summary>
    Public Sub PopulateDataGridWithParticipantList()
        Try
            Dim str As String
            Dim strOLD As String


            If dgParticipants.Columns.Count = 0 Then
                dgParticipants.Columns.Add(New Xceed.Grid.Column("Name", GetType(String)))
                dgParticipants.Columns.Add(New Xceed.Grid.Column("Notify", GetType(Boolean)))
                dgParticipants.Columns.Add(New Xceed.Grid.Column("Include Update Link", GetType(Boolean)))
                dgParticipants.Columns.Add(New Xceed.Grid.Column("ID", GetType(String)))
                dgParticipants.Columns(0).Width = 250
                dgParticipants.Columns(1).Width = 75
                dgParticipants.Columns(2).Width = 200
                dgParticipants.Columns(3).Width = 200

            End If

            ' Old rows are dropped so repeated calls don't stack copies of the same participants.
            dgParticipants.DataRows.Clear()

            strOLD = ""

            ' Sorting puts identical entries next to each other, so comparing each item with the
            ' previous one (strOLD) is enough to drop duplicates.
            ListBox1.Sorted = True

            For Each str In ListBox1.Items

                If str <> strOLD Then
                    Dim objDataRow As Xceed.Grid.DataRow = dgParticipants.DataRows.AddNew()

                    ' Example "Ann Lee -- ProfileID 12": InStr finds " -- " at position 8, so Left
                    ' takes 7 characters, "Ann Lee". An entry without the separator gives a length
                    ' of -1, which Strings.Left rejects with an exception that lands in the Catch
                    ' below.
                    objDataRow.Cells(0).Value = Strings.Left(str, InStr(str, " -- ") - 1)
                    objDataRow.Cells(1).Value = True
                    objDataRow.Cells(2).Value = True


                    ' Mid starts 4 characters past the separator, skipping " -- ", so the ID cell
                    ' holds "ProfileID 12", the prefix cmdNotify_Click later searches for. If an
                    ' entry holds both markers, the UserNum check below runs last and its text
                    ' wins.
                    If InStr(str, " -- ProfileID ") > 0 Then
                        objDataRow.Cells(3).Value = Mid(str, InStr(str, " -- ProfileID ") + 4)
                    End If


                    If InStr(str, " -- UserNum ") > 0 Then
                        objDataRow.Cells(3).Value = Mid(str, InStr(str, " -- UserNum ") + 4)
                    End If

                    ' Commits the row so its cell values are stored in the grid.
                    objDataRow.EndEdit()

                End If

                strOLD = str
            Next


        Catch objException As Exception
            ' The failure is logged through IG_Error with time, user, database, stack and form
            ' name, then shown with the full base exception text.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = objException.StackTrace
            objError.ErrorMessage = objException.Message
            If objException.InnerException IsNot Nothing Then
                objError.InnerException = objException.InnerException.ToString
            End If

            ' Me is the form that was opened. 
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(objException.GetBaseException.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

#End Region

#Region "Form Fields"


#End Region

    ''' <summary>
    ''' Sends txtMessage to every participant row whose Notify box is checked, after a single Yes/No
    ''' confirmation for the whole batch.
    ''' </summary>
    Private Sub cmdNotify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNotify.Click

        Me.Cursor = Cursors.WaitCursor


        Try


            Dim bolConfirmed As Boolean


            ' DialogResult.ToString gives the enum member name, so only a Yes click yields "Yes".
            bolConfirmed = MessageBox.Show("Are you sure you want to send a notification to all selected participants?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes"

            If bolConfirmed Then

                Dim q As Integer


                For q = 0 To dgParticipants.DataRows.Count - 1
                    If dgParticipants.DataRows(q).Cells("Notify").Value Then

                        Dim strEmailToAddress As String = ""
                        Dim strEmailFromAddress As String = ""
                        Dim strEmailFromPerson As String = ""
                        Dim strPriority As String
                        Dim strMessageType As String
                        Dim strMessageBody As String = txtMessage.Text
                        Dim bolIncludeEmailLink As Boolean = False
                        Dim strEmailLink As String = ""
                        ' Configuration is loaded for each notified row; its WebRoot starts the
                        ' update link built below.
                        Dim objConfiguration As New IG_Configuration
                        objConfiguration.GetConfigData()

                        ' For "UserNum 5", InStr returns 1 and +8 skips "UserNum ", so strUserNum
                        ' is "5". Trim drops any surrounding spaces before it becomes the query
                        ' parameter.
                        If InStr(dgParticipants.DataRows(q).Cells("ID").Value.ToString, "UserNum") > 0 Then
                            Dim strUserNum As String = Mid(dgParticipants.DataRows(q).Cells("ID").Value.ToString, InStr(dgParticipants.DataRows(q).Cells("ID").Value.ToString, "UserNum ") + 8)
                            SqlCommand1.CommandText = "Select Email From Users Where UserNum = @UserNum"
                            SqlCommand1.Parameters.Clear()
                            SqlCommand1.Parameters.AddWithValue("@UserNum", Trim(strUserNum))
                            SqlConnection1.Open()
                            Dim sr1 As SqlDataReader = SqlCommand1.ExecuteReader
                            ' If several rows match, the last Email read is kept. With no match
                            ' the address stays empty and no email goes to this participant.
                            Do While sr1.Read()
                                strEmailToAddress = sr1("Email").ToString
                            Loop
                            sr1.Close()
                            SqlConnection1.Close()
                            SqlCommand1.Parameters.Clear()
                            ' The link is written with # placeholders, then Replace turns every #
                            ' into a double quote (Chr(34)), giving href="...". It targets
                            ' TasksExternal.aspx with the recipient's key and the trimmed project
                            ' ID.
                            strEmailLink = "<A href=#" & objConfiguration.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/TasksExternal.aspx?UserNum=" & Trim(strUserNum) & "&ProjectID=" & Trim(Me.txtProjectID.Text) & "#>Project Update Link</A>"
                            strEmailLink = Replace(strEmailLink, "#", Chr(34))
                        End If

                        If InStr(dgParticipants.DataRows(q).Cells("ID").Value.ToString, "ProfileID") > 0 Then
                            ' For "ProfileID 12", +10 skips "ProfileID " and leaves "12".
                            Dim strProfileID As String = Mid(dgParticipants.DataRows(q).Cells("ID").Value.ToString, InStr(dgParticipants.DataRows(q).Cells("ID").Value.ToString, "ProfileID ") + 10)
                            SqlCommand1.CommandText = "Select Email From Profile Where ProfileID = @ProfileID"
                            SqlCommand1.Parameters.Clear()
                            SqlCommand1.Parameters.AddWithValue("@ProfileID", Trim(strProfileID))
                            SqlConnection1.Open()
                            Dim sr1 As SqlDataReader = SqlCommand1.ExecuteReader
                            Do While sr1.Read()
                                strEmailToAddress = sr1("Email").ToString
                            Loop
                            sr1.Close()
                            SqlConnection1.Close()
                            SqlCommand1.Parameters.Clear()

                            ' Only profile recipients get a contact record, logging message,
                            ' subject and selected contact type against the profile, with the
                            ' looked-up email as TalkedWith. CInt needs strProfileID to be
                            ' numeric.
                            Dim objContact As New IG_Contact
                            objContact.ContactDate = System.DateTime.Now.ToShortDateString
                            objContact.ContactDescription = txtMessage.Text
                            objContact.Contactee = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objContact.ContactType = ddContactType.Text
                            objContact.TalkedWith = strEmailToAddress
                            objContact.ProfileID = CInt(strProfileID)
                            objContact.Subject = txtSubject.Text
                            Call objContact.InsertContact(Nothing, Nothing)
                            objContact = Nothing

                            strEmailLink = "<A href=#" & objConfiguration.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/TasksExternal.aspx?ProfileID=" & Trim(strProfileID) & "&ProjectID=" & Trim(Me.txtProjectID.Text) & "#>Project Update Link</A>"
                            strEmailLink = Replace(strEmailLink, "#", Chr(34))
                        End If


                        strPriority = ddPriority.Text
                        If rdoHTML.Checked Then
                            strMessageType = "HTML"
                        Else
                            strMessageType = "Text"
                        End If
                        ' The link is appended after a blank line only when Include Update Link is
                        ' checked. strMessageBody is declared inside the loop, so each participant
                        ' starts again from txtMessage.Text.
                        If dgParticipants.DataRows(q).Cells(2).Value Then
                            strMessageBody = strMessageBody & vbCrLf & vbCrLf & strEmailLink

                        Else
                            strMessageBody = strMessageBody

                        End If

                        ' Blank addresses are skipped without notice; each send shows its own
                        ' message box, so the user confirms once per recipient.
                        If Trim(strEmailToAddress) <> "" Then
                            Dim objEmail As New IG_Email
                            ' txtFrom supplies both sender arguments and the looked-up address
                            ' fills both recipient arguments.
                            Call objEmail.SendEmail(strEmailToAddress, strEmailToAddress, txtFrom.Text, txtFrom.Text, txtSubject.Text, strMessageBody, False, "", "", "", "")
                            MessageBox.Show(strEmailToAddress & vbCrLf & "Message Sent.")
                        End If
                    End If
                Next q
                MessageBox.Show("Notification Complete", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch objException As Exception

            Throw objException
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs for each row added to dgTasks and colors it from lstvColorLegend, so GetTaskColors must
    ''' have filled the legend first. A row whose TaskType matches a legend label takes that entry's
    ''' swatch colors for the whole row.
    ''' </summary>
    Private Sub GridControl1_AddingDataRow(ByVal sender As Object, ByVal e As Xceed.Grid.AddingDataRowEventArgs) Handles dgTasks.AddingDataRow
        Dim objDataRow As Xceed.Grid.DataRow = e.DataRow
        Dim lstItem As ListViewItem

        For Each lstItem In lstvColorLegend.Items
            If lstItem.SubItems(0).Text = objDataRow.Cells("TaskType").Value.ToString Then
                objDataRow.BackColor = lstItem.SubItems(1).BackColor
                objDataRow.ForeColor = lstItem.SubItems(1).ForeColor
            End If
        Next

        ' Legend index 1 is the "Task Must Be Confirmed" entry and index 0 "Task Overdue", as
        ' GetTaskColors adds them first when Settings returns one row. Unconfirmed must-confirm
        ' tasks get only their Descr cell recolored.
        If CBool(objDataRow.Cells("MustConfirm").Value) And Not CBool(objDataRow.Cells("Confirmed").Value) Then
            objDataRow.Cells("Descr").BackColor = lstvColorLegend.Items(1).SubItems(1).BackColor
            objDataRow.Cells("Descr").ForeColor = lstvColorLegend.Items(1).SubItems(1).ForeColor

        End If

        ' DateDue is compared with tomorrow at midnight, so anything due today or earlier is
        ' flagged. A task due today at 00:00 falls before tomorrow 00:00 and is colored. Closed
        ' tasks never are.
        If CDate(objDataRow.Cells("DateDue").Value) < System.DateTime.Today.AddDays(1) And Not CBool(objDataRow.Cells("Closed").Value) Then
            objDataRow.Cells("DateDue").BackColor = lstvColorLegend.Items(0).SubItems(1).BackColor
            objDataRow.Cells("DateDue").ForeColor = lstvColorLegend.Items(0).SubItems(1).ForeColor
        End If

    End Sub


#Region "DataRowTemplate Events"
    Private Sub dataRowTemplate1_CellValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dataRowTemplate1.CellValueChanged

    End Sub

#End Region


#Region "DataEntry Functions"
    ''' <summary>
    ''' Builds the color legend. For each Settings row it adds two fixed entries (overdue,
    ''' must-confirm) colored from that row's columns, then one entry per TaskType in name order.
    ''' Column 0 holds the label and column 1 a "-" swatch that carries the colors.
    ''' </summary>
    Public Sub GetTaskColors()

        Try
            SqlCommand1.CommandText = "Select * From Settings"
            SqlConnection1.Open()

            Dim sr1 As SqlDataReader = SqlCommand1.ExecuteReader

            Do While sr1.Read()
                Dim lvi As New ListViewItem
                Dim lvi1 As New ListViewItem

                ' Without this, subitems take the item's own style and the per-subitem colors set
                ' below would not show.
                lvi.UseItemStyleForSubItems = False
                lvi1.UseItemStyleForSubItems = False
                Dim lvsi1 As New ListViewItem.ListViewSubItem
                Dim lvsi2 As New ListViewItem.ListViewSubItem
                Dim lvsi3 As New ListViewItem.ListViewSubItem
                Dim lvsi4 As New ListViewItem.ListViewSubItem

                lvi.SubItems.Add(lvsi1)
                lvi.SubItems.Add(lvsi2)
                lvi1.SubItems.Add(lvsi3)
                lvi1.SubItems.Add(lvsi4)

                lvi.SubItems(0).Text = "Task Overdue"
                lvi.SubItems(1).Text = "-"

                ' FromHtml parses values such as "#FF0000" or color names. A value it cannot parse
                ' raises an exception that is passed on to the caller.
                lvi.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(sr1("TaskOverDueFontColor").ToString)
                lvi.SubItems(1).BackColor = System.Drawing.ColorTranslator.FromHtml(sr1("TaskOverDueBackColor").ToString)

                lvi1.SubItems(0).Text = "Task Must Be Confirmed"
                lvi1.SubItems(1).Text = "-"

                lvi1.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(sr1("TaskMustConfirmFontColor").ToString)
                lvi1.SubItems(1).BackColor = System.Drawing.ColorTranslator.FromHtml(sr1("TaskMustConfirmBackColor").ToString)

                lstvColorLegend.Items.Add(lvi)
                lstvColorLegend.Items.Add(lvi1)


            Loop
            sr1.Close()
            SqlConnection1.Close()

            SqlCommand1.CommandText = "Select * From TaskType Order BY TaskType ASC"
            SqlConnection1.Open()
            Dim sr3 As SqlDataReader = SqlCommand1.ExecuteReader

            Do While sr3.Read()

                Dim lvi As New ListViewItem
                lvi.UseItemStyleForSubItems = False
                Dim lvsi1 As New ListViewItem.ListViewSubItem
                Dim lvsi2 As New ListViewItem.ListViewSubItem

                lvi.SubItems.Add(lvsi1)
                lvi.SubItems.Add(lvsi2)

                lvi.SubItems(0).Text = sr3("TaskType").ToString
                lvi.SubItems(1).Text = "-"

                ' "Default" leaves the ListView's own color on the swatch instead of parsing a
                ' value.
                If sr3("FontColor").ToString <> "Default" Then
                    lvi.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(sr3("FontColor").ToString)
                End If
                If sr3("BackColor").ToString <> "Default" Then
                    lvi.SubItems(1).BackColor = System.Drawing.ColorTranslator.FromHtml(sr3("BackColor").ToString)
                End If
                lstvColorLegend.Items.Add(lvi)
                lvi = Nothing
                lvsi1 = Nothing
                lvsi2 = Nothing

            Loop
            sr3.Close()
            SqlConnection1.Close()

        Catch objException As Exception
            Throw objException
        Finally
            ' Closes the shared connection even when a read fails, so later queries can open it
            ' again.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub
#End Region


#Region "Menu Items"
    ''' <summary>
    ''' Opens one frmTasksMain holding every selected task ID, inside the same MDI parent. Nothing
    ''' opens when no data row is selected.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Dim intier As Integer
        Dim frmTasks As frmTasksMain
        Dim intTaskID As Integer

        Me.Cursor = Cursors.WaitCursor

        Try


            If DataGridHasSelectedRows() = False Then

                Me.Cursor = Cursors.Default

                Exit Sub

            End If


            frmTasks = New frmTasksMain

            For intier = 0 To dgTasks.DataRows.Count - 1

                If dgTasks.DataRows(intier).IsSelected = True Then
                    intTaskID = dgTasks.DataRows(intier).Cells("TaskId").Value
                    frmTasks.AddTaskID(intTaskID)
                End If

            Next

            frmTasks.MdiParent = Me.MdiParent
            frmTasks.WindowState = FormWindowState.Maximized
            frmTasks.ShowInSelvaTix()

        Catch objException As Exception
            Throw objException
        End Try

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Opens a project form for the selected tasks. The last selected row with a nonzero ProjectID
    ''' wins: if selected rows carry 4 then 9, project 9 is shown.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim int_Cntr As Integer
        Dim intProjectID As Integer
        Dim frmProjects As frmProjectMain

        Me.Cursor = Cursors.WaitCursor

        Try

            If DataGridHasSelectedRows() = False Then

                Me.Cursor = Cursors.Default

                Exit Sub

            End If


            int_Cntr = 0
            intProjectID = 0

            Do While int_Cntr <= dgTasks.DataRows.Count - 1

                If dgTasks.DataRows(int_Cntr).IsSelected = True Then
                    ' A DBNull cell converts to an empty string, so both empty and "0" mean the
                    ' task has no project.
                    If dgTasks.DataRows(int_Cntr).Cells("ProjectID").Value.ToString <> "" And dgTasks.DataRows(int_Cntr).Cells("ProjectID").Value.ToString <> "0" Then
                        intProjectID = dgTasks.DataRows(int_Cntr).Cells("ProjectID").Value

                    End If
                End If
                int_Cntr = int_Cntr + 1
            Loop

            If intProjectID <> 0 Then
                frmProjects = New frmProjectMain
                ' The query is handed to the new form through its txtSQLText box. intProjectID is
                ' an Integer, so only digits reach the SQL text.
                frmProjects.txtSQLText.Text = "Select * From Project Where ProjectID = " & intProjectID.ToString
                frmProjects.MdiParent = Me.MdiParent
                frmProjects.WindowState = FormWindowState.Maximized
                frmProjects.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no Project associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch objException As Exception
            Throw objException
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Works like MenuItem2_Click but for ProfileID: the last selected row with a nonzero ProfileID
    ''' decides which profile form opens.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim int_Cntr As Integer
        Dim intProfileID As Integer
        Dim frmProfiles As frmProfilesMain

        Me.Cursor = Cursors.WaitCursor


        Try

            If DataGridHasSelectedRows() = False Then

                Me.Cursor = Cursors.Default

                Exit Sub

            End If

            int_Cntr = 0
            intProfileID = 0

            Do While int_Cntr <= dgTasks.DataRows.Count - 1

                If dgTasks.DataRows(int_Cntr).IsSelected = True Then
                    If dgTasks.DataRows(int_Cntr).Cells("ProfileID").Value.ToString <> "" And dgTasks.DataRows(int_Cntr).Cells("ProfileID").Value.ToString <> "0" Then
                        intProfileID = dgTasks.DataRows(int_Cntr).Cells("ProfileID").Value

                    End If
                End If
                int_Cntr = int_Cntr + 1
            Loop

            If intProfileID <> 0 Then
                frmProfiles = New frmProfilesMain
                frmProfiles.txtSQLText.Text = "Select * From Profile Where ProfileID = " & intProfileID.ToString
                frmProfiles.MdiParent = Me.MdiParent
                frmProfiles.WindowState = FormWindowState.Maximized
                frmProfiles.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no Profile associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch objException As Exception
            Throw objException
        End Try

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Counts only Xceed DataRow instances in SelectedRows, so selected rows of other row types
    ''' don't make this return True.
    ''' </summary>
    Public Function DataGridHasSelectedRows() As Boolean

        Try
            Dim row As Xceed.Grid.Row
            Dim intSelectedRows As Integer

            intSelectedRows = 0

            For Each row In dgTasks.SelectedRows
                If TypeOf row Is Xceed.Grid.DataRow Then
                    intSelectedRows = intSelectedRows + 1
                End If
            Next


            If intSelectedRows > 0 Then
                Return True
            Else
                Return False

            End If


        Catch objException As Exception
            Throw objException
        End Try

    End Function

    ''' <summary>
    ''' With False, returns the TaskId of every row in the Tasks table of DsProjectTasks1, whatever
    ''' the grid shows. With True, returns only the TaskIds of selected grid rows, in grid order.
    ''' IDs come back as strings.
    ''' </summary>
    Public Function GetTaskIDs(ByVal bolDataGridHasSelectedRows As Boolean) As ArrayList
        Dim arrlTaskIDs As ArrayList

        Try
            arrlTaskIDs = New ArrayList()

            If bolDataGridHasSelectedRows = False Then


                Dim row As System.Data.DataRow

                For Each row In Me.DsProjectTasks1.Tables("Tasks").Rows
                    arrlTaskIDs.Add(row("TaskId").ToString)
                Next


            Else

                For Each row As Xceed.Grid.DataRow In dgTasks.DataRows
                    If DirectCast(row, Xceed.Grid.Row).IsSelected Then
                        arrlTaskIDs.Add(row.Cells("TaskId").Value.ToString())
                    End If
                Next row

            End If


            Return arrlTaskIDs


        Catch objException As Exception
            Throw objException
        End Try
    End Function

    ''' <summary>
    ''' Fills ddContactType in name order and selects the first entry, which supplies ContactType
    ''' for contacts logged in cmdNotify_Click. Items are appended without clearing, so each call
    ''' adds the list again.
    ''' </summary>
    Private Sub GetContactTypes()

        Try
            SqlCommand1.CommandText = "Select ContactType From ContactType Order By ContactType ASC"
            SqlConnection1.Open()

            Dim sr1 As SqlDataReader = SqlCommand1.ExecuteReader

            Do While sr1.Read()
                ddContactType.Items.Add(sr1("ContactType").ToString)
            Loop
            sr1.Close()
            SqlConnection1.Close()
            If ddContactType.Items.Count > 0 Then
                ddContactType.SelectedIndex = 0
            End If

        Catch objException As Exception
            Throw objException
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Checks Notify (column 1) on every participant row.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        Dim q As Integer

        For q = 0 To dgParticipants.DataRows.Count - 1
            dgParticipants.DataRows(q).Cells(1).Value = True
        Next q
    End Sub


    ''' <summary>
    ''' Clears Notify (column 1) on every participant row.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem5.Click
        Dim q As Integer

        For q = 0 To dgParticipants.DataRows.Count - 1
            dgParticipants.DataRows(q).Cells(1).Value = False
        Next q
    End Sub

    ''' <summary>
    ''' Wired to MenuItem7; checks Include Update Link (column 2) on every participant row.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem7.Click
        Dim q As Integer

        For q = 0 To dgParticipants.DataRows.Count - 1
            dgParticipants.DataRows(q).Cells(2).Value = True
        Next q
    End Sub

    ''' <summary>
    ''' Clears Include Update Link (column 2) on every participant row.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem8.Click
        Dim q As Integer

        For q = 0 To dgParticipants.DataRows.Count - 1
            dgParticipants.DataRows(q).Cells(2).Value = False
        Next q
    End Sub


    ''' <summary>
    ''' Opens a modal time-entry dialog in Insert mode for each selected task in turn. The next
    ''' dialog appears only after the previous one closes.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem10.Click

        Try

            For Each row As Xceed.Grid.DataRow In dgTasks.DataRows

                If DirectCast(row, Xceed.Grid.Row).IsSelected Then
                    Dim frmHours As New frmTaskUserTime
                    frmHours.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                    frmHours.TaskID = row.Cells("TaskId").Value


                    If frmHours.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        MessageBox.Show("Task Hours Added.")
                    End If

                End If
            Next

        Catch objException As Exception


            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = objException.StackTrace
            objError.ErrorMessage = objException.Message
            If objException.InnerException IsNot Nothing Then
                objError.InnerException = objException.InnerException.ToString
            End If

            ' Me is the form that was opened. 
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(objException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the project's child records under a wait cursor. A failure is logged and shown here
    ''' rather than passed on, so the cursor reset below is still reached.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem12.Click


        Me.Cursor = Cursors.WaitCursor


        Try

            GetProjectChildRecords()

        Catch objException As Exception


            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = objException.StackTrace
            objError.ErrorMessage = objException.Message
            If objException.InnerException IsNot Nothing Then
                objError.InnerException = objException.InnerException.ToString
            End If

            ' Me is the form that was opened. 
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(objException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default


    End Sub

End Class
