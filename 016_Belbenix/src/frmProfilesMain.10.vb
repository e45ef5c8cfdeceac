' Manages part of the profile maintenance form: it keeps the notes and member tables positioned on
' the profile that is current in the Profile binding, and it fills in city, state and county from
' a zip code. It also converts a profile between organization and individual by splitting or
' joining the name fields and then saving, and keeps username and password edits from a web view
' in step with the current Profile row. Profile-type objects that have pending changes are pushed
' through a web API client. Most routines read the current profile from
' BindingContext(DsProfiles1, "Profile").Position, so that position must be set before they run.
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Text.RegularExpressions

Imports BelreNo
Imports ElsaRo

Partial Public Class frmProfilesMain
    Inherits Belbenix.WC_WindowsForm

#Region " Global Variable Declarations "

#End Region

#Region "Profile Types Declerations"
#End Region

    ''' <summary>
    ''' Refreshes the notes data, then moves the ProfileNotes binding to the row for the current
    ''' profile. If the profile has no notes row, it adds one with empty notes and binds to it. A
    ''' position of -1 means no profile is current, and nothing is done.
    ''' </summary>
    Private Sub GetProfileNotesDatasetRecordForCurrentProfile()
        Try
            GetProfileNotes()
            If Me.BindingContext(DsProfiles1, "Profile").Position > -1 Then
                Dim i As Integer = 0
                Dim RecordFound As Boolean = False
                Dim profileID As Integer = DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position)("ProfileID")

                ' Linear scan of ProfileNotes by ProfileID. The first match sets the binding
                ' position and stops the loop. If the loop ends without a match, i equals the row
                ' count.
                Do Until i > DsProfileNotes1.Tables("ProfileNotes").Rows.Count - 1
                    If profileID = DsProfileNotes1.Tables("ProfileNotes").Rows(i)("ProfileID") Then
                        Me.BindingContext(DsProfileNotes1, "ProfileNotes").Position = i
                        RecordFound = True
                        Exit Do
                    Else
                        i = i + 1
                    End If
                Loop
                If RecordFound = False Then
                    Dim DRowNew As DataRow

                    ' The new row goes to the end of table 0, so its index is Rows.Count - 1. That
                    ' index is used as the binding position just below.
                    DRowNew = DsProfileNotes1.Tables(0).NewRow
                    DRowNew("ProfileID") = CInt(DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position)("ProfileID"))
                    DRowNew("Notes") = ""

                    DsProfileNotes1.Tables(0).Rows.Add(DRowNew)

                    Me.BindingContext(DsProfileNotes1, "ProfileNotes").Position = DsProfileNotes1.Tables(0).Rows.Count - 1
                End If
            End If
        Catch ex As Exception
            ' Failures are logged through IG_Error with the time, user, database, stack trace,
            ' message, inner exception and form name, and are then shown to the user instead of
            ' being rethrown.
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = System.DateTime.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If

            objIGError.FormName = Me.Name
            objIGError.RecordError()

            MessageBox.Show("Binding_PositionChanged Error :" & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Loads Member rows only for profiles in DsProfiles1 that have none in DsMember1 yet, and
    ''' merges them into DsMember1. For example, if the profiles are 3, 7 and 9 and only 7 is
    ''' already loaded, the query ends with " WHERE ProfileID in (3, 9)".
    ''' </summary>
    Private Sub GetMemberInfo()

        Try

            Dim sProfileIDInString As String
            Dim QueryString As String
            Dim CriteriaString As String
            Dim dt As New DataTable()


            sProfileIDInString = ""
            ' Builds a comma-separated list of ProfileIDs that have no Member row. The comma is
            ' added only after the first ID.
            For Each row As DataRow In DsProfiles1.Tables(0).Rows
                'If there is not a record for this profile in the member table then add to Criteria
                If DsMember1.Member.Select(String.Format("ProfileID = {0}", row("ProfileID"))).Count() = 0 Then
                    'if CriteriaString is '' then just add the CriteriaString is Not '' then add a comma and the 
                    'Profile ID to the string
                    If sProfileIDInString = "" Then
                        sProfileIDInString = row("ProfileID").ToString
                    Else
                        sProfileIDInString += ", " + row("ProfileID").ToString
                    End If
                End If
            Next

            ' When every profile already has its Member rows, the list is empty and no query is
            ' sent.
            If Not sProfileIDInString = "" Then
                CriteriaString = " WHERE ProfileID in (" + sProfileIDInString + ")"
                QueryString = "Select * From Member " + CriteriaString
                daMember.SelectCommand.CommandText = QueryString
                daMember.Fill(dt)

                ' Merge adds the fetched rows to the rows already held rather than replacing them,
                ' so members loaded earlier are kept.
                DsMember1.Member.Merge(dt)
            End If
        Catch ex As Exception
            ' Any failure is passed up to the caller. The Finally block still closes
            ' SqlConnection1 whenever it is still open.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Moves the Member binding to the current profile's member row. A new default row is created
    ''' only when none exists and the profile's Member flag is True. For a non-member with no row,
    ''' the Member binding position is left where it was.
    ''' </summary>
    Private Sub GetMemberDatasetRecordForCurrentProfile()
        Try
            If Me.BindingContext(DsProfiles1, "Profile").Position > -1 Then
                Dim i As Integer = 0
                Dim RecordFound As Boolean = False
                Dim profileID As Integer = DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position)("ProfileID")
                Dim isMember As Boolean = DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position)("Member")

                ' Same first-match linear scan as for notes, this time over the Member table by
                ' ProfileID.
                Do Until i > DsMember1.Tables("Member").Rows.Count - 1
                    If profileID = DsMember1.Tables("Member").Rows(i)("ProfileID") Then
                        Me.BindingContext(DsMember1, "Member").Position = i
                        RecordFound = True
                        Exit Do
                    Else
                        i = i + 1
                    End If
                Loop
                ' And here evaluates both sides, but both are plain Boolean values, so the result
                ' is the same as with AndAlso.
                If RecordFound = False And isMember = True Then

                    Dim DRowNew As DataRow

                    DRowNew = DsMember1.Tables(0).NewRow
                    DRowNew("ProfileID") = CInt(DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position)("ProfileID"))
                    ' Converting today's short date string back with CDate gives a date with no
                    ' time part.
                    DRowNew("MemberSince") = CDate(DateTime.Today.ToShortDateString)
                    DRowNew("Notes") = ""
                    DRowNew("DuesType") = ""
                    DRowNew("MemberSource") = ""
                    DRowNew("MemberType") = ""
                    ' Starts the new member with zero amounts, empty text codes, a dues
                    ' calculation month of 1, not inactive and no enhanced listing, so every
                    ' listed column begins with a value.
                    DRowNew("DuesCycleAmount") = 0
                    DRowNew("DuesCycle") = ""
                    DRowNew("YearlyAmount") = 0
                    DRowNew("DuesPayingUnits") = 0
                    DRowNew("DuesBasePrice") = 0
                    DRowNew("DuesFlatFee") = 0
                    DRowNew("DuesCalcMonth") = 1
                    DRowNew("DateCreated") = DateTime.Today
                    DRowNew("DateChanged") = DateTime.Today
                    DRowNew("Inactive") = False
                    DRowNew("EnhancedListing") = False

                    DsMember1.Tables(0).Rows.Add(DRowNew)
                    Me.BindingContext(DsMember1, "Member").Position = DsMember1.Tables(0).Rows.Count - 1
                End If
            End If
        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = System.DateTime.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If

            objIGError.FormName = Me.Name
            objIGError.RecordError()

            MessageBox.Show("Binding_PositionChanged Error :" & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the profile involvement report for the ID in txtProfileID. Each report parameter is
    ''' passed as a three-element array of name, an empty second element and value, wrapped in an
    ''' ArrayList.
    ''' </summary>
    Private Sub lnkProfileID_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkProfileID.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim args As New ArrayList
        Dim ReportPath As String = ""
        ReportPath = "\Reports\Profiles_ProfileInvolvement.rpt"
        Dim arrParams(2) As Object
        arrParams(0) = "ProfileID"
        arrParams(1) = ""
        ' CType requires the text to convert to an Integer.
        arrParams(2) = CType(txtProfileID.Text, Integer)
        args.Add(arrParams)


        WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(ReportPath, args)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' When focus leaves the zip box, looks up city, state and county for the zip code. The lookup
    ''' runs only for an all-digit zip and only when ZipCodeLookup is enabled for the application.
    ''' </summary>
    Private Sub txtZip_Leave(sender As Object, e As System.EventArgs) Handles txtZip.Leave
        Me.Cursor = Cursors.WaitCursor
        Try

            ' IsNumeric here is the form's own regex version, so the trimmed text must consist of
            ' digits only.
            If txtZip.Text.Trim <> "" And IsNumeric(txtZip.Text.Trim) Then
                If WC_ApplicationManager.ApplicationInstance.ZipCodeLookup = True Then
                    Dim objZipCode As New IG_ZipCode
                    Dim drZipCodeData As BelreNo.ws_WCInternalService.dsZipCodes.ZipCodesRow = objZipCode.GetZipCodeData(txtZip.Text.Trim)
                    txtCity.Text = drZipCodeData.City
                    ddState.Text = drZipCodeData.State
                    txtCounty.Text = drZipCodeData.County
                End If
            End If

        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = System.DateTime.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If

            objIGError.FormName = Me.Name
            objIGError.RecordError()

            MessageBox.Show(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True only when the whole string is one or more digits, so an empty string, a sign, a
    ''' decimal point or an inner space gives False.
    ''' </summary>
    Function IsNumeric(ByVal s As String) As Boolean
        Dim regex As New Regex("^\d+$")
        Dim match As Match = regex.Match(s)
        Return match.Success
    End Function

    ''' <summary>
    ''' On a left click while the hand cursor is showing, takes the text after the "EMAIL:" marker,
    ''' which is six characters long, and passes it to Process.Start, which opens it through the
    ''' shell.
    ''' </summary>
    Private Sub txtMainContact_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtMainContact.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Windows.Forms.Cursor.Current = Cursors.Hand Then
                Dim tempEmailText As String = txtMainContact.Text.Substring(txtMainContact.Text.IndexOf("EMAIL:") + 6)
                System.Diagnostics.Process.Start(tempEmailText.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on both radio buttons. rdoOrg.Checked is read after the click, so False means
    ''' Individual was just chosen. Either way the user must confirm, and the profile is saved with
    ''' SaveProfile(True).
    ''' </summary>
    Private Sub rdoOrg_Click(sender As System.Object, e As System.EventArgs) Handles rdoInd.Click, rdoOrg.Click
        If rdoOrg.Checked = False Then
            'This is an record that is currently an organization but is being changed to an individual
            If MessageBox.Show("You are about to convert this Organization profile to an Individual profile." & vbCrLf & vbCrLf &
                        "Please note that you may need to update the profile's name fields after this conversion to meet your naming preferences." & vbCrLf & vbCrLf &
                        "Would you like to proceed?", "Convert to Individual?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' Splits on single spaces, so two spaces in a row produce an empty element
                    ' that counts toward the part count.
                    Dim tmpParseOrgName() As String = txtOrgName.Text.Split(" ")
                    Select Case tmpParseOrgName.Length
                        Case 1
                            txtFName.Text = tmpParseOrgName(0)
                            txtMI.Text = ""
                            txtLName.Text = ""
                        Case 2
                            txtFName.Text = tmpParseOrgName(0)
                            'Try to differentiate between MI and Last Name here.
                            If tmpParseOrgName(1).Length > 1 Then
                                txtLName.Text = tmpParseOrgName(1)
                            Else
                                txtMI.Text = tmpParseOrgName(1)
                            End If
                        Case 3
                            ' For "Dr John Smith", the first part is at most 4 characters and the
                            ' second is longer than 1, so the parts become prefix, first and last.
                            ' For "John Q Smith", the second part is one character, so they become
                            ' first, middle initial and last.
                            If tmpParseOrgName(0).Length <= 4 And tmpParseOrgName(1).Length > 1 Then
                                txtPrefix.Text = tmpParseOrgName(0)
                                txtFName.Text = tmpParseOrgName(1)
                                txtLName.Text = tmpParseOrgName(2)
                            Else
                                txtFName.Text = tmpParseOrgName(0)
                                txtMI.Text = tmpParseOrgName(1)
                                txtLName.Text = tmpParseOrgName(2)
                            End If
                        Case 4
                            ' "Mr John Q Smith" has a one-character third part, so it becomes
                            ' prefix, first, middle initial and last. "John Q Smith Jr" has a
                            ' one-character second part, so it becomes first, middle initial, last
                            ' and suffix. Any other four-part name is read as prefix, first, last
                            ' and suffix.
                            If tmpParseOrgName(2).Length = 1 Then
                                txtPrefix.Text = tmpParseOrgName(0)
                                txtFName.Text = tmpParseOrgName(1)
                                txtMI.Text = tmpParseOrgName(2)
                                txtLName.Text = tmpParseOrgName(3)
                            ElseIf tmpParseOrgName(1).Length = 1 Then
                                txtFName.Text = tmpParseOrgName(0)
                                txtMI.Text = tmpParseOrgName(1)
                                txtLName.Text = tmpParseOrgName(2)
                                txtSuffix.Text = tmpParseOrgName(3)
                            Else
                                txtPrefix.Text = tmpParseOrgName(0)
                                txtFName.Text = tmpParseOrgName(1)
                                txtLName.Text = tmpParseOrgName(2)
                                txtSuffix.Text = tmpParseOrgName(3)
                            End If
                        Case 5
                            txtPrefix.Text = tmpParseOrgName(0)
                            txtFName.Text = tmpParseOrgName(1)
                            txtMI.Text = tmpParseOrgName(2)
                            txtLName.Text = tmpParseOrgName(3)
                            txtSuffix.Text = tmpParseOrgName(4)
                        ' Names with six or more parts are not split. The whole organization name
                        ' goes into the first-name field.
                        Case Else
                            txtFName.Text = txtOrgName.Text
                    End Select

                    ' Shows the individual name fields and hides the main contact group. The
                    ' organization flag is stored as the text "False" in txtOrgCode.
                    txtPrefix.Visible = True
                    lblPrefix.Visible = True
                    txtFName.Visible = True
                    lblFName.Visible = True
                    txtMI.Visible = True
                    lblMI.Visible = True
                    txtLName.Visible = True
                    lblLName.Visible = True
                    txtSuffix.Visible = True
                    lblSuffix.Visible = True
                    grpMainContact.Visible = False

                    txtMainOrganization.Visible = True
                    lblOrgName.Text = "Associated Organization(s)"
                    txtOrgCode.Text = "False"
                    txtReportName.Text = txtOrgName.Text
                    'ASF is inverted to "Last Last, First Last, Other Name"
                    txtASF.Text = txtLName.Text
                    ' The sort name is the last name, followed by ", " and the first name when a
                    ' first name exists, as in "Smith, John".
                    If txtFName.Text.Trim <> "" Then
                        txtASF.Text &= ", " & txtFName.Text
                    End If

                    txtOrgName.Text = ""
                    txtOrgName.Visible = False
                    SaveProfile(True)
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                ' When the user declines, the radios are set back to Organization so the display
                ' matches the unchanged profile.
                rdoOrg.Checked = True
                rdoInd.Checked = False
            End If

        Else
            'This is an record that is currently an individual but is being changed to an organization
            If MessageBox.Show("You are about to convert this Individual profile to an Organization profile." & vbCrLf & vbCrLf &
                               "Please note that you may need to update the profile's name fields after this conversion to meet your naming preferences." & vbCrLf & vbCrLf &
                               "Would you like to proceed?", "Convert to Organization?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Try
                    txtOrgName.Visible = True
                    ' Joins the non-blank name parts with single spaces in the order prefix,
                    ' first, middle initial, last, suffix. For example, "Dr", "John", "" and
                    ' "Smith" give "Dr John Smith".
                    txtOrgName.Text = txtFName.Text
                    If txtPrefix.Text.Trim <> "" Then txtOrgName.Text = txtPrefix.Text & " " & txtOrgName.Text
                    If txtMI.Text.Trim <> "" Then txtOrgName.Text &= " " & txtMI.Text
                    If txtLName.Text.Trim <> "" Then txtOrgName.Text &= " " & txtLName.Text
                    If txtSuffix.Text.Trim <> "" Then txtOrgName.Text &= " " & txtSuffix.Text

                    txtPrefix.Visible = False
                    lblPrefix.Visible = False
                    txtFName.Visible = False
                    lblFName.Visible = False
                    txtMI.Visible = False
                    lblMI.Visible = False
                    txtLName.Visible = False
                    lblLName.Visible = False
                    txtSuffix.Visible = False
                    lblSuffix.Visible = False
                    grpMainContact.Visible = True

                    txtMainOrganization.Visible = False
                    lblOrgName.Text = "Organization Name"
                    txtReportName.Text = txtOrgName.Text
                    ' For an organization, the report name and the sort name are both the full
                    ' organization name.
                    txtASF.Text = txtOrgName.Text

                    txtOrgCode.Text = "True"
                    SaveProfile(True)
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                ' When the user declines, the radios are set back to Individual.
                rdoOrg.Checked = False
                rdoInd.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns the DataRow at the Profile binding position. It returns Nothing when the position is
    ''' -1 or not below the row count, so callers must check for Nothing.
    ''' </summary>
    Private Function GetCurrentlySelectedProfileRowSet() As DataRow

        Dim int_index As Integer = Me.BindingContext(DsProfiles1, "Profile").Position

        If int_index >= 0 AndAlso
           int_index < DsProfiles1.Tables("Profile").Rows.Count Then
            Return DsProfiles1.Tables("Profile").Rows(int_index)
        Else
            Return Nothing
        End If

    End Function

    'Update the Profile dataset for changes to username and password so changing tabs doesn't reset back to the previous values.
    Private Sub frmProfilesMainWeb_UsernameChanged(ByVal ProfileIdOfChanged As Integer, ByVal NewUsername As String)
        ' Writes the new username only when the current row belongs to the profile that changed. A
        ' change reported for another profile is ignored.
        Dim rowset As DataRow = GetCurrentlySelectedProfileRowSet()
        If IsNothing(rowset) Then Exit Sub

        Dim pid As Integer = rowset("ProfileID")
        If pid <> ProfileIdOfChanged Then Exit Sub

        rowset("Username") = NewUsername
    End Sub

    ''' <summary>
    ''' Same guard as the username handler: the password is written only into the current row, and
    ''' only when its ProfileID matches.
    ''' </summary>
    Private Sub frmProfilesMainWeb_PasswordChanged(ByVal ProfileIdOfChanged As Integer, ByVal NewPassword As String)
        Dim rowset As DataRow = GetCurrentlySelectedProfileRowSet()
        If IsNothing(rowset) Then Exit Sub

        Dim pid As Integer = rowset("ProfileID")
        If pid <> ProfileIdOfChanged Then Exit Sub

        rowset("Password") = NewPassword
    End Sub

#Region "Save Profile Types"

    ''' <summary>
    ''' Persists each working profile-type object that derives from WC_DataStructureBase and has
    ''' changed properties that need saving. It dispatches on the concrete type to the matching save
    ''' routine. Objects of other types, and objects without changes, are skipped.
    ''' </summary>
    Private Sub SaveProfileTypes()
        For Each profileTypeDomainEntityObject As Object In mobj_WorkingProfileTypes.Values
            If TypeOf (profileTypeDomainEntityObject) Is TeltaTia.WC_DataStructureBase Then
                With CType(profileTypeDomainEntityObject, TeltaTia.WC_DataStructureBase)
                    If .GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges(Nothing).Count > 0 Then

                        If TypeOf (profileTypeDomainEntityObject) Is TeltaTia.WC_VertAptAssoc_ProfileType_Individual Then
                            Dim objProfileTypeIndividual As TeltaTia.WC_VertAptAssoc_ProfileType_Individual = DirectCast(profileTypeDomainEntityObject, TeltaTia.WC_VertAptAssoc_ProfileType_Individual)
                            SaveProfileTypeIndividual(objProfileTypeIndividual)
                            profileTypeDomainEntityObject = objProfileTypeIndividual
                        ElseIf TypeOf (profileTypeDomainEntityObject) Is TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany Then
                            Dim objProfileTypeManagementCompany As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany = DirectCast(profileTypeDomainEntityObject, TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany)
                            SaveProfileTypeManagementCompany(objProfileTypeManagementCompany)
                            profileTypeDomainEntityObject = objProfileTypeManagementCompany
                        ElseIf TypeOf (profileTypeDomainEntityObject) Is WelviNo.WC_VertAptAssoc_ProfileType_Owner Then
                            Dim objProfileTypeOwner As WelviNo.WC_VertAptAssoc_ProfileType_Owner = DirectCast(profileTypeDomainEntityObject, WelviNo.WC_VertAptAssoc_ProfileType_Owner)
                            SaveProfileTypeOwner(objProfileTypeOwner)
                            profileTypeDomainEntityObject = objProfileTypeOwner
                        ElseIf TypeOf (profileTypeDomainEntityObject) Is WelviNo.WC_VertAptAssoc_ProfileType_Property Then
                            Dim objProfileTypeProperty As WelviNo.WC_VertAptAssoc_ProfileType_Property = DirectCast(profileTypeDomainEntityObject, WelviNo.WC_VertAptAssoc_ProfileType_Property)
                            SaveProfileTypeProperty(objProfileTypeProperty)
                            profileTypeDomainEntityObject = objProfileTypeProperty
                        End If

                    End If
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' An ID of 0 or less marks a new record, so it is inserted and the ID returned by the API is
    ''' stored on the object. Otherwise the existing record is updated.
    ''' </summary>
    Public Sub SaveProfileTypeIndividual(ByRef obj_ProfileTypeIndividual As TeltaTia.WC_VertAptAssoc_ProfileType_Individual)
        Using objWebAPIClient As SyvaLio.WebAPIClient = New SyvaLio.WebAPIClient()
            If obj_ProfileTypeIndividual.ID <= 0 Then
                obj_ProfileTypeIndividual.ID = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.Insert(obj_ProfileTypeIndividual)
            Else
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.Update(obj_ProfileTypeIndividual)
            End If
        End Using
        ' Marks the current values as the original values, so the change check in SaveProfileTypes
        ' finds nothing pending until the object is edited again.
        obj_ProfileTypeIndividual.SetCurrentObjectValuesAsObjectOriginalPropertyValues(Nothing)
    End Sub

    Public Sub SaveProfileTypeManagementCompany(ByRef obj_ProfileTypeManagementCompany As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany)
        Using objWebAPIClient As SyvaLio.WebAPIClient = New SyvaLio.WebAPIClient()


            ' Looks up the stored record by ProfileId. A returned record with an Id of 0 or less
            ' is treated as absent.
            Dim o = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.GetByProfileId(obj_ProfileTypeManagementCompany.ProfileId)
            If o IsNot Nothing AndAlso o.Id <= 0 Then o = Nothing

            ' Posts a new record, keeping the returned Id, when the object's ProfileId is -1 or no
            ' stored record exists. Otherwise it puts the update under the object's own Id.
            If obj_ProfileTypeManagementCompany.ProfileId = -1 OrElse o Is Nothing Then
                obj_ProfileTypeManagementCompany.Id = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.Post(obj_ProfileTypeManagementCompany)
            Else
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.Put(obj_ProfileTypeManagementCompany.Id, obj_ProfileTypeManagementCompany)
            End If
        End Using
        obj_ProfileTypeManagementCompany.SetCurrentObjectValuesAsObjectOriginalPropertyValues(Nothing)
    End Sub

    Public Sub SaveProfileTypeOwner(ByRef obj_ProfileTypeOwner As WelviNo.WC_VertAptAssoc_ProfileType_Owner)
        Using objWebAPIClient As SyvaLio.WebAPIClient = New SyvaLio.WebAPIClient()

            ' Same lookup by ProfileId as for management companies. A result with an Id of 0 or
            ' less counts as no record.
            Dim o = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.GetByProfileId(obj_ProfileTypeOwner.ProfileId)
            If o IsNot Nothing AndAlso o.Id <= 0 Then o = Nothing

            ' Here the -1 test is made on the ProfileId of the record returned from the API. The
            ' branch is only evaluated when a record was found, because OrElse stops at the first
            ' true condition.
            If o Is Nothing OrElse o.ProfileId = -1 Then
                obj_ProfileTypeOwner.Id = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.Post(obj_ProfileTypeOwner)
            Else
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.Put(obj_ProfileTypeOwner.Id, obj_ProfileTypeOwner)
            End If
        End Using
        ' Called with no argument here, unlike the Individual and ManagementCompany saves, which
        ' pass Nothing.
        obj_ProfileTypeOwner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
    End Sub

    Public Sub SaveProfileTypeProperty(ByRef obj_ProfileTypeProperty As WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Using objWebAPIClient As SyvaLio.WebAPIClient = New SyvaLio.WebAPIClient()
            ' Follows the same steps as the management company save: find by ProfileId, treat an
            ' Id of 0 or less as absent, then Post or Put.
            Dim o = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.GetByProfileId(obj_ProfileTypeProperty.ProfileId)
            If o IsNot Nothing AndAlso o.Id <= 0 Then o = Nothing

            If obj_ProfileTypeProperty.ProfileId = -1 OrElse o Is Nothing Then
                obj_ProfileTypeProperty.Id = objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.Post(obj_ProfileTypeProperty)
            Else
                objWebAPIClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.Put(obj_ProfileTypeProperty.Id, obj_ProfileTypeProperty)
            End If
        End Using
        obj_ProfileTypeProperty.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
    End Sub

#End Region

#Region "ProfileTypeText"
    ''' <summary>
    ''' Changes fired while a save is running or before the initial load completes are ignored, so
    ''' loading or saving does not reload the profile-type data.
    ''' </summary>
    Private Sub ddProfileType_IndexChanged(sender As Object, e As EventArgs) Handles ddProfileType.SelectedIndexChanged
        If mbol_Saving Or Not mbol_InitialLoadComplete Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' Pushes the newly selected value into the bound data source before GetProfileTypeData
        ' runs.
        ddProfileType.DataBindings("SelectedValue").WriteValue()
        GetProfileTypeData()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
