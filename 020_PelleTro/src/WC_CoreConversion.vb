' Converts one Excel worksheet of organisation records into staging DataTables and writes them to
' a SQL Server database in a single transaction. ConvertCoreData reads the sheet through OLE DB
' and hands each source row to MapProfileDataRow, once for the organisation and once for each of
' up to five named contacts. MapProfileDataRow fills the Profile row. Through the Add helpers it
' also appends rows to the class-level staging tables for relations, notes, members, activity,
' billing, addresses, listings, affiliations and custom fields. Once every row is mapped, the
' Belbenix_Conversion gateway writes each staging table inside the transaction. The profile ID
' counters and the staging tables are instance state that builds up across calls.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_CoreConversion
    ''' <summary>
    ''' Gateway built in the constructor from the destination connection string. It writes every
    ''' staging table to the destination and supplies the IFNull and IsValidDate helpers used during
    ''' mapping.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_ExcelFilePath As String = ""
    Private mstr_SQLDestinationConnectionString As String = ""
    Private mbol_DeleteExistingRecords As Boolean = True
    ''' <summary>
    ''' When True, organisation profile IDs come from the sheet's memberid column; when False, they
    ''' come from a running counter starting at 1.
    ''' </summary>
    Private mbol_UseSourceProfileID As Boolean = False
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Untyped holder for the raw Sheet1 rows. ConvertCoreData clears it before filling, unlike the
    ''' typed staging tables below, which keep their rows between calls.
    ''' </summary>
    Private stProfile As New System.Data.DataTable
    ''' <summary>
    ''' Typed staging tables, one per destination table. The mapping methods fill them, and
    ''' ConvertCoreData passes each to its gateway Populate method.
    ''' </summary>
    Private dtProfile As New dsProfile.ProfileDataTable
    Private dtProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private dtProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private dtProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private dtAffiliation As New dsAffiliation1.AffiliationDataTable
    Private dtAffPro As New DsAffPro.AffProDataTable
    ''' <summary>
    ''' Affiliation codes already staged in dtAffiliation, so that AddAffPro adds each code's
    ''' affiliation row only once. ArrayList.Contains compares with string equality, so "abc" and
    ''' "ABC" become two codes.
    ''' </summary>
    Private arlAffList As New System.Collections.ArrayList
    Private stListingCategory As New System.Data.DataTable
    Private dtListing As New dsListing.ListingDataTable
    Private dtListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private dtMember As New dsMember.MemberDataTable
    Private dtMemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private dtBilling As New dsBilling.BillingDataTable
    Private dtProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable

    Private mobj_Message As New StatusMessage
    ''' <summary>
    ''' Last organisation ID handed out. MapProfileDataRow also reads it for individuals, to link
    ''' each contact to the organisation mapped just before it.
    ''' </summary>
    Private mint_OrgProfileID As Integer = 0
    ''' <summary>
    ''' Last individual ID handed out, incremented once for each contact with a last name. For
    ''' example, a row with a main and a second contact moves it from 0 to 1 and then to 2.
    ''' </summary>
    Private mint_IndProfileID As Integer = 0

    ''' <summary>
    ''' Exposes the message log so callers can read the "OrgName ..." entries added while profiles
    ''' are mapped.
    ''' </summary>
    Public ReadOnly Property GetStatusMessageObject As StatusMessage
        Get
            Return mobj_Message
        End Get
    End Property


    ''' <summary>
    ''' Only stores the paths and builds the gateway. No connection is opened until ConvertCoreData
    ''' runs.
    ''' </summary>
    Sub New(ByVal ExcelFilePath As String, ByVal SQLDestinationConnectionString As String)
        MyBase.New()
        mstr_ExcelFilePath = ExcelFilePath
        mstr_SQLDestinationConnectionString = SQLDestinationConnectionString
        mobj_ConversionGateway = New Belbenix_Conversion(mstr_SQLDestinationConnectionString)

    End Sub
    ''' <summary>
    ''' Passed as the delete argument to most gateway Populate calls. It also chooses the ID source
    ''' in SetIndProfileIDStartValue.
    ''' </summary>
    Public Property DeleteExistingRecords() As Boolean
        Get
            Return mbol_DeleteExistingRecords
        End Get
        Set(ByVal Value As Boolean)
            mbol_DeleteExistingRecords = Value
        End Set
    End Property
    ''' <summary>
    ''' Backs mbol_UseSourceProfileID and must be set before ConvertCoreData, because the mapping
    ''' loop reads it for each row.
    ''' </summary>
    Public Property UseProfileSourceIdentity() As Boolean
        Get
            Return mbol_UseSourceProfileID
        End Get
        Set(ByVal Value As Boolean)
            mbol_UseSourceProfileID = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs the whole conversion. It sets up the shared source adapter, opens the destination
    ''' connection, stages every row and writes all tables in one transaction. Any failure during
    ''' staging or writing rolls the transaction back and the exception is rethrown.
    ''' </summary>
    Public Sub ConvertCoreData()
        Try

            Dim chr_Quote As String = """"
            ' HDR=Yes makes the sheet's first row supply the column names the queries use
            ' (orgname, memberid, ...). IMEX=1 makes the Jet provider read mixed-type columns as
            ' text.
            Dim str_ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mstr_ExcelFilePath & ";Extended Properties=" & chr_Quote & "Excel 8.0;HDR=Yes;IMEX=1" & chr_Quote
            Dim XObjCon As New System.Data.OleDb.OleDbConnection(str_ConnectionString)
            Dim DestCon As New SqlConnection(mstr_SQLDestinationConnectionString)
            ' This connection and adapter are shared by AddListingCategories, the profile query
            ' and SetIndProfileIDStartValue, so they must be set up before any of those run. Fill
            ' opens and closes the connection itself.
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(str_ConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Timeout in seconds for each sheet query.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            DestCon.Open()

            ' Checkpoint - Populate fields

            Dim DestTrans As SqlClient.SqlTransaction
            ' Every gateway write below receives this transaction, so a failure in any table
            ' leaves the destination unchanged after the rollback.
            DestTrans = DestCon.BeginTransaction(IsolationLevel.ReadUncommitted)
            ' Listing categories are staged first because AddListing, called during profile
            ' mapping, looks up category IDs in dtListingCategory and skips any category it cannot
            ' find. The sheet query then keeps only rows whose orgname is not empty.
            Try
                ' Add listing categories
                AddListingCategories()

                '1. Prepare Profile Table - Profile Records
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [Sheet1$] where orgname <> ''"
                ' Clearing first stops rows from an earlier run on this instance being mapped a
                ' second time.
                stProfile.Clear()
                mobj_SourceDataAdapter.Fill(stProfile)
                ' Each sheet row can yield up to six profiles: the organisation, then contacts one
                ' to five. The organisation must be mapped first in each iteration because the
                ' contacts read mint_OrgProfileID for their relation rows. If orgname is only
                ' whitespace, the SQL filter lets the row through but the Trim check skips it, and
                ' its contacts link to the previous row's organisation ID.
                For Each SourceRow As DataRow In stProfile.Rows
                    If SourceRow("orgname").ToString.Trim <> "" Then
                        If mbol_UseSourceProfileID Then
                            ' CInt throws on a blank or non-numeric memberid, which rolls back the
                            ' whole conversion.
                            mint_OrgProfileID = CInt(SourceRow("memberid"))
                        Else
                            mint_OrgProfileID += 1
                        End If

                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        ' Logs the organisation name before mapping, so the last message names the
                        ' row being processed if mapping fails.
                        mobj_Message.AddMessage("OrgName " & SourceRow("orgname").ToString.Trim, StatusMessage.MessageType.Message)
                        ' DestRow is filled in place: MapProfileDataRow sets fields on the row
                        ' object it receives, and its return value is not needed here.
                        MapProfileDataRow(SourceRow, DestRow, True)
                        dtProfile.Rows.Add(DestRow)
                    End If
                    ' A contact is created only when its last-name column is not blank. For
                    ' example, with a blank secondcontactlast and a filled thirdcontactlast, the
                    ' third contact gets the next individual ID and contact number 3.
                    If SourceRow("maincontactlast").ToString.Trim <> "" Then
                        mint_IndProfileID += 1
                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        MapProfileDataRow(SourceRow, DestRow, False, 1)
                        dtProfile.Rows.Add(DestRow)
                    End If
                    If SourceRow("secondcontactlast").ToString.Trim <> "" Then
                        mint_IndProfileID += 1
                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        MapProfileDataRow(SourceRow, DestRow, False, 2)
                        dtProfile.Rows.Add(DestRow)
                    End If
                    If SourceRow("thirdcontactlast").ToString.Trim <> "" Then
                        mint_IndProfileID += 1
                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        MapProfileDataRow(SourceRow, DestRow, False, 3)
                        dtProfile.Rows.Add(DestRow)
                    End If
                    If SourceRow("fourthcontactlast").ToString.Trim <> "" Then
                        mint_IndProfileID += 1
                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        MapProfileDataRow(SourceRow, DestRow, False, 4)
                        dtProfile.Rows.Add(DestRow)
                    End If
                    If SourceRow("fifthcontactlast").ToString.Trim <> "" Then
                        mint_IndProfileID += 1
                        Dim DestRow As dsProfile.ProfileRow = dtProfile.NewProfileRow
                        MapProfileDataRow(SourceRow, DestRow, False, 5)
                        dtProfile.Rows.Add(DestRow)
                    End If
                Next

                ' Runs inside the transaction before any table is written, so the AffPro rows are
                ' cleared even when DeleteExistingRecords is False.
                mobj_ConversionGateway.ClearAllAffProRecords(DestTrans)


                ' Profiles are written before the tables that hold their ProfileID values. This is
                ' the only call whose third argument is True. Address and AffPro get False instead
                ' of mbol_DeleteExistingRecords as the delete flag.
                mobj_ConversionGateway.PopulateProfileTable(dtProfile, mbol_DeleteExistingRecords, True, DestTrans)


                ' address
                mobj_ConversionGateway.PopulateProfileAddressTable(dtProfileAddress, False, False, DestTrans)
                ' Relations, notes, custom fields, affiliations, membership, activity, categories,
                ' listings and billing are written in this order. Each call uses the same
                ' transaction as the profile write.
                mobj_ConversionGateway.PopulateProfileRelations(dtProfileRelations, mbol_DeleteExistingRecords, False, DestTrans)

                ' profilenotes
                mobj_ConversionGateway.PopulateProfileNotesTable(dtProfileNotes, mbol_DeleteExistingRecords, False, DestTrans)

                ' profilecustomfields
                mobj_ConversionGateway.PopulateProfileCustomFieldsTable(dtProfileCustomFields, mbol_DeleteExistingRecords, False, DestTrans)


                mobj_ConversionGateway.PopulateAffiliationTable(dtAffiliation, mbol_DeleteExistingRecords, False, DestTrans)
                mobj_ConversionGateway.PopulateAffProTable(dtAffPro, False, False, DestTrans)
                mobj_ConversionGateway.PopulateMemberTable(dtMember, mbol_DeleteExistingRecords, False, DestTrans)
                mobj_ConversionGateway.PopulateMemberActivityTable(dtMemberActivity, mbol_DeleteExistingRecords, False, DestTrans)
                mobj_ConversionGateway.PopulateListingCategoryTable(dtListingCategory, mbol_DeleteExistingRecords, False, True, DestTrans)
                mobj_ConversionGateway.PopulateListingTable(dtListing, mbol_DeleteExistingRecords, False, DestTrans)

                mobj_ConversionGateway.PopulateBillingTable(dtBilling, mbol_DeleteExistingRecords, False, DestTrans)

                ' Commit happens only after every Populate call returns; the connection is closed
                ' after the commit.
                DestTrans.Commit()
                DestCon.Close()


            Catch er_destination As Exception
                ' Rolls back everything written in this run, then rethrows the same exception
                ' object to the caller.
                DestTrans.Rollback()
                DestCon.Close()
                Throw er_destination
            End Try

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Copies one sheet row into DestRow, as an organisation when blnOrgInd is True or as contact
    ''' intContactNum (1 to 5) otherwise. Along the way it appends related rows to the class staging
    ''' tables. It reads mint_OrgProfileID and mint_IndProfileID, so the caller must set the counter
    ''' for the profile being mapped first. It returns the same DestRow it was given.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrgInd As Boolean, Optional ByVal intContactNum As Integer = 0) As dsProfile.ProfileRow

        Try
            ' Create extra blank rows to handle relations
            Dim ProfileRelationsOrgToIndRow As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            ' Both relation rows and the note row are created on every call but added to their
            ' tables only when needed: relations for individuals, the note when the notes column
            ' is not blank.
            Dim ProfileRelationsIndToOrgRow As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim StagingNoteRow As dsProfileNotes.ProfileNotesRow = dtProfileNotes.NewProfileNotesRow


            ' Set address info
            ' ----------------
            DestRow.Address1 = SourceRow("physaddress1").ToString.Trim
            ' Organisations and their contacts both take the physical address from the same sheet
            ' row, so each contact gets its organisation's address.
            DestRow.Address2 = SourceRow("physaddress2").ToString.Trim
            DestRow.City = SourceRow("physcity").ToString.Trim
            DestRow.State = SourceRow("physstate").ToString.Trim
            DestRow.Zip = SourceRow("physzip").ToString.Trim
            DestRow.ZipExt = SourceRow("physzipext").ToString.Trim
            DestRow.Country = SourceRow("physcountry").ToString.Trim
            DestRow.County = SourceRow("physcounty").ToString.Trim
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = DateTime.Now
            DestRow.DateChanged = DateTime.Now
            ' OrgInd is set from the argument before it is tested here and again after the branch,
            ' where it controls whether relation rows are added.
            DestRow.OrgInd = blnOrgInd
            If DestRow.OrgInd Then

                DestRow.ProfileId = mint_OrgProfileID

                DestRow.OrgName = SourceRow("orgname").ToString.Trim
                DestRow.ReportName = SourceRow("reportname").ToString.Trim
                DestRow.ASF = SourceRow("sortname").ToString.Trim
                DestRow.CustStatus = SourceRow("custstatus").ToString.Trim
                ' A non-numeric employee count makes CInt throw. The error is rethrown wrapped,
                ' and ConvertCoreData rolls back.
                DestRow.EmployeesFT = CInt(mobj_ConversionGateway.IFNull(SourceRow("employeesft"), "0"))
                DestRow.EmployeesPT = CInt(mobj_ConversionGateway.IFNull(SourceRow("employeespt"), "0"))
                DestRow.Customers = mobj_ConversionGateway.IFNull(SourceRow("customers"), "0")
                DestRow.ImageURL = SourceRow("imageurl").ToString.Trim

                ' Validate Member available

                Dim str_IsMember As String = ""
                ' Flag columns count as true only for TRUE, T, YES, Y or 1 after upper-casing.
                ' There is no Trim, so " yes" maps to False, as does anything unrecognised.
                str_IsMember = SourceRow("member").ToString.ToUpper
                If str_IsMember = "TRUE" OrElse str_IsMember = "T" OrElse str_IsMember = "YES" OrElse str_IsMember = "Y" OrElse str_IsMember = "1" Then
                    DestRow.Member = True
                Else
                    DestRow.Member = False
                End If

                Dim str_IsProspect As String = ""
                str_IsProspect = SourceRow("prospect").ToString.ToUpper
                If str_IsProspect = "TRUE" OrElse str_IsProspect = "T" OrElse str_IsProspect = "YES" OrElse str_IsProspect = "Y" OrElse str_IsProspect = "1" Then
                    DestRow.Prospect = True
                Else
                    DestRow.Prospect = False
                End If

                Dim str_IsInactive As String = ""
                str_IsInactive = SourceRow("inactive").ToString.ToUpper
                If str_IsInactive = "TRUE" OrElse str_IsInactive = "T" OrElse str_IsInactive = "YES" OrElse str_IsInactive = "Y" OrElse str_IsInactive = "1" Then
                    DestRow.Inactive = True
                Else
                    DestRow.Inactive = False
                End If

                ' Add member
                ' ----------
                If mobj_ConversionGateway.IsValidDate(SourceRow("joindate")) Then
                    ' With a valid join date, a member gets a Member row and a Join activity on
                    ' that date, and a non-member still gets the Join activity. With no valid
                    ' date, only members get a Member row and a Join activity, both dated now.
                    ' Activity type 1 goes with "Join" and 3 with "Drop".
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, SourceRow("joindate"))
                        AddMemberActivity(DestRow.ProfileId, "Join", SourceRow("joindate"), 1)
                    Else
                        AddMemberActivity(DestRow.ProfileId, "Join", SourceRow("joindate"), 1)
                    End If
                Else
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, Date.Now)
                        AddMemberActivity(DestRow.ProfileId, "Join", Now, 1)
                    End If
                End If
                ' Add dropped membership
                ' ----------------------
                If mobj_ConversionGateway.IsValidDate(SourceRow("dropdate")) Then
                    ' A drop activity is added whenever dropdate passes IsValidDate, whatever the
                    ' Member flag says.
                    AddMemberActivity(DestRow.ProfileId, "Drop", SourceRow("dropdate"), 3)
                End If




                ' Add notes
                ' ----------
                If SourceRow("notes").ToString.Trim <> "" Then
                    ' Only organisations get notes. At most one note row is staged per
                    ' organisation, holding the whole trimmed notes cell.
                    StagingNoteRow.ProfileID = DestRow.ProfileId
                    StagingNoteRow.Notes = SourceRow("notes").ToString.Trim
                    dtProfileNotes.Rows.Add(StagingNoteRow)
                End If

                ' Add billing
                ' -----------
                If IsNumeric(mobj_ConversionGateway.IFNull(SourceRow("billingamt"), "0").ToString.Trim) Then
                    If CDbl(mobj_ConversionGateway.IFNull(SourceRow("billingamt"), 0)) > 0 Then
                        AddBilling(SourceRow, DestRow.ProfileId)
                    End If
                End If

                ' Add mailing address
                ' -------------------
                If SourceRow("mailaddress1").ToString.Trim <> "" Then
                    ' An extra address row is staged only when the mailing line is filled and
                    ' differs from the physical Address1. The comparison is exact after trimming,
                    ' so a change in case alone still counts as different. The billing address
                    ' check below works the same way.
                    If SourceRow("mailaddress1").ToString.Trim <> DestRow.Address1 Then
                        AddAddress(DestRow.ProfileId, SourceRow, "Mailing")
                    End If
                End If
                If SourceRow("billaddress1").ToString.Trim <> "" Then
                    If SourceRow("billaddress1").ToString.Trim <> DestRow.Address1 Then
                        AddAddress(DestRow.ProfileId, SourceRow, "Billing")
                    End If
                End If


                DestRow.WorkPhone = SourceRow("workphone").ToString.Trim
                ' HomePhone is filled from the tollfreephone column.
                DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow("tollfreephone"), "").ToString.Trim
                DestRow.CellPhone = SourceRow("cellphone").ToString.Trim
                DestRow.Fax = SourceRow("fax").ToString.Trim
                DestRow.Email = SourceRow("email").ToString.Trim
                DestRow.Website = SourceRow("website").ToString.Trim

                DestRow.TaxID = SourceRow("taxid").ToString.Trim
                DestRow.UserName = SourceRow("username").ToString.Trim
                DestRow.Password = SourceRow("password").ToString.Trim
                DestRow.PreferedContact = SourceRow("preferredcontact").ToString.Trim
                Dim str_NoEmail As String = ""
                str_NoEmail = SourceRow("noemail").ToString.ToUpper
                If str_NoEmail = "TRUE" OrElse str_NoEmail = "T" OrElse str_NoEmail = "YES" OrElse str_NoEmail = "Y" OrElse str_NoEmail = "1" Then
                    DestRow.NoEmail = True
                Else
                    DestRow.NoEmail = False
                End If
                Dim str_NoFax As String = ""
                str_NoFax = SourceRow("nofax").ToString.ToUpper
                If str_NoFax = "TRUE" OrElse str_NoFax = "T" OrElse str_NoFax = "YES" OrElse str_NoFax = "Y" OrElse str_NoFax = "1" Then
                    DestRow.NoFax = True
                Else
                    DestRow.NoFax = False
                End If

                ' When a date column does not pass the gateway's IsValidDate check, 1/1/1900 is
                ' stored in its place, the same default AddAddress uses for start and end dates.
                If mobj_ConversionGateway.IsValidDate(SourceRow("dateinactive")) Then
                    DestRow.DateInactive = SourceRow("dateinactive")
                Else
                    DestRow.DateInactive = CDate("1/1/1900")
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("nextcontactdate")) Then
                    DestRow.NextContactDate = SourceRow("nextcontactdate")
                Else
                    DestRow.NextContactDate = CDate("1/1/1900")
                End If


                ' Set listings
                ' ------------
                Dim str_BusinessDescription As String = ""
                ' The same business description goes on every listing of this organisation. Only
                ' the primarycategory listing is marked primary.
                If SourceRow("businessdescription").ToString.Trim <> "" Then
                    str_BusinessDescription = SourceRow("businessdescription").ToString.Trim
                End If
                If SourceRow("primarycategory").ToString.Trim <> "" Then
                    ' AddListing silently skips a category that has no ID in dtListingCategory.
                    AddListing(SourceRow("primarycategory").ToString.Trim, DestRow.ProfileId, str_BusinessDescription, True)
                End If
                If SourceRow("category2").ToString.Trim <> "" Then
                    AddListing(SourceRow("category2").ToString.Trim, DestRow.ProfileId, str_BusinessDescription, False)
                End If
                If SourceRow("category3").ToString.Trim <> "" Then
                    AddListing(SourceRow("category3").ToString.Trim, DestRow.ProfileId, str_BusinessDescription, False)
                End If
                If SourceRow("category4").ToString.Trim <> "" Then
                    AddListing(SourceRow("category4").ToString.Trim, DestRow.ProfileId, str_BusinessDescription, False)
                End If
                If SourceRow("category5").ToString.Trim <> "" Then
                    AddListing(SourceRow("category5").ToString.Trim, DestRow.ProfileId, str_BusinessDescription, False)
                End If

                ' Set affcode
                ' -----------
                If SourceRow("affcode1").ToString.Trim <> "" Then
                    ' Each non-blank code among affcode1 to affcode10 becomes an AffPro row. A
                    ' code repeated in two columns produces two AffPro rows but only one
                    ' affiliation row.
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode1").ToString.Trim)
                End If
                If SourceRow("affcode2").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode2").ToString.Trim)
                End If
                If SourceRow("affcode3").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode3").ToString.Trim)
                End If
                If SourceRow("affcode4").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode4").ToString.Trim)
                End If
                If SourceRow("affcode5").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode5").ToString.Trim)
                End If
                If SourceRow("affcode6").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode6").ToString.Trim)
                End If
                If SourceRow("affcode7").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode7").ToString.Trim)
                End If
                If SourceRow("affcode8").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode8").ToString.Trim)
                End If
                If SourceRow("affcode9").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode9").ToString.Trim)
                End If
                If SourceRow("affcode10").ToString.Trim <> "" Then
                    AddAffPro(DestRow.ProfileId, SourceRow("affcode10").ToString.Trim)
                End If


                ' Set customfields
                ' ----------------
                If SourceRow("custom1").ToString.Trim <> "" Then
                    ' The custom field ID is the column's number, so custom7 is stored with
                    ' CustomFieldID 7.
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom1").ToString.Trim, 1)
                End If
                If SourceRow("custom2").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom2").ToString.Trim, 2)
                End If
                If SourceRow("custom3").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom3").ToString.Trim, 3)
                End If
                If SourceRow("custom4").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom4").ToString.Trim, 4)
                End If
                If SourceRow("custom5").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom5").ToString.Trim, 5)
                End If
                If SourceRow("custom6").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom6").ToString.Trim, 6)
                End If
                If SourceRow("custom7").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom7").ToString.Trim, 7)
                End If
                If SourceRow("custom8").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom8").ToString.Trim, 8)
                End If
                If SourceRow("custom9").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom9").ToString.Trim, 9)
                End If
                If SourceRow("custom10").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("custom10").ToString.Trim, 10)
                End If

            Else
                ' individual profile
                ' ---------------------
                Select Case intContactNum
                    ' Each case reads the same nine fields from the column set for that contact
                    ' number. Titles are cut to their first 50 characters. A value outside 1 to 5
                    ' leaves the name fields unset.
                    Case 1
                        DestRow.Prefix = SourceRow("maincontactprefix").ToString.Trim
                        DestRow.FirstName = SourceRow("maincontactfirst").ToString.Trim
                        DestRow.Mi = SourceRow("maincontactmi").ToString.Trim
                        DestRow.LastName = SourceRow("maincontactlast").ToString.Trim
                        DestRow.Suffix = SourceRow("maincontactsuffix").ToString.Trim
                        DestRow.Title = Left(SourceRow("maincontacttitle").ToString.Trim, 50)
                        DestRow.WorkPhone = SourceRow("maincontactworkphone").ToString.Trim
                        DestRow.CellPhone = SourceRow("maincontactcellphone").ToString.Trim
                        DestRow.Email = SourceRow("maincontactemail").ToString.Trim
                    Case 2
                        DestRow.Prefix = SourceRow("secondcontactprefix").ToString.Trim
                        DestRow.FirstName = SourceRow("secondcontactfirst").ToString.Trim
                        DestRow.Mi = SourceRow("secondcontactmi").ToString.Trim
                        DestRow.LastName = SourceRow("secondcontactlast").ToString.Trim
                        DestRow.Suffix = SourceRow("secondcontactsuffix").ToString.Trim
                        DestRow.Title = Left(SourceRow("secondcontacttitle").ToString.Trim, 50)
                        DestRow.WorkPhone = SourceRow("secondcontactworkphone").ToString.Trim
                        DestRow.CellPhone = SourceRow("secondcontactcellphone").ToString.Trim
                        DestRow.Email = SourceRow("secondcontactemail").ToString.Trim
                    Case 3
                        DestRow.Prefix = SourceRow("thirdcontactprefix").ToString.Trim
                        DestRow.FirstName = SourceRow("thirdcontactfirst").ToString.Trim
                        DestRow.Mi = SourceRow("thirdcontactmi").ToString.Trim
                        DestRow.LastName = SourceRow("thirdcontactlast").ToString.Trim
                        DestRow.Suffix = SourceRow("thirdcontactsuffix").ToString.Trim
                        DestRow.Title = Left(SourceRow("thirdcontacttitle").ToString.Trim, 50)
                        DestRow.WorkPhone = SourceRow("thirdcontactworkphone").ToString.Trim
                        DestRow.CellPhone = SourceRow("thirdcontactcellphone").ToString.Trim
                        DestRow.Email = SourceRow("thirdcontactemail").ToString.Trim
                    Case 4
                        DestRow.Prefix = SourceRow("fourthcontactprefix").ToString.Trim
                        DestRow.FirstName = SourceRow("fourthcontactfirst").ToString.Trim
                        DestRow.Mi = SourceRow("fourthcontactmi").ToString.Trim
                        DestRow.LastName = SourceRow("fourthcontactlast").ToString.Trim
                        DestRow.Suffix = SourceRow("fourthcontactsuffix").ToString.Trim
                        DestRow.Title = Left(SourceRow("fourthcontacttitle").ToString.Trim, 50)
                        DestRow.WorkPhone = SourceRow("fourthcontactworkphone").ToString.Trim
                        DestRow.CellPhone = SourceRow("fourthcontactcellphone").ToString.Trim
                        DestRow.Email = SourceRow("fourthcontactemail").ToString.Trim
                    Case 5
                        DestRow.Prefix = SourceRow("fifthcontactprefix").ToString.Trim
                        DestRow.FirstName = SourceRow("fifthcontactfirst").ToString.Trim
                        DestRow.Mi = SourceRow("fifthcontactmi").ToString.Trim
                        DestRow.LastName = SourceRow("fifthcontactlast").ToString.Trim
                        DestRow.Suffix = SourceRow("fifthcontactsuffix").ToString.Trim
                        DestRow.Title = Left(SourceRow("fifthcontacttitle").ToString.Trim, 50)
                        DestRow.WorkPhone = SourceRow("fifthcontactworkphone").ToString.Trim
                        DestRow.CellPhone = SourceRow("fifthcontactcellphone").ToString.Trim
                        DestRow.Email = SourceRow("fifthcontactemail").ToString.Trim
                End Select
                ' The ID is taken after the caller has incremented mint_IndProfileID. For
                ' FirstName X and LastName Y, ReportName becomes "X Y" and ASF becomes "Y, X".
                DestRow.ProfileId = mint_IndProfileID
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
            End If

            ' Each individual gets two relation rows, one in each direction, with the type IDs and
            ' names swapped: the organisation-to-individual row pairs 1 "Employer" with inverse 2
            ' "Employee". Only the organisation-to-individual row carries the title and can be
            ' MainContact, which is set only for contact 1. ReceivesCommunication is True on that
            ' row and False on the other.
            If DestRow.OrgInd = False Then

                ProfileRelationsOrgToIndRow.ProfileID = mint_OrgProfileID
                ProfileRelationsOrgToIndRow.RelProfileID = mint_IndProfileID
                ProfileRelationsOrgToIndRow.RelationTypeID = 1
                ProfileRelationsOrgToIndRow.RelationType = "Employer"
                ProfileRelationsOrgToIndRow.InvRelationTypeID = 2
                ProfileRelationsOrgToIndRow.InvRelationType = "Employee"
                If intContactNum = 1 Then
                    ProfileRelationsOrgToIndRow.MainContact = True
                Else
                    ProfileRelationsOrgToIndRow.MainContact = False
                End If
                ProfileRelationsOrgToIndRow.ReceivesCommunication = True
                ProfileRelationsOrgToIndRow.Title = DestRow.Title
                ProfileRelationsOrgToIndRow.DateChanged = DateTime.Now
                ProfileRelationsOrgToIndRow.DateCreated = DateTime.Now
                dtProfileRelations.Rows.Add(ProfileRelationsOrgToIndRow)

                ProfileRelationsIndToOrgRow.ProfileID = mint_IndProfileID
                ProfileRelationsIndToOrgRow.RelProfileID = mint_OrgProfileID
                ProfileRelationsIndToOrgRow.RelationTypeID = 2
                ProfileRelationsIndToOrgRow.RelationType = "Employee"
                ProfileRelationsIndToOrgRow.InvRelationTypeID = 1
                ProfileRelationsIndToOrgRow.InvRelationType = "Employer"
                ProfileRelationsIndToOrgRow.MainContact = False
                ProfileRelationsIndToOrgRow.ReceivesCommunication = False
                ProfileRelationsIndToOrgRow.DateChanged = DateTime.Now
                ProfileRelationsIndToOrgRow.DateCreated = DateTime.Now
                dtProfileRelations.Rows.Add(ProfileRelationsIndToOrgRow)
            End If

            Return DestRow

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception that carries the base exception's text,
            ' so callers see no specific exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Stages one AffPro row linking the profile to strAffCode. The first call also stages the
    ''' "Member" and "All" affiliation rows. Any code not seen before gets an affiliation row whose
    ''' description is the code itself.
    ''' </summary>
    Private Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String)
        Try


            ' Create affiliations
            If arlAffList.Contains("Member") = False Then
                ' These checks run on every call, but because each code is recorded in arlAffList
                ' once staged, "Member" and "All" are added only once per instance.
                Dim str_MemberRow As dsAffiliation1.AffiliationRow = dtAffiliation.NewAffiliationRow
                str_MemberRow.AffCode = "Member"
                str_MemberRow.Descr = "Member Profile"
                dtAffiliation.Rows.Add(str_MemberRow)
                arlAffList.Add("Member")
            End If
            If arlAffList.Contains("All") = False Then
                Dim str_AllRow As dsAffiliation1.AffiliationRow = dtAffiliation.NewAffiliationRow
                str_AllRow.AffCode = "All"
                str_AllRow.Descr = "All Profiles"
                dtAffiliation.Rows.Add(str_AllRow)

                arlAffList.Add("All")
            End If
            If arlAffList.Contains(strAffCode) = False Then
                Dim str_Row As dsAffiliation1.AffiliationRow = dtAffiliation.NewAffiliationRow
                str_Row.AffCode = strAffCode
                str_Row.Descr = strAffCode
                dtAffiliation.Rows.Add(str_Row)

                arlAffList.Add(strAffCode)

            End If

            ' Add Affpro
            Dim DestRow As DsAffPro.AffProRow = dtAffPro.NewAffProRow
            ' The AffPro row is added on every call, including when the affiliation row for this
            ' code already existed.
            DestRow.AffCode = strAffCode
            DestRow.ProfileID = intProfileID
            dtAffPro.Rows.Add(DestRow)



        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Stages one Member row. MapProfileDataRow calls it only for organisations whose member flag
    ''' is set.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try
            Dim Row As dsMember.MemberRow = dtMember.NewMemberRow
            Row.ProfileID = intProfileID
            Row.MemberSince = dteMemberSinceDate
            Row.DateCreated = DateTime.Now
            Row.DateChanged = DateTime.Now
            dtMember.Rows.Add(Row)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Stages one activity row with an empty description and a fixed ChangedBy value. The stored
    ''' ActivityType is the trimmed form, because the second assignment replaces the first.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strActivityType As String, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer)
        Dim ActivityRow As dsMemberActivity.MemberActivityRow = dtMemberActivity.NewMemberActivityRow
        ActivityRow.ActivityTypeID = intActivityTypeID
        ActivityRow.ActivityType = strActivityType
        ActivityRow.Descr = ""
        ActivityRow.ProfileID = intProfileID
        ActivityRow.ActivityType = strActivityType.Trim
        ActivityRow.ActivityDate = dteActivityDate
        ActivityRow.DateChanged = DateTime.Now
        ActivityRow.DateCreated = DateTime.Now
        ActivityRow.ChangedBy = "wc core conversion"
        dtMemberActivity.Rows.Add(ActivityRow)

    End Sub
    ''' <summary>
    ''' Stages one yearly billing item for the organisation. The amount in BillingAmt is used as the
    ''' cycle amount, the yearly amount and the unit price. For example, "300" gives 300 for all
    ''' three, with quantity 1 and item number 1.
    ''' </summary>
    Private Sub AddBilling(ByVal SourceRow As DataRow, ByVal intOrgProfileID As Integer)

        Try
            Dim BillingRow As dsBilling.BillingRow = dtBilling.NewBillingRow
            BillingRow.ProfileID = intOrgProfileID
            ' The anchor month is the gateway's IFNull result for BillingMonth with 1 as the
            ' second argument. The anchor day is always 1, and the starting year is the year the
            ' conversion runs.
            BillingRow.AnchorMonth = mobj_ConversionGateway.IFNull(SourceRow("BillingMonth"), 1)
            BillingRow.AnchorDay = 1
            BillingRow.StartingYear = Date.Now.Year
            BillingRow.ItemNum = 1
            BillingRow.Quantity = 1
            BillingRow.BillingCycle = "Every 12 Months"
            ' CDbl is safe here only because MapProfileDataRow has already checked that the value
            ' is numeric and positive. DataRow column lookup ignores case, so "BillingAmt" finds
            ' the billingamt column.
            BillingRow.AmountPerCycle = CDbl(SourceRow("BillingAmt").ToString.Trim)
            BillingRow.YearlyAmount = BillingRow.AmountPerCycle
            BillingRow.UnitPrice = BillingRow.AmountPerCycle
            Dim str_BillManually As String = ""
            ' BillManually is set only when the value matches TRUE, T, YES, Y or 1 after
            ' upper-casing. Otherwise the row keeps whatever default the typed table gives it.
            str_BillManually = SourceRow("billmanually").ToString.ToUpper
            If str_BillManually = "TRUE" Then BillingRow.BillManually = True
            If str_BillManually = "T" Then BillingRow.BillManually = True
            If str_BillManually = "YES" Then BillingRow.BillManually = True
            If str_BillManually = "Y" Then BillingRow.BillManually = True
            If str_BillManually = "1" Then BillingRow.BillManually = True
            BillingRow.DateChanged = DateTime.Now
            BillingRow.DateCreated = DateTime.Now
            BillingRow.ChangedBy = "wc core conversion"

            dtBilling.Rows.Add(BillingRow)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Stages one custom field value. The caller passes the column number as the field ID, and the
    ''' value arrives already trimmed and non-blank.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)
        Try
            Dim DestRow As dsProfileCustomFields.ProfileCustomFieldsRow = dtProfileCustomFields.NewProfileCustomFieldsRow
            DestRow.CustomFieldID = intCustomFieldID
            DestRow.ProfileID = intProfileID
            DestRow.FieldValue = strFieldValue

            dtProfileCustomFields.Rows.Add(DestRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Stages a mailing or billing address for the profile, with 1/1/1900 as both start and end
    ''' date and an empty description, country and county.
    ''' </summary>
    Private Sub AddAddress(ByVal intProfileID As Integer, ByVal Source_Row As DataRow, ByVal strAddressType As String)
        Dim dte_Default As Date = CDate("1/1/1900")

        Dim StagingAddressRow As dsProfileAddress.ProfileAddressRow = dtProfileAddress.NewProfileAddressRow
        StagingAddressRow.ProfileID = intProfileID
        StagingAddressRow.AddressType = strAddressType
        StagingAddressRow.DateChanged = DateTime.Now
        StagingAddressRow.DateCreated = DateTime.Now
        StagingAddressRow.Descr = ""
        StagingAddressRow.StartDate = dte_Default
        StagingAddressRow.EndDate = dte_Default

        Select Case strAddressType
            Case "Mailing"
                ' Mailing rows get AddressTypeID 2 and address lines cut to 150 characters.
                ' Billing rows get AddressTypeID 4 and keep their full length. Any other type
                ' string would add a row with no address fields set, but MapProfileDataRow passes
                ' only these two.
                StagingAddressRow.AddressTypeID = 2
                StagingAddressRow.Address1 = Left(Source_Row("mailaddress1").ToString.Trim, 150)
                StagingAddressRow.Address2 = Left(Source_Row("mailaddress2").ToString.Trim, 150)
                StagingAddressRow.City = Source_Row("mailcity").ToString.Trim
                StagingAddressRow.State = Source_Row("mailstate").ToString.Trim
                StagingAddressRow.Zip = Source_Row("mailzip").ToString.Trim
                StagingAddressRow.ZipExt = Source_Row("mailzipext").ToString.Trim
                StagingAddressRow.Country = ""
                StagingAddressRow.County = ""
            Case "Billing"
                StagingAddressRow.AddressTypeID = 4
                StagingAddressRow.Address1 = Source_Row("billaddress1").ToString.Trim
                StagingAddressRow.Address2 = Source_Row("billaddress2").ToString.Trim
                StagingAddressRow.City = Source_Row("billcity").ToString.Trim
                StagingAddressRow.State = Source_Row("billstate").ToString.Trim
                StagingAddressRow.Zip = Source_Row("billzip").ToString.Trim
                StagingAddressRow.ZipExt = Source_Row("billzipext").ToString.Trim
                StagingAddressRow.Country = ""
                StagingAddressRow.County = ""
        End Select
        dtProfileAddress.Rows.Add(StagingAddressRow)
    End Sub
    ''' <summary>
    ''' Builds dtListingCategory from the distinct non-blank values of the five category columns
    ''' across the whole sheet. IDs are numbered from 1 in the order the query returns them. It must
    ''' run before any profile mapping, because GetCategoryID depends on it.
    ''' </summary>
    Private Sub AddListingCategories()
        Dim arlDistinctListingCategories As New ArrayList
        ' UNION already removes exact duplicates, but values that differ only by surrounding
        ' spaces survive it. The ArrayList check below removes them after trimming, so " Food" and
        ' "Food" share one ID.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct primarycategory as category from [Sheet1$] where primarycategory <> '' UNION select distinct category2 as category from [Sheet1$] where category2 <> '' UNION select distinct category3 as category from [Sheet1$] where category3 <> '' UNION select distinct category4 as category from [Sheet1$] where category4 <> '' UNION select distinct category5 as category from [Sheet1$] where category5 <> ''"
        stListingCategory.Clear()
        mobj_SourceDataAdapter.Fill(stListingCategory)
        Dim int_Counter As Integer = 1
        For Each DestRow As DataRow In stListingCategory.Rows
            If arlDistinctListingCategories.Contains(DestRow("category").ToString.Trim) = False Then
                Dim ListingCategoryRow As dsListingCategory.ListingCategoryRow = dtListingCategory.NewListingCategoryRow
                ' The counter goes up only when a new category is added, so IDs stay consecutive.
                ' For example, the values A, A and B get IDs 1 and 2.
                ListingCategoryRow.CategoryID = int_Counter
                ListingCategoryRow.Category = DestRow("category").ToString.Trim
                ListingCategoryRow.DateChanged = DateTime.Now
                ListingCategoryRow.DateCreated = DateTime.Now
                dtListingCategory.Rows.Add(ListingCategoryRow)
                arlDistinctListingCategories.Add(DestRow("category").ToString.Trim)
                int_Counter += 1

            End If
        Next

    End Sub
    ''' <summary>
    ''' Linear search for the first category whose trimmed name exactly matches strCategory,
    ''' comparing case-sensitively. When nothing matches it returns 0, the default of an unassigned
    ''' Integer.
    ''' </summary>
    Public Function GetCategoryID(ByVal strCategory As String) As Integer
        Dim int_Counter As Integer
        Dim int_CategoryID As Integer
        Try
            For int_Counter = 0 To dtListingCategory.Rows.Count - 1
                If strCategory = dtListingCategory.Rows(int_Counter)("category").ToString.Trim Then
                    int_CategoryID = CInt(dtListingCategory.Rows(int_Counter)("categoryid"))
                    Exit For
                End If
            Next
            Return int_CategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Stages one listing for the profile under the named category, flagged for web and print and
    ''' active, with prefix "ZZ". It returns without adding anything when GetCategoryID gives 0.
    ''' </summary>
    Public Sub AddListing(ByVal strCategory As String, ByVal intProfileId As Integer, ByVal strDescr As String, ByVal bolPrimary As Boolean)
        Try

            Dim intCategoryID As Integer
            Dim ListingRow As dsListing.ListingRow = dtListing.NewListingRow

            intCategoryID = GetCategoryID(strCategory)
            ' Category IDs start at 1, so 0 means the name was not found. The row created above is
            ' then dropped without being added.
            If intCategoryID <= 0 Then
                Exit Sub
            End If
            ListingRow.ProfileID = intProfileId
            ListingRow.CategoryID = intCategoryID
            ListingRow.Descr = strDescr
            ListingRow.WebListing = True
            ListingRow.PrintListing = True
            ListingRow.PrimaryListing = bolPrimary
            ListingRow.Active = True
            ListingRow.Directions = ""
            ListingRow.ListingPrefix = "ZZ"
            ListingRow.DateCreated = DateTime.Now
            dtListing.Rows.Add(ListingRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the next individual ID, and only when source IDs are in use. With DeleteExistingRecords
    ''' on, it starts after the largest positive memberid in the sheet: if the largest is 120,
    ''' individuals start at 121. With DeleteExistingRecords off, it starts after the largest
    ''' profileid already in the destination.
    ''' </summary>
    Private Sub SetIndProfileIDStartValue()
        If mbol_UseSourceProfileID Then
            If mbol_DeleteExistingRecords Then
                ' Get starting profileid from source
                Dim dtProfileID As New DataTable
                ' Uses the shared source adapter, so mobj_SourceDataAdapter must already exist;
                ' ConvertCoreData creates it.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select max(memberid) as MAXProfileID from [Sheet1$] where memberid > 0"
                mobj_SourceDataAdapter.Fill(dtProfileID)
                If dtProfileID.Rows.Count > 0 Then
                    mint_IndProfileID = CInt(mobj_ConversionGateway.IFNull(dtProfileID.Rows(0)("MAXProfileID"), 0)) + 1
                End If
            Else
                ' get starting profileID from destination db
                Dim DestConn As New SqlClient.SqlConnection(mstr_SQLDestinationConnectionString)
                ' This query runs on its own connection, outside any transaction ConvertCoreData
                ' holds.
                DestConn.Open()
                Dim DestAdapt As New SqlDataAdapter
                DestAdapt.SelectCommand = New SqlCommand
                DestAdapt.SelectCommand.Connection = DestConn
                Dim dtProfileID As New DataTable
                DestAdapt.SelectCommand.CommandText = "select max(profileid) as MAXProfileID from profile"
                DestAdapt.Fill(dtProfileID)
                If dtProfileID.Rows.Count > 0 Then
                    mint_IndProfileID = CInt(mobj_ConversionGateway.IFNull(dtProfileID.Rows(0)("MAXProfileID"), 0)) + 1
                End If
            End If
        End If
    End Sub

End Class
