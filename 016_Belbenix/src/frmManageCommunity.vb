' Lets a user compare community user accounts with profile records side by side in one grid, and
' act on the selected rows. A refresh action or the profiles browser fills one of two ID lists.
' GetData then runs one query: mode 1 starts from the profile IDs and mode 2 starts from the
' community user IDs, and it binds the result to dgData. The menu handlers read the ProfileID and
' CommunityID cells of the selected rows and call WC_Community, IG_Profile or frmProfilesInsert.
' They then call GetData again with the stored list, so mode 2 redraws depend on
' mary_CurrentCommunityIDs still holding the last refresh's IDs.
Imports BelreNo

Public Class frmManageCommunity
    Inherits Belbenix.WC_WindowsForm
    ''' <summary>
    ''' Profile IDs last chosen in the profiles browser; MenuItem1_Click reloads mode 1 from this
    ''' list after adding profiles. It is replaced by the browser's own list, not refilled in place.
    ''' </summary>
    Dim mary_CurrentProfileIDs As New ArrayList
    ''' <summary>
    ''' Community user IDs (Community_UserMaster.ProfileID) loaded by the last refresh, held as
    ''' Int64 values; every mode 2 reload after an edit, delete or insert reuses this list.
    ''' </summary>
    Dim mary_CurrentCommunityIDs As New ArrayList
#Region "Menus"
    ''' <summary>
    ''' Setup order matters: the search fields must be bound before the Search action reads
    ''' ddSearchField.SelectedItem as a DataRowView, and setting ddActions to 0 lets its change
    ''' handler disable the search panel when the index changes.
    ''' </summary>
    Private Sub frmSocialNetworkPopulate_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Apply Grid Context Menu
        Me.dgData.ContextMenu = Me.ContextMenu1

        Dim lobj_FX As FormSetUp = New FormSetUp
        lobj_FX.ApplyDefaults(Me)
        GetSearchFields()
        Me.ddActions.SelectedIndex = 0
        Me.ddOperator.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads the SQL Server catalog tables for every column of the table or view named
    ''' Community_UserProfile, sorted by name, and binds the list to the search field dropdown. The
    ''' ColumnType value of each row is later parsed into an SqlDbType to decide how the search
    ''' keyword is wrapped.
    ''' </summary>
    Private Sub GetSearchFields()

        Try
            ' The xtype filter 'U','V' limits the object lookup to user tables and views, so the
            ' name matches either kind of object.
            Dim sql As String = "SELECT syscolumns.name as ColumnName, systypes.name as ColumnType from sysobjects inner join syscolumns on sysobjects.id = syscolumns.id inner join systypes on syscolumns.xtype = systypes.xtype " + _
                      " WHERE sysobjects.xtype in ('U', 'V') " + _
                      " AND sysobjects.name ='Community_UserProfile' Order By syscolumns.name ASC"
            Dim idg As IG_Data = New IG_Data("")
            Dim objDT As New DataTable
            ' Fill opens and closes the connection itself, so the adapter's connection is not left
            ' open before idg is disposed.
            idg.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(objDT)
            idg.Dispose()
            Me.ddSearchField.DataSource = objDT
            Me.ddSearchField.DisplayMember = "ColumnName"
            Me.ddSearchField.ValueMember = "ColumnName"
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Builds and runs the grid query. Source 1 treats IDArrayList as profile IDs and starts from
    ''' Profile_View; Source 2 treats it as community user IDs and starts from Community_UserMaster.
    ''' Left outer joins keep every row of the starting side even with no match on the other side,
    ''' and ISNULL turns the missing columns into blanks. An empty list runs no query and leaves the
    ''' grid empty.
    ''' </summary>
    Private Sub GetData(ByVal Source As Integer, ByVal IDArrayList As ArrayList)

        Try

            ' Clearing first means an empty ID list or an empty result shows a blank grid instead
            ' of the previous data.
            Me.dgData.DataSource = Nothing

            If IDArrayList.Count > 0 Then


                ' The XML literal only serves as a multi-line string; .Value returns the embedded
                ' text. The [[ProfileRelatedCompany]] placeholder is replaced below because its
                ' subquery must reference the profile ID column of whichever side drives the
                ' query.
                Dim xml As XElement = _
                    <xml>
                        <%= _
                        "
Select 
ISNULL(Profile_ReportName, '') as [Profile Name]
, ISNULL(Community_UserProfile.Username, '') as [Community Name]
, ISNULL(Profile_ProfileID, '') as ProfileID
, [[ProfileRelatedCompany]] AS [Profile Related Company]
, ISNULL(Community_UserProfile.Companyname, '') as [Community Related Company]
, ISNULL(Profile_Email, '') as [Profile Email]
, ISNULL(Community_UserMaster.EmailID, '') as [Community Email-Login]
, ISNULL(Profile_Password, '') as [Members Only Password]
, ISNULL(Community_UserMaster.Password, '') as [Community Password]
, ISNULL(Community_UserProfile.IsStatus, '') as [Approved]
, ISNULL(Community_UserMaster.ProfileID, '') as [CommunityID]
, ISNULL(Profile_State, '') as [Profile State]
, ISNULL(Community_StateMaster.StateCode, '') as [Community State]
, ISNULL(Profile_Country, '') as [Profile Country]
, ISNULL(Community_CountryMaster.CountryCode, '') as [Community Country]
, ISNULL(Profile_Zip, '') as [Profile Postal Code]
, ISNULL(Community_UserProfile.ZipCode, '') as [Community Postal Code]



                " %></xml>

                Dim XMLString As String = xml.Value
                Select Case Source
                    Case 1
                        ' Mode 1 keys the related-company subquery on Profile_ProfileID. It takes
                        ' the report name of a related profile that is an organisation (OrgInd =
                        ' 1) linked through a primary relation type, and gives '' when none
                        ' exists.
                        XMLString = XMLString.Replace("[[ProfileRelatedCompany]]", "ISNULL((Select top 1 Profile2.Reportname From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile_ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '')")
                        ' The ID list becomes the IN list through IG_ArrayListHelper. Rows come
                        ' back ordered by Profile_ASF, so profile-less community rows sort
                        ' together.
                        XMLString = XMLString & " From Profile_View " & _
                            "Left outer Join Community_UserMaster on Profile_View.Profile_ProfileID = Community_UserMaster.WC_ProfileID " & _
                            "Left outer Join Community_UserProfile on Community_UserProfile.UserID = Community_UserMaster.ProfileID " & _
                            "Left Outer Join Community_StateMaster on Community_UserProfile.StateID = Community_StateMaster.StateID " & _
                            "Left Outer Join Community_CountryMaster on Community_UserProfile.CountryID = Community_CountryMaster.CountryID " & _
                            "Where Profile_ProfileID in (" + IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(IDArrayList, True) + ") Order by Profile_ASF"
                    Case 2
                        ' Mode 2 keys the same subquery on Community_UserMaster.WC_ProfileID,
                        ' because the driving community row may have no joined profile.
                        XMLString = XMLString.Replace("[[ProfileRelatedCompany]]", "ISNULL((Select top 1 Profile2.Reportname From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Community_UserMaster.WC_ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '')")
                        ' In the community tables, Community_UserMaster.ProfileID is the community
                        ' user's own ID (shown as [CommunityID]), and WC_ProfileID links it to
                        ' Profile_View. Community_UserProfile joins on UserID = that community ID.
                        XMLString = XMLString & " From Community_UserMaster " & _
                            "Left outer Join Profile_View on Community_UserMaster.WC_ProfileID = Profile_View.Profile_ProfileID  " & _
                            "Left outer Join Community_UserProfile on Community_UserProfile.UserID = Community_UserMaster.ProfileID  " & _
                            "Left Outer Join Community_StateMaster on Community_UserProfile.StateID = Community_StateMaster.StateID " & _
                            "Left Outer Join Community_CountryMaster on Community_UserProfile.CountryID = Community_CountryMaster.CountryID " & _
                            "Where Community_UserMaster.ProfileID in (" + IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(IDArrayList, True) + ") Order by Profile_ASF"
                End Select
                Dim SQL As String = XMLString
                Dim dt As New DataTable
                Dim idg1 As IG_Data = New IG_Data("")
                idg1.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

                ' With no rows the grid stays cleared and the two manage menus keep their previous
                ' enabled state.
                If dt.Rows.Count > 0 Then
                    Me.dgData.DataSource = dt
                    Me.dgData.DataMember = dt.TableName
                    For Each col As Xceed.Grid.Column In Me.dgData.Columns
                        col.Width = 200
                    Next
                    ' For integer ID columns, the ISNULL default of '' comes back as 0. A
                    ' community user whose WC_ProfileID matches no profile therefore shows
                    ' ProfileID 0, and those rows get the Info system colour as their background.
                    For Each row As Xceed.Grid.DataRow In Me.dgData.DataRows
                        If CInt(row.Cells("ProfileID").Value) = 0 Then
                            row.BackColor = SystemColors.Info
                        End If
                    Next
                    ' The menus are toggled by mode: mode 1 (profiles) disables
                    ' mnuManageCommunityUsers and enables mnuManageProfiles, and mode 2 does the
                    ' reverse.
                    Select Case Source
                        Case 1
                            Me.mnuManageCommunityUsers.Enabled = False
                            Me.mnuManageProfiles.Enabled = True
                        Case 2
                            Me.mnuManageCommunityUsers.Enabled = True
                            Me.mnuManageProfiles.Enabled = False

                    End Select


                End If


            End If

            ' This runs on every call, including when nothing was loaded, so the email and URL
            ' hyperlink handling always matches the current grid contents.
            Dim igx As New IG_DataGridUtilities
            igx.AddEmailAndURLHyperlinks(dgData, Me)


        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' After confirmation, adds to the community each selected row that has a profile but no
    ''' community account. For example, (ProfileID 15, CommunityID 0) is added, (15, 7) is skipped
    ''' because it is already a member, and (0, 7) is skipped because it has no profile. The grid
    ''' then reloads in mode 1 so the new CommunityIDs show. The success message appears whether or
    ''' not any row qualified.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dr As System.Windows.Forms.DialogResult


            dr = MessageBox.Show("Are you sure you want to add the selected profiles to the community?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dr = System.Windows.Forms.DialogResult.Yes Then

                Dim comm As New WC_Community

                For Each row As Xceed.Grid.DataRow In dgData.DataRows
                    If row.IsSelected = True Then

                        Dim ProfileID As Integer = CInt(row.Cells("ProfileID").Value)
                        Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)

                        If ProfileID <> 0 And CommunityID = 0 Then
                            comm.AddProfileToCommunity(ProfileID)

                        End If

                    End If

                Next

                ' The reload uses the stored profile list, not the grid rows, so unselected rows
                ' from the same selection are shown again too.
                GetData(1, mary_CurrentProfileIDs)

                MessageBox.Show("Profiles added to the community.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            ' Failures are recorded through IG_Error with the time, user, database, stack trace,
            ' message, inner exception and form name, then shown to the user; the other handlers
            ' use the same pattern.
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The cursor reset sits after the Try block, so it runs after both success and a handled
        ' error.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the profiles browser as a lookup dialog, makes its chosen IDs the current profile set
    ''' and shows them in mode 1. If nothing is chosen, GetData gets an empty list and clears the
    ''' grid. This mirrors action 3 of cmdRefresh_Click.
    ''' </summary>
    Private Sub mnuSelectProfilesToManage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            mary_CurrentProfileIDs.Clear()
            Dim f As New frmProfilesBrowser

            f.IsLookUpForm = True
            f.ShowDialog()
            mary_CurrentProfileIDs = f.ReturnProfileIDs
            GetData(1, mary_CurrentProfileIDs)


        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens every selected row that has a positive ProfileID on the main profile form through
    ''' IG_Profile. Rows for community users with no profile (ProfileID 0) are skipped. Unlike the
    ''' other handlers, several rows can be opened in one pass.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click, MenuItem11.Click
        Me.Cursor = Cursors.WaitCursor

        Dim objProfile As New IG_Profile

        For Each row As Xceed.Grid.DataRow In dgData.DataRows
            If row.IsSelected = True Then
                Dim intProfileID As Integer = CInt(row.Cells("ProfileID").Value)
                If intProfileID > 0 Then objProfile.AddProfileToProfileMainForm(intProfileID, True, -1)
            End If
        Next

        objProfile = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Links a community user to an existing profile. The browser opens prefilled with the first
    ''' selected row's Community Name, and the first profile ID it returns is assigned to the first
    ''' selected row's community ID. The grid then reloads in mode 2.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim f As New frmProfilesBrowser

            f.IsLookUpForm = True
            ' The inner Try ignores any failure reading the first selected row, such as an empty
            ' selection, so the browser still opens with a blank search box.
            If Not dgData.SelectedRows Is Nothing Then
                Try
                    f.txtSearch.Text = DirectCast(Me.dgData.SelectedRows(0), Xceed.Grid.DataRow).Cells.Item("Community Name").Value.ToString
                Catch ex As Exception

                End Try
            End If
            f.ShowDialog()
            Dim arr As ArrayList = f.ReturnProfileIDs


            ' If the browser returns no IDs, nothing is assigned and the grid is left as it is.
            If arr.Count > 0 Then


                For Each row As Xceed.Grid.DataRow In dgData.DataRows
                    If row.IsSelected = True Then


                        Dim comm As New WC_Community

                        ' Only the first returned ID is used, even if several profiles were
                        ' picked; the Object element converts implicitly to Integer.
                        Dim ProfileID As Integer = arr(0)
                        Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)

                        If CommunityID > 0 Then
                            comm.AssignCommunityUserProfileID(CommunityID, ProfileID)
                            MessageBox.Show("ProfileID assigned.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            GetData(2, mary_CurrentCommunityIDs)
                        Else
                            MessageBox.Show("This record is not already a member of the community.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        ' Exit For sits outside the CommunityID test, so only the first selected
                        ' row in grid order is handled, whether or not it qualifies.
                        Exit For
                    End If

                Next

            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the profile link from the first selected row. Both IDs must be positive: (ProfileID
    ''' 15, CommunityID 7) is unassigned and the grid reloads in mode 2, while (0, 7) only gets the
    ''' informational message.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            For Each row As Xceed.Grid.DataRow In dgData.DataRows
                If row.IsSelected = True Then


                    Dim comm As New WC_Community

                    Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)

                    Dim ProfileID As Integer = CInt(row.Cells("ProfileID").Value)

                    If CommunityID > 0 And ProfileID > 0 Then
                        comm.UnssignCommunityUserProfileID(CommunityID, ProfileID)
                        MessageBox.Show("ProfileID unassigned.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GetData(2, mary_CurrentCommunityIDs)
                    Else
                        MessageBox.Show("This record is not already a member of the community.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    ' As in MenuItem9_Click, the first selected row ends the loop whatever the
                    ' outcome.
                    Exit For
                End If

            Next

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a new individual profile from the first selected row that is a community user without
    ''' a profile (ProfileID 0, CommunityID &gt; 0). It is flagged to create an organisation-related
    ''' profile named after the Community Related Company. Name parts come from parsing Community
    ''' Name; email and postal code come from the community columns. Here Exit For sits inside the
    ''' qualifying test, so non-qualifying selected rows are passed over.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' One parser and one zip lookup object serve the whole loop; ParseFullName fills the
            ' FName, LName, Prefix, MI, Suffix, ASF and ReportName properties read below.
            Dim objNameParser As New IG_NameParser
            Dim obj_ZipCode As New IG_ZipCode


            For Each row As Xceed.Grid.DataRow In dgData.DataRows
                If row.IsSelected = True Then

                    Dim ProfileID As Integer = CInt(row.Cells("ProfileID").Value)
                    Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)

                    If ProfileID = 0 And CommunityID > 0 Then

                        Dim FullName As String = row.Cells("Community Name").Value.ToString.Trim
                        objNameParser.ParseFullName(FullName)


                        Dim frmAdd As New frmProfilesInsert
                        frmAdd.CreateOrgRelatedProfile = True
                        frmAdd.CommunityID = CommunityID
                        frmAdd.WindowState = FormWindowState.Maximized
                        frmAdd.MdiParent = Me.MdiParent
                        frmAdd.RelatedProfileOrgName = row.Cells("Community Related Company").Value.ToString.Trim
                        frmAdd.txtFName.Text = objNameParser.FName
                        frmAdd.txtLName.Text = objNameParser.LName
                        frmAdd.txtPrefix.Text = objNameParser.Prefix
                        frmAdd.txtMI.Text = objNameParser.MI
                        frmAdd.txtSuffix.Text = objNameParser.Suffix
                        frmAdd.txtASF.Text = objNameParser.ASF
                        frmAdd.txtReportName.Text = objNameParser.ReportName
                        frmAdd.txtEmail.Text = row.Cells("Community Email-Login").Value.ToString.Trim
                        frmAdd.txtZip.Text = row.Cells("Community Postal Code").Value.ToString.Trim

                        'Auto-populate City, County, and State 
                        Try
                            ' Any failure of the postal-code lookup is ignored, so City, State and
                            ' County simply stay as the form had them.
                            Dim adr As ws_WCInternalService.dsZipCodes.ZipCodesRow
                            adr = obj_ZipCode.GetZipCodeData(frmAdd.txtZip.Text.Trim)
                            frmAdd.txtCity.Text = adr.City
                            frmAdd.ddState.Text = adr.State
                            frmAdd.txtCounty.Text = adr.County
                        Catch ex As Exception

                        End Try

                        'Check to see if the state has been set, if not use the state from Community Profile
                        If frmAdd.ddState.Text.Trim = "" Then frmAdd.ddState.Text = row.Cells("Community State").Value.ToString.Trim

                        'Check to see if the country has been set, if not use the country from Community Profile
                        If frmAdd.txtCountry.Text.Trim = "" Then frmAdd.txtCountry.Text = row.Cells("Community Country").Value.ToString.Trim

                        ' Selects the individual type rather than the organisation type for the
                        ' new record.
                        frmAdd.rdoOrg.Checked = False
                        frmAdd.rdoInd.Checked = True


                        ' The Closed handler is attached before the form is shown, so closing the
                        ' insert form always offers to reload the grid.
                        AddHandler frmAdd.Closed, AddressOf ProfileAdded
                        frmAdd.ShowInSelvaTix()

                        Exit For
                    End If
                End If

            Next

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like MenuItem12_Click, but the new profile is related to an existing organisation profile
    ''' that the user picks. The browser opens prefilled with the Community Related Company, and
    ''' that profile's ASF, WorkPhone, Website and Fax are copied into the insert form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objNameParser As New IG_NameParser
            Dim obj_ZipCode As New IG_ZipCode


            For Each row As Xceed.Grid.DataRow In dgData.DataRows
                If row.IsSelected = True Then

                    Dim ProfileID As Integer = CInt(row.Cells("ProfileID").Value)
                    Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)

                    If ProfileID = 0 And CommunityID > 0 Then

                        Dim f As New frmProfilesBrowser
                        f.IsLookUpForm = True
                        f.txtSearch.Text = row.Cells("Community Related Company").Value.ToString.Trim
                        f.ShowDialog()
                        Dim arr As ArrayList = f.ReturnProfileIDs

                        ' Return skips the cursor reset after End Try, so both early exits reset
                        ' the cursor themselves. One is a cancelled pick; the other is a profile
                        ' ID with no Profile row.
                        If arr.Count = 0 Then Me.Cursor = Cursors.Default : Return

                        Dim RelatedProfileID As Integer = arr(0)

                        Dim idg As IG_Data = New IG_Data("")
                        Dim objDT As New DataTable
                        ' RelatedProfileID is an Integer, so the concatenated text is plain
                        ' digits.
                        idg.GetDataAdapter("Select ASF, WorkPhone, Website, Fax From Profile Where ProfileID =" + RelatedProfileID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(objDT)
                        If objDT.Rows.Count = 0 Then Me.Cursor = Cursors.Default : Return


                        Dim FullName As String = row.Cells("Community Name").Value.ToString.Trim
                        objNameParser.ParseFullName(FullName)

                        Dim frmAdd As New frmProfilesInsert
                        frmAdd.CommunityID = CommunityID
                        frmAdd.WindowState = FormWindowState.Maximized
                        frmAdd.MdiParent = Me.MdiParent
                        ' The chosen profile's ID and ASF are passed to the insert form with
                        ' CreateRelatedProfile, in place of the organisation name used by
                        ' MenuItem12_Click.
                        frmAdd.RelatedProfileID = RelatedProfileID
                        frmAdd.RelatedProfileASF = objDT.Rows(0).Item("ASF").ToString
                        frmAdd.CreateRelatedProfile = True
                        frmAdd.txtFName.Text = objNameParser.FName
                        frmAdd.txtLName.Text = objNameParser.LName
                        frmAdd.txtPrefix.Text = objNameParser.Prefix
                        frmAdd.txtMI.Text = objNameParser.MI
                        frmAdd.txtSuffix.Text = objNameParser.Suffix
                        frmAdd.txtASF.Text = objNameParser.ASF
                        frmAdd.txtReportName.Text = objNameParser.ReportName
                        frmAdd.txtWorkPhone.Text = objDT.Rows(0).Item("WorkPhone").ToString
                        frmAdd.txtEmail.Text = row.Cells("Community Email-Login").Value.ToString.Trim
                        frmAdd.txtWebsite.Text = objDT.Rows(0).Item("Website").ToString
                        frmAdd.txtFax.Text = objDT.Rows(0).Item("Fax").ToString
                        frmAdd.txtZip.Text = row.Cells("Community Postal Code").Value.ToString.Trim

                        'Auto-populate City, County, and State 
                        Try
                            Dim idr As ws_WCInternalService.dsZipCodes.ZipCodesRow = obj_ZipCode.GetZipCodeData(frmAdd.txtZip.Text.Trim)
                            frmAdd.txtCity.Text = idr.City
                            frmAdd.ddState.Text = idr.State
                            frmAdd.txtCounty.Text = idr.County
                        Catch ex As Exception

                        End Try

                        'Check to see if the state has been set, if not use the state from Community Profile
                        If frmAdd.ddState.Text.Trim = "" Then frmAdd.ddState.Text = row.Cells("Community State").Value.ToString.Trim

                        'Check to see if the country has been set, if not use the country from Community Profile
                        If frmAdd.txtCountry.Text.Trim = "" Then frmAdd.txtCountry.Text = row.Cells("Community Country").Value.ToString.Trim

                        frmAdd.rdoOrg.Checked = False
                        frmAdd.rdoInd.Checked = True
                        frmAdd.ShowInSelvaTix()
                        ' ProfileAdded runs when this insert form closes and offers to reload the
                        ' grid.
                        AddHandler frmAdd.Closed, AddressOf ProfileAdded
                        frmAdd.ShowInSelvaTix()

                        Exit For
                    End If
                End If

            Next

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs when a frmProfilesInsert opened here closes. If the user agrees, it reloads in mode 2
    ''' from the stored community IDs, so a newly linked profile shows against its community row.
    ''' </summary>
    Private Sub ProfileAdded(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim x As DialogResult
            x = MessageBox.Show("Would you like to refresh the Community Management data?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If x = Windows.Forms.DialogResult.Yes Then
                GetData(2, mary_CurrentCommunityIDs)
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


#End Region

    ''' <summary>
    ''' Fills an ID list according to the chosen action and redraws the grid. Actions 0 to 2 read
    ''' community user IDs: all of them, only those with WC_ProfileID = 0, or only those with
    ''' WC_ProfileID &gt; 0. Action 3 picks profiles in the browser (mode 1), and action 4 searches
    ''' a Community_UserProfile column. Every community branch clears mary_CurrentCommunityIDs
    ''' first, so IDs never pile up across refreshes.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim idg As IG_Data
            idg = New IG_Data(String.Empty)

            Select Case Me.ddActions.SelectedIndex

                Case 0 'Manage All Community Members
                    Dim strsql As String = "Select Community_UserMaster.ProfileID From Community_UserMaster"
                    mary_CurrentCommunityIDs.Clear()
                    ' Each branch opens the reader on the single IG_Data instance and closes it
                    ' before GetData runs; GetData uses its own IG_Data.
                    idg.OpenDataReader(strsql)
                    While idg.DataReader.Read
                        ' GetInt64 reads the ID as a 64-bit value, so the list holds Long values
                        ' that the helper later joins into the IN list.
                        mary_CurrentCommunityIDs.Add(idg.DataReader.GetInt64(0))
                    End While
                    idg.CloseDataReader()
                    GetData(2, mary_CurrentCommunityIDs)

                Case 1 'Manage Only Community Members without a ProfileID
                    Dim strsql As String = "Select Community_UserMaster.ProfileID From Community_UserMaster Where Community_UserMaster.WC_ProfileID = 0 "
                    mary_CurrentCommunityIDs.Clear()
                    idg.OpenDataReader(strsql)
                    While idg.DataReader.Read
                        mary_CurrentCommunityIDs.Add(idg.DataReader.GetInt64(0))
                    End While
                    idg.CloseDataReader()
                    GetData(2, mary_CurrentCommunityIDs)

                Case 2 'Manage Only Community Members with a ProfileID
                    Dim strsql As String = "Select Community_UserMaster.ProfileID From Community_UserMaster Where Community_UserMaster.WC_ProfileID > 0 "
                    mary_CurrentCommunityIDs.Clear()
                    idg.OpenDataReader(strsql)
                    While idg.DataReader.Read
                        mary_CurrentCommunityIDs.Add(idg.DataReader.GetInt64(0))
                    End While
                    idg.CloseDataReader()
                    GetData(2, mary_CurrentCommunityIDs)

                Case 3 'Add Profiles To Community
                    mary_CurrentProfileIDs.Clear()
                    Dim f As New frmProfilesBrowser

                    f.IsLookUpForm = True
                    f.ShowDialog()
                    mary_CurrentProfileIDs = f.ReturnProfileIDs
                    GetData(1, mary_CurrentProfileIDs)

                ' The search clause is built from the chosen column, operator and keyword. For
                ' example, column Username, operator Like and keyword o'brien become "%o''brien%".
                ' With a quote wrap, the WHERE clause ends as Community_UserProfile.Username Like
                ' '%o''brien%'.
                Case 4 'Search
                    Dim op As String = GetOperatorValue()
                    Dim ColumnType As String = DirectCast(Me.ddSearchField.SelectedItem, DataRowView)("ColumnType").ToString
                    ' Enum.Parse ignores case, so the catalog type name nvarchar maps to
                    ' SqlDbType.NVarChar. A type name with no SqlDbType member, such as numeric,
                    ' throws and ends in the error handler below.
                    Dim SQLType As Object = [Enum].Parse(GetType(SqlDbType), ColumnType, True)
                    Dim fw As String = IG_Data.GetSQLCharacterWrap(SQLType)
                    ' Doubling single quotes keeps a quote in the keyword inside the quoted
                    ' literal.
                    Dim strKeyword As String = Me.txtKeyword.Text.Trim.Replace("'", "''")
                    Dim ColumnName As String = Me.ddSearchField.SelectedValue.ToString

                    ' NOT LIKE also contains LIKE, so both operators get % on each side: "smi"
                    ' becomes "%smi%".
                    If op.ToUpper.Trim.Contains("LIKE") Then
                        strKeyword = "%" & strKeyword & "%"
                    End If

                    ' When GetSQLCharacterWrap gives no wrap, a quote is added for non-numeric
                    ' keywords only. With "=" and keyword 12 the value stays unquoted, but "%12%"
                    ' after LIKE wrapping is not numeric and gets quoted.
                    If fw = "" AndAlso Not IsNumeric(strKeyword) Then fw = "'"

                    ' For columns whose names start with IS or contain DATE, LIKE is turned into =
                    ' and NOT LIKE into <>. NOT LIKE is tested first, because it also contains
                    ' LIKE and would otherwise become =.
                    If ColumnName.ToUpper.Trim.StartsWith("IS") Or ColumnName.ToUpper.Trim.Contains("DATE") Then
                        If op.ToUpper.Trim.Contains("NOT LIKE") Then
                            op = "<>"
                        ElseIf op.ToUpper.Trim.Contains("LIKE") Then
                            op = "="
                        Else
                            op = op
                        End If
                    End If

                    ' The column name comes from the catalog-bound dropdown, and the matching
                    ' community user IDs come back through the master/profile join on UserID.
                    Dim strsql As String = "Select Community_UserMaster.ProfileID From Community_UserMaster " + _
                                           "Inner Join Community_Userprofile On Community_UserMaster.ProfileID = Community_UserProfile.userID " + _
                                           "Where Community_UserProfile." + ColumnName + " " + op + " " + fw + strKeyword + fw

                    mary_CurrentCommunityIDs.Clear()
                    idg.OpenDataReader(strsql)
                    While idg.DataReader.Read
                        mary_CurrentCommunityIDs.Add(idg.DataReader.GetInt64(0))
                    End While
                    idg.CloseDataReader()
                    GetData(2, mary_CurrentCommunityIDs)

            End Select

            idg.Dispose()


        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps the operator dropdown to SQL text. Indexes 4 and 5 become Like and NOT Like, and any
    ''' other index uses the item's text as written, so those items must hold valid SQL comparison
    ''' operators.
    ''' </summary>
    Private Function GetOperatorValue() As String
        Dim val As String = ""
        Try
            Select Case Me.ddOperator.SelectedIndex
                Case 4
                    val = "Like"
                Case 5
                    val = "NOT Like"
                Case Else
                    val = Me.ddOperator.Text
            End Select
        Catch ex As Exception
            Throw ex
        End Try

        Return val
    End Function

    ''' <summary>
    ''' The search panel is usable only when action 4 (Search) is chosen.
    ''' </summary>
    Private Sub ddActions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddActions.SelectedIndexChanged
        If Me.ddActions.SelectedIndex = 4 Then
            pnlSearch.Enabled = True
        Else
            pnlSearch.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' After confirmation, deletes the community user on the first selected row and reloads mode 2.
    ''' A row with CommunityID 0 gets only a message, and Exit For stops at the first selected row
    ''' whatever the outcome.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim dr As System.Windows.Forms.DialogResult


            dr = MessageBox.Show("Are you sure you want to delete the selected community user?  This will delete all community activity and content associated with this user as well.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dr = System.Windows.Forms.DialogResult.Yes Then

                For Each row As Xceed.Grid.DataRow In dgData.DataRows
                    If row.IsSelected = True Then

                        Dim comm As New WC_Community

                        Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)


                        If CommunityID > 0 Then
                            comm.DeleteUserFromCommunity(CommunityID)
                            MessageBox.Show("Community User Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            GetData(2, mary_CurrentCommunityIDs)
                        Else
                            MessageBox.Show("This record is not a member of the community.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the first selected row's community profile page in the default browser. The URL is
    ''' WebRoot plus "/Community/UserProfile.aspx?userprofileid=" and the community ID, so ID 42
    ''' ends in "userprofileid=42". Rows with CommunityID 0 do nothing, and the loop still stops.
    ''' </summary>
    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            For Each row As Xceed.Grid.DataRow In dgData.DataRows
                If row.IsSelected = True Then

                    Dim comm As New WC_Community
                    Dim CommunityID As Integer = CInt(row.Cells("CommunityID").Value)


                    If CommunityID > 0 Then
                        Dim URL As String = WC_ApplicationManager.ApplicationInstance.WebRoot + "/Community/UserProfile.aspx?userprofileid=" + CommunityID.ToString
                        ' Process.Start hands the URL to the shell, which opens it with the
                        ' registered browser.
                        System.Diagnostics.Process.Start(URL)
                    End If
                    Exit For
                End If
            Next


        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
