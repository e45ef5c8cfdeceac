' Applies per-user security rights to the profile form. It also loads supporting profile data on
' BackgroundWorker threads, so the UI thread does not wait on the database. A cached list of
' name/value rights is read element by element. A value of 0 mostly removes a tab or hides a
' control, and 1 mostly makes controls read-only or disabled. A value of 2, which is also the
' default for an element with no entry, leaves controls as designed or enables them. The
' main-contact lookup queries in DoWork, passes an ArrayList back, and its Completed handler
' switches the General layout between organization and individual fields, while session activity
' is written one record per profile ID in the background.
#Region " Imports "

Imports System.ComponentModel
Imports System.Text
Imports System.Web.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox

Imports System.Web.UI.WebControls
Imports Telerik.Windows.Controls
Imports System.Windows.Media.TextFormatting
Imports Xceed.Grid
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo
Imports SyvaLio
Imports TwitterVB
Imports System.Runtime.Remoting
Imports Telerik.Windows.Controls.Primitives
Imports System.Web.UI
Imports Belbenix_ConstantContact

#End Region

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region "Private Methods"

#Region " Methods used by background worker to run query for USER_ROLE_RIGHTS "

    ''' <summary>
    ''' Runs on the UI thread after the rights query finishes, so it may change controls directly.
    ''' It only acts when the worker's result is a List(Of WC_NameValue); any other result leaves
    ''' the form as it is, apart from the worker being disposed. Elements are processed in a fixed
    ''' order, and later ones can undo earlier ones. For example, a Delete Profile value of 2
    ''' enables cmdDelete, but a General or Details Tab value of 1 further down disables it again.
    ''' </summary>
    Public Sub SetSecurityCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try
          
            ' If DoWork threw, reading e.Result raises that error here, and the Catch block logs
            ' it and shows it.
            Dim result As Object = e.Result

            If TypeOf result Is List(Of WC_NameValue) Then

                'Cached WC_WindowsFormApplication.UserRoleRights for currently logged into application;
                'manual refresh only.
                WC_WindowsFormApplication.UserRoleRights = CType(result, List(Of WC_NameValue))

                'If no security set for the currently logged into application, then
                'grant editor access to all and return from sub.				
                Dim UserRoleRightsInError As List(Of WC_NameValue) = WC_WindowsFormApplication.UserRoleRights
                ' Any value other than 2 means some restriction exists. An empty list, or one
                ' where every value is 2, gives False.
                Dim hasSecurity As Boolean = UserRoleRightsInError.Any(Function(x) x.Value <> 2)

                ' With no restriction, the form keeps its designer state and gets write access.
                ' Exit Sub inside the Try still runs the Finally block, so the worker is still
                ' disposed.
                If Not hasSecurity Then
                    mbol_HasWriteAccess = True
                    Exit Sub
                End If

                'Get security access level for each element in form.
                Dim myAccess As Object

                'Hide or disable relevant controls
                myAccess = GetAccessTypeForSecurityElement("         Set Profile As Prospect")
                ' myAccess is an Object compared under late binding, so a stored numeric 0, 1 or 2
                ' matches. A value outside these falls through every branch and changes nothing.
                If myAccess = 0 Then
                    chkProspect.Visible = False
                    mbol_ProspectCheckBoxNotVisiblePerSecurity = True
                ElseIf myAccess = 1 Then
                    chkProspect.Enabled = False
                    mbol_ProspectCheckBoxNotEnabledPerSecurity = True
                ElseIf myAccess = 2 Then
                    'nothing to do here
                End If

                ' Member rights govern the checkbox and both add/drop links together. Apart from
                ' the no-security case, this is the only place in this method where
                ' mbol_HasWriteAccess becomes True.
                myAccess = GetAccessTypeForSecurityElement("         Set Profile As Member")
                If myAccess = 0 Then
                    chkMember.Visible = False
                    lnkAddMember.Visible = False
                    lnkDropMember.Visible = False
                    lnkAddMember.Enabled = False
                    lnkDropMember.Enabled = False

                    mbol_MemberCheckBoxNotVisiblePerSecurity = True
                ElseIf myAccess = 1 Then
                    chkMember.Enabled = False
                    lnkAddMember.Enabled = False
                    lnkDropMember.Enabled = False

                    mbol_MemberCheckBoxNotEnabledPerSecurity = True
                ElseIf myAccess = 2 Then
                    mbol_HasWriteAccess = True

                    lnkAddMember.Enabled = True
                    lnkDropMember.Enabled = True
                Else
                    'no setting encountered
                End If

                ' Both 0 and 1 disable deletion here. This element has no page to remove, so 0
                ' does not mean removal as it does for tabs.
                myAccess = GetAccessTypeForSecurityElement("         Delete Profile")
                If myAccess = 0 Then
                    cmdDelete.Enabled = False
                ElseIf myAccess = 1 Then
                    cmdDelete.Enabled = False
                ElseIf myAccess = 2 Then
                    cmdDelete.Enabled = True
                Else
                    'no setting encountered
                End If

                ' From here on, tab elements use 0 to remove the whole page from TabControl1. The
                ' page is found through GetTabPageObject using the name string passed to it.
                myAccess = GetAccessTypeForSecurityElement("    General Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("General"))
                ElseIf myAccess = 1 Then
                    ' Read-only General also blocks creating and deleting profiles, which
                    ' overrides the Delete Profile result set above.
                    cmdNew.Enabled = False
                    cmdDelete.Enabled = False
                    MakeTextBoxesReadOnly(GetTabPageObject("General"))
                    DisableComboBoxes(GetTabPageObject("General"))
                    rdoOrg.Enabled = False
                    rdoInd.Enabled = False
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' Details at 1 covers more control kinds than General does: date pickers and
                ' checkboxes are disabled as well.
                myAccess = GetAccessTypeForSecurityElement("    Details Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Details"))
                ElseIf myAccess = 1 Then
                    cmdNew.Enabled = False
                    cmdDelete.Enabled = False
                    MakeTextBoxesReadOnly(GetTabPageObject("Details"))
                    DisableComboBoxes(GetTabPageObject("Details"))
                    DisableDateTimePickers(GetTabPageObject("Details"))
                    DisableCheckBoxes(GetTabPageObject("Details"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' For this and several later tabs, only 0 has an effect; 1 and 2 leave the page
                ' editable.
                myAccess = GetAccessTypeForSecurityElement("    Phone #'s Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Phone #'s"))
                ElseIf myAccess = 1 Then
                    'No requirement for setting Phone numbers read only
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' This block has no branch for 2, but 2 lands in Else, which also does nothing, so
                ' the outcome matches the other tabs.
                myAccess = GetAccessTypeForSecurityElement("    Addresses Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Addresses"))
                ElseIf myAccess = 1 Then
                    'No requirement for setting Addresses read only
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Related Profiles Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Related Profiles"))
                ElseIf myAccess = 1 Then
                    'No requirement for setting Relationships read only
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' At 1, only the add/remove buttons and the text boxes are locked; the grid on
                ' this tab is not changed.
                myAccess = GetAccessTypeForSecurityElement("    Affiliations Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Affiliations"))
                ElseIf myAccess = 1 Then
                    cmdAdd.Enabled = False
                    cmdRemove.Enabled = False
                    MakeTextBoxesReadOnly(GetTabPageObject("Affiliations"))
                    'Setting MakeDataGridsReadOnly(GetTabPageObject("Affiliations")) did not work on grid cells
                    'when clicked on they lapsed into edit mode							
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Committees Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Committees"))
                ElseIf myAccess = 1 Then
                    MakeTextBoxesReadOnly(GetTabPageObject("Committees"))
                    'Setting MakeDataGridsReadOnly(GetTabPageObject("Committees")) did not work on grid cells
                    'when clicked on they lapsed into edit mode							
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Tasks Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Tasks"))
                ElseIf myAccess = 1 Then
                    'Perhaps read only access for tasks
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' Contacts has no read-only mode: any value other than 0 leaves the tab as it is.
                myAccess = GetAccessTypeForSecurityElement("    Contacts Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Contacts"))
                Else
                    'nothing to do here
                End If

                myAccess = GetAccessTypeForSecurityElement("    Notes Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Notes"))
                ElseIf myAccess = 1 Then
                    cmdSaveNotes.Enabled = False
                    MakeTextBoxesReadOnly(GetTabPageObject("Notes"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' Read-only Member hides cmdSaveMemberInfo rather than disabling it, unlike
                ' cmdSaveNotes in the Notes block.
                myAccess = GetAccessTypeForSecurityElement("    Member Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Member"))
                ElseIf myAccess = 1 Then
                    cmdSaveMemberInfo.Visible = False
                    MakeTextBoxesReadOnly(GetTabPageObject("Member"))
                    DisableComboBoxes(GetTabPageObject("Member"))
                    DisableDateTimePickers(GetTabPageObject("Member"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Member Activity Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Member Activity"))
                ElseIf myAccess = 1 Then
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Listings Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Listings"))
                ElseIf myAccess = 1 Then
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Referrals Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Referrals"))
                ElseIf myAccess = 1 Then
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Billing Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Billing"))
                ElseIf myAccess = 1 Then
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Transactions Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Transactions"))
                ElseIf myAccess = 1 Then
                    ' No control changes here. Read-only Transactions only takes effect through
                    ' code that reads mbol_TransactionMenuIsReadOnly.
                    mbol_TransactionMenuIsReadOnly = True
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Events Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Events"))
                ElseIf myAccess = 1 Then
                    MakeTextBoxesReadOnly(GetTabPageObject("Events"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                ' The Portal Tab element controls the page passed as "Web", so the element name
                ' and the page name differ.
                myAccess = GetAccessTypeForSecurityElement("    Portal Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Web"))
                ElseIf myAccess = 1 Then
                    MakeTextBoxesReadOnly(GetTabPageObject("Web"))
                    DisableComboBoxes(GetTabPageObject("Web"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    Custom Info Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("Custom Info"))
                ElseIf myAccess = 1 Then
                    'nothing to do here
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If

                myAccess = GetAccessTypeForSecurityElement("    URL Tab")
                If myAccess = 0 Then
                    TabControl1.TabPages.Remove(GetTabPageObject("URL"))
                ElseIf myAccess = 1 Then
                    MakeTextBoxesReadOnly(GetTabPageObject("URL"))
                ElseIf myAccess = 2 Then
                    'nothing to do here
                Else
                    'no setting encountered
                End If
            End If

        Catch ex As Exception
            ' The error is recorded with user, database and form name, then shown in full.
            ' Controls already restricted before the failure stay as they were changed, and later
            ' elements are not applied.
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' The worker is disposed whether or not the result was processed. A failure while
            ' disposing is caught and ignored, so it cannot replace the outcome above.
            If sender IsNot Nothing AndAlso TypeOf sender Is BackgroundWorker Then
                Try
                    CType(sender, BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one rights entry by exact name match, so the leading spaces in the element strings
    ''' above must match the stored names character for character. If two entries share a name, the
    ''' first one in the list wins. When no entry matches, it returns 2, so an element missing from
    ''' the list grants full access. WC_WindowsFormApplication.UserRoleRights must be assigned
    ''' first, which SetSecurityCompleted does before its first lookup.
    ''' </summary>
    Public Function GetAccessTypeForSecurityElement(ByVal securityElement As String) As Object

        Dim element As WC_NameValue = WC_WindowsFormApplication.UserRoleRights.FirstOrDefault(Function(x) x.Name = securityElement)

        If element IsNot Nothing Then
            Return element.Value
        Else
            Return 2
        End If

    End Function

#End Region

    ''' <summary>
    ''' Starts a background lookup of the main contact for an organization, or of the associated
    ''' organizations for an individual. The call is skipped when ProfileID equals
    ''' lastMainContactProfileId, which is set only after a successful completion. Re-selecting the
    ''' profile already shown therefore does not query again, but two quick calls for a new profile
    ''' can both run.
    ''' </summary>
    Public Sub GetMainContactInfoAsync(ProfileID As Integer, OrgInd As Boolean)
        If ProfileID <> lastMainContactProfileId Then
            Dim backgroundWorker As New BackgroundWorker()
            AddHandler backgroundWorker.DoWork, AddressOf GetMainContactInfoDoWork
            AddHandler backgroundWorker.RunWorkerCompleted, AddressOf GetMainContactInfoCompleted

            ' DoWork reads these by position: index 0 is the profile ID and index 1 is the OrgInd
            ' flag, so the order must not change.
            Dim arguments As New ArrayList()
            arguments.Add(ProfileID)
            arguments.Add(OrgInd)
            backgroundWorker.RunWorkerAsync(arguments)
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and must not touch controls. It returns an ArrayList of ProfileID,
    ''' OrgInd and the display text through e.Result.
    ''' </summary>
    Private Sub GetMainContactInfoDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' e.Argument is indexed late-bound, and each value is converted back to Integer or Boolean
        ' on assignment.
        Dim ProfileID As Integer = e.Argument(0)
        Dim OrgInd As Boolean = e.Argument(1)

        Dim str_ReportName As String = ""
        Dim str_Phone As String = ""
        Dim str_Ext As String = ""
        Dim str_Email As String = ""
        Dim ContactInfo As String = ""

        ' A new connection is built from the application connection string on each run and closed
        ' after the reader. SqlCommand1 itself is the form's command object, repointed at that
        ' connection.
        Dim newConn As New System.Data.SqlClient.SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
        SqlCommand1.Connection = newConn

        ' For an organization, Top 1 returns at most one related profile whose relation row is
        ' flagged MainContact = 1.
        If OrgInd Then
            SqlCommand1.CommandText = " Select Top 1 ISNULL(ReportName, ''), ISNULL(WorkPhone, ''), ISNULL(Ext, ''), ISNULL(Email, '') " &
                                      "From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID And ProfileRelations.MainContact = 1 " &
                                      "Where ProfileRelations.ProfileID = " & ProfileID.ToString
        Else
            ' For an individual, rows are related profiles that are organizations, and the Where
            ' clause limits them to relation types with PrimaryRelation = 1. That filter also
            ' drops rows with no matching RelationType, so the outer join acts like an inner one.
            ' ISNULL turns missing columns into empty strings, so GetString never meets DBNull.
            SqlCommand1.CommandText = " Select ISNULL(ReportName, ''), ISNULL(WorkPhone, ''), ISNULL(Ext, ''), ISNULL(Email, ''), profileRelations.* " &
                                                "From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID And Profile.OrgInd = 1 " &
                                                "Left Outer Join RelationType On ProfileRelations.RelationTypeID = RelationType.relationTypeID " &
                                                "Where RelationType.PrimaryRelation = 1 AND ProfileRelations.ProfileID = " & ProfileID.ToString & " Order By RelationType.PrimaryRelation DESC"
        End If

        SqlCommand1.Connection.Open()

        Dim reader As SqlDataReader
        reader = SqlCommand1.ExecuteReader

        ' Names from every row are joined with ", ", while phone, extension and email are
        ' overwritten on each pass, so they come from the last row read. Two rows named "A" and
        ' "B" give "A, B".
        Do While reader.Read
            If str_ReportName = "" Then
                str_ReportName = reader.GetString(0).Trim
            Else
                str_ReportName = str_ReportName & ", " & reader.GetString(0).Trim
            End If
            str_Phone = reader.GetString(1).Trim
            str_Ext = reader.GetString(2).Trim
            str_Email = reader.GetString(3).Trim
        Loop

        reader.Close()

        SqlCommand1.Connection.Close()

        ' Contact details are added only when a name was found. For example, name "A", phone
        ' "123", ext "4" and an empty email give "A  -  PHONE: 123  Ext 4". With an empty name the
        ' text stays empty, even if a phone exists.
        If str_ReportName.Trim <> "" Then ContactInfo = ContactInfo & str_ReportName
        If str_Phone.Trim <> "" And str_ReportName.Trim <> "" Then ContactInfo = ContactInfo & "  -  PHONE: " & str_Phone
        If str_Ext.Trim <> "" And str_ReportName.Trim <> "" Then ContactInfo = ContactInfo & "  Ext " & str_Ext
        If str_Email.Trim <> "" And str_ReportName.Trim <> "" Then ContactInfo = ContactInfo & "  -  EMAIL: " & str_Email

        ' Uses the same positional layout as the arguments, with the display text at index 2. That
        ' text is the full contact line for an organization, but only the joined organization
        ' names for an individual.
        Dim results As ArrayList = New ArrayList()
        results.Add(ProfileID)
        results.Add(OrgInd)

        If OrgInd Then
            results.Add(ContactInfo)
        Else
            results.Add(str_ReportName)
        End If

        e.Result = results

    End Sub

    ''' <summary>
    ''' Runs on the UI thread and switches the General layout. An organization shows the
    ''' main-contact group and organization name field and hides the person name fields; an
    ''' individual shows the name fields and the associated-organization text instead.
    ''' </summary>
    Private Sub GetMainContactInfoCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try
            ' Reads e.Result by position. An exception from DoWork surfaces on this read and goes
            ' to the Catch, leaving the layout unchanged.
            Dim Profile_ID As Integer = e.Result(0)
            Dim ISOrg As Boolean = e.Result(1)
            Dim ContactInfo As String = e.Result(2).ToString

            If ISOrg Then
                lblPrefix.Visible = False
                lblFName.Visible = False
                lblMI.Visible = False
                lblLName.Visible = False
                lblSuffix.Visible = False
                txtPrefix.Visible = False
                txtFName.Visible = False
                txtMI.Visible = False
                txtLName.Visible = False
                txtSuffix.Visible = False

                grpMainContact.Visible = True
                ' txtMainContact holds the text for an organization and txtMainOrganization holds
                ' it for an individual. The unused one is cleared so text from the previous
                ' profile does not remain.
                txtMainContact.Text = ContactInfo
                txtMainOrganization.Text = ""
                txtMainOrganization.Visible = False
                txtOrgName.Visible = True
                lblOrgName.Text = "Organization Name"
            Else
                lblPrefix.Visible = True
                lblFName.Visible = True
                lblMI.Visible = True
                lblLName.Visible = True
                lblSuffix.Visible = True
                txtPrefix.Visible = True
                txtFName.Visible = True
                txtMI.Visible = True
                txtLName.Visible = True
                txtSuffix.Visible = True

                grpMainContact.Visible = False
                txtMainContact.Text = ""
                txtMainOrganization.Text = ContactInfo
                txtMainOrganization.Visible = True
                txtOrgName.Visible = False
                lblOrgName.Text = "Associated Organization(s)"
            End If

            ' Set only after the layout is applied, so a failed lookup keeps the old ID and the
            ' next call for this profile queries again.
            lastMainContactProfileId = Profile_ID

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Disposal follows the same pattern as in SetSecurityCompleted and runs even when the
            ' result could not be read.
            If sender IsNot Nothing AndAlso TypeOf sender Is BackgroundWorker Then
                Try
                    CType(sender, BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try
            End If
        End Try
    End Sub

    Private Sub GetMainContactInfo(ProfileID As Integer)
        ' Finds the loaded profile row through the table's primary key and reads its OrgInd flag.
        ' ProfileID must already be a row in the first table of DsProfiles1; otherwise Find
        ' returns Nothing and the indexer throws.
        Dim orgInd As Boolean = CBool(DsProfiles1.Tables(0).Rows.Find(ProfileID)("OrgInd"))
        GetMainContactInfoAsync(ProfileID, orgInd)
    End Sub

    ''' <summary>
    ''' Records a session activity entry for each given profile ID, or for every ProfileID in the
    ''' Profile table when no list is passed. Both paths build a new list before the worker starts,
    ''' so later changes to the caller's list or to the table do not affect what is written.
    ''' </summary>
    Public Sub RecordsSessionActivityAsync(Optional profileIDs As List(Of Integer) = Nothing)

        Dim listOfProfileIDs As New List(Of Integer)

        If profileIDs IsNot Nothing Then
            listOfProfileIDs.AddRange(profileIDs)
        Else
            ' An empty table leaves the list empty; the worker still starts and writes nothing.
            If DsProfiles1.Tables("Profile").AsEnumerable().Any Then
                listOfProfileIDs = DsProfiles1.Tables("Profile").AsEnumerable().Select(Function(x) CInt(x("ProfileID"))).ToList()
            End If
        End If

        Dim BackgroundWorker As New BackgroundWorker()
        AddHandler BackgroundWorker.DoWork, AddressOf RecordsSessionActivityDoWork
        AddHandler BackgroundWorker.RunWorkerCompleted, AddressOf RecordsSessionActivityCompleted
        BackgroundWorker.RunWorkerAsync(listOfProfileIDs)

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and inserts one IG_WC_Session_Activity record per ID, one after
    ''' another. Duplicate IDs produce duplicate records, and an exception on one insert ends the
    ''' loop, so the remaining IDs are not written.
    ''' </summary>
    Private Sub RecordsSessionActivityDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)

        Dim profileIDs As List(Of Integer) = CType(e.Argument, List(Of Integer))

        For Each profile As Integer In profileIDs

            ' Each record ties the activity to this form by name and to the profile through
            ' UniqueIDName "ProfileID" with the ID as text. Function, module and report path are
            ' left empty.
            Dim iSessionActivityRecord As New IG_WC_Session_Activity

            ' The timestamp is taken as each record is built, so a long list spans a range of
            ' times rather than sharing one.
            iSessionActivityRecord.ActivityDate = DateTime.Now.ToString
            iSessionActivityRecord.ActivityName = Me.Name
            iSessionActivityRecord.ActivityType = "SmartClient"
            iSessionActivityRecord.FunctionName = ""
            iSessionActivityRecord.ModuleName = ""
            iSessionActivityRecord.ReportPath = ""
            iSessionActivityRecord.UniqueIDName = "ProfileID"
            iSessionActivityRecord.UniqueIDValue = profile.ToString
            iSessionActivityRecord.SessionID = sint_WC_SessionID
            iSessionActivityRecord.InsertWC_Session_Activity()

        Next

    End Sub

#End Region

End Class
