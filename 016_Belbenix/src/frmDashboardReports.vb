''' <summary>
''' A Windows form for editing each user's dashboard report tabs, which are stored in the
''' DashboardReports table. On load it fills the user list with every active user, or with only one
''' user when UserNum was set beforehand. It then selects the first user and loads that user's
''' reports, showing the first report in the edit fields, or blank fields for a new record when the
''' user has none. Changing the user or the grid row reloads or re-shows the data, while Save and
''' Delete go through IG_DashboardReports and then reload the list; an ID of "0" in txtReportID
''' marks an unsaved new record. Closing the form asks any open frmStartUp form to rebuild its
''' dashboard.
''' </summary>
Public Class frmDashboardReports
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Stays False until GetSetUp has filled the users, so the user list's change event during that
    ''' fill and the first selection does not load reports early or a second time.
    ''' </summary>
    Private mbol_LoadFinished As Boolean = False
    ''' <summary>
    ''' Zero means all active users are listed; any other value limits the list to that user, and it
    ''' only takes effect if set before the form loads.
    ''' </summary>
    Private mint_UserNum As Integer = 0

    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal value As Integer)
            mint_UserNum = value
        End Set
    End Property

    Private Sub frmDashboardReports_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        GetSetUp()

    End Sub

    Private Sub frmDashboardReports_Close(sender As System.Object, e As System.EventArgs) Handles Me.Closed

        Dim objForm As Form

        ' Looks for the start-up form by name; when it is open it rebuilds its dashboard tabs from
        ' what was saved here, and when it isn't, closing does nothing more.
        For Each objForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()

            If objForm.Name = "frmStartUp" Then
                CType(objForm, frmStartUp).AddReportsToUsersDashBoard()
            End If
        Next

        MyBase.Dispose()

    End Sub


    Private Sub GetSetUp()
        Try
            Dim FS As New FormSetUp

            FS.ApplyDefaults(Me)

            ' GetUsers already loads the reports for the first user, and the flag is raised only
            ' afterwards so the events raised during that fill stay ignored.
            GetUsers()
            mbol_LoadFinished = True

        Catch ex As System.Exception

            Throw ex

        End Try

    End Sub

    Private Sub GetUsers()

        Try

            DsUsers1.Clear()
            Dim connectionString As String = daUsers.SelectCommand.Connection.ConnectionString

            'set up the SQLstatement 
            daUsers.SelectCommand.Parameters.Clear()
            ' With UserNum at zero no parameter is added; otherwise @UserNum narrows the list to
            ' one row, which is still filtered by Inactive = 0.
            If mint_UserNum = 0 Then
                daUsers.SelectCommand.CommandText = "Select Username, Usernum from Users Where Inactive = 0 Order By Username ASC"
            Else
                daUsers.SelectCommand.CommandText = "Select Username, Usernum from Users Where Inactive = 0 AND UserNum = @UserNum Order By Username ASC"
                daUsers.SelectCommand.Parameters.AddWithValue("@UserNum", mint_UserNum)
            End If

            daUsers.Fill(DsUsers1.Tables(0))

            ' When no active user matches, for example if UserNum names an inactive user, no user
            ' is selected and the report fields are left as they were.
            If DsUsers1.Tables(0).Rows.Count > 0 Then

                'Set the initial user to the first user returned
                ddUser.SelectedValue = CInt(DsUsers1.Tables(0).Rows(0)("UserNum"))

                'Populate the Dash board Reports for the initial selected User.
                GetDashboardReports()

            End If
        Catch ex As System.Exception

            Throw (ex)

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub GetDashboardReports()

        Try

            DsDashboardReports1.Clear()

            'set up the SQLstatement
            daDashboardReports.SelectCommand.CommandText = "Select * From DashboardReports Where UserNum = @UserNum Order By TabPosition"
            daDashboardReports.SelectCommand.Parameters.Clear()
            ' The selected user number is passed as text, so reports always follow whatever the
            ' user list currently shows.
            daDashboardReports.SelectCommand.Parameters.AddWithValue("@UserNum", ddUser.SelectedValue.ToString)

            'Fill the dashboard reports table
            daDashboardReports.Fill(DsDashboardReports1)

            ' Rows arrive ordered by TabPosition, so the lowest tab position is shown first.
            If DsDashboardReports1.Tables(0).Rows.Count > 0 Then

                GetCurrentRecord(CInt(DsDashboardReports1.Tables(0).Rows(0)("ID")))

            Else

                'No reports exist. setup a new one
                GetNewRecord()

            End If

        Catch ex As System.Exception


            Throw (ex)

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub ddUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddUser.SelectedIndexChanged

        ' Skips the reload while the form is still loading and GetUsers is changing the selection
        ' itself.
        If mbol_LoadFinished Then
            GetDashboardReports()
        End If

    End Sub

    Private Sub dgDashboardReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgDashboardReports.SelectedRowsChanged

        Try

            Dim row As Xceed.Grid.DataRow
            ' Shows only the first selected row in grid order, even when more than one row is
            ' selected.
            For Each row In dgDashboardReports.DataRows
                If row.IsSelected Then

                    GetCurrentRecord(CInt(row.Cells("ID").Value))

                    Exit For

                End If
            Next

        Catch ex As System.Exception

            Throw (ex)

        End Try

    End Sub

    Private Sub GetCurrentRecord(ID As Integer)

        Try

            ' Rows.Find looks the ID up by the table's primary key and gives Nothing when no row
            ' matches, which makes the reads below fail.
            Dim rowDashboardReports As DataRow = DsDashboardReports1.Tables(0).Rows.Find(ID)

            txtReportID.Text = ID.ToString
            txtTabName.Text = rowDashboardReports("TabName").ToString
            txtTabPosition.Text = rowDashboardReports("TabPosition").ToString
            txtReportPath.Text = rowDashboardReports("ReportPath").ToString
            ' These three flags come back from the 1 or 0 values that cmdSave writes.
            chkWebPage.Checked = CBool(rowDashboardReports("IsWebPage"))
            chkOpenInBrowser.Checked = CBool(rowDashboardReports("OpenInBrowser"))
            chkPassUsernumber.Checked = CBool(rowDashboardReports("PassUserNum"))

        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    Private Sub GetNewRecord()

        Try

            txtReportID.Text = "0"
            txtTabName.Text = ""
            ' The next free tab goes after the user's highest one: if the highest TabPosition is
            ' 3, the new record proposes 4.
            txtTabPosition.Text = (1 + GetMaxTabPositionRecord(CInt(ddUser.SelectedValue))).ToString
            txtReportPath.Text = ""
            chkWebPage.Checked = False
            chkOpenInBrowser.Checked = False
            chkPassUsernumber.Checked = False

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    Private Function GetMaxTabPositionRecord(UserNum As Integer) As Integer

        Try

            Dim iRet As Integer = 0
            Dim IGDashboardReports As New IG_DashboardReports

            iRet = IGDashboardReports.GetMaxTabPositionRecord(UserNum)

            Return iRet

        Catch ex As System.Exception

            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try

            Dim IGDashboardReports As New IG_DashboardReports

            IGDashboardReports.ReportPath = txtReportPath.Text.Trim
            IGDashboardReports.TabName = txtTabName.Text.Trim
            ' CInt throws on empty or non-numeric text, and that exception is rethrown before
            ' anything is saved.
            IGDashboardReports.TabPosition = CInt(txtTabPosition.Text)
            IGDashboardReports.UserNum = CInt(ddUser.SelectedValue)

            ' The check boxes are stored as 1 or 0 rather than as booleans.
            If chkWebPage.Checked = True Then
                IGDashboardReports.IsWebPage = 1
            Else
                IGDashboardReports.IsWebPage = 0
            End If

            If chkOpenInBrowser.Checked = True Then
                IGDashboardReports.OpenInBrowser = 1
            Else
                IGDashboardReports.OpenInBrowser = 0
            End If

            If chkPassUsernumber.Checked = True Then
                IGDashboardReports.PassUserNum = 1
            Else
                IGDashboardReports.PassUserNum = 0
            End If

            ' "0" is only written by GetNewRecord, so it separates an insert from an update of an
            ' existing ID.
            If txtReportID.Text = "0" Then

                'New Record
                IGDashboardReports.InsertDashboardReports()

            Else

                'Update Record
                IGDashboardReports.ID = CInt(txtReportID.Text)

                IGDashboardReports.UpdateDashboardReports()
            End If

            MessageBox.Show("Dashboard Report Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloading shows the first report again, not necessarily the one just saved.
            GetDashboardReports()

        Catch ex As System.Exception

            Throw (ex)

        End Try

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        GetNewRecord()

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Try

            Dim IGDashboardReports As New IG_DashboardReports

            ' The ID comes from the edit field, so whichever record is on screen is the one
            ' removed.
            IGDashboardReports.ID = CInt(txtReportID.Text)

            IGDashboardReports.DeleteDashboardReports()

            MessageBox.Show("Dashboard Report Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' After the delete the form shows the user's first remaining report, or a blank new
            ' record if none are left.
            GetDashboardReports()

        Catch ex As System.Exception

            Throw (ex)

        End Try


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' FileOk is raised only when the user accepts a file, so cancelling the dialog leaves the
        ' path unchanged.
        Me.txtReportPath.Text = Me.OpenFileDialog1.FileName
    End Sub

    Private Sub cmdLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookUp.Click
        Me.OpenFileDialog1.Filter = "Report files (*.rpt)|*.rpt|All files (*.*)|*.*"
        Me.OpenFileDialog1.Multiselect = False
        ' Browsing starts in Reports\Custom under the application's start-up folder.
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath.ToString & "\Reports\Custom"
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub chkWebPage_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebPage.CheckedChanged
        ' The browser and user-number options belong to web pages only, so they are cleared when
        ' web page is unchecked and their group stays disabled until it is checked again.
        If chkWebPage.Checked = False Then
            Me.chkOpenInBrowser.Checked = False
            Me.chkPassUsernumber.Checked = False
        End If
        Me.grpWebPageReportOptions.Enabled = Me.chkWebPage.Checked
    End Sub
End Class
