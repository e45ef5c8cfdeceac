' Converts a folder of exported XML files into destination profile, address, membership,
' committee, listing, contact and user records. Rows are staged in typed in-memory tables and each
' table is handed to a conversion gateway object that writes it to the destination database.
' RunConversion drives the run: it loads one DataSet per source file and builds lookup hashtables.
' It then maps each organization and each individual through MapProfileDataRow, whose helpers
' append related rows to the shared destination tables. Class-level ArrayLists of composite keys
' stop those helpers from adding duplicate addresses, affiliations and committee links anywhere in
' the run.
Imports BraraLin
Imports WelviNo
Imports PrisaLin
Imports excel = Microsoft.Office.Interop.Excel


''' <summary>
''' Callers set DestinationConnectionString before InitializeConversion, which builds the gateway
''' from it. They also call SetStatusMessage before RunConversion, because RunConversion writes its
''' first log line and its user load through those two objects.
''' </summary>
Public Class _Conv_Membee
    ''' <summary>
    ''' When True, RunConversion reads only the relationship file, rebuilds the individual profile
    ''' list from the destination database, converts contacts and returns before any other file is
    ''' read. Nothing in the class assigns it after this initializer.
    ''' </summary>
    Private mbol_ConvertContactsOnly As Boolean = False
    ''' <summary>
    ''' When True, RunConversion stops right after listing categories, listings and business
    ''' descriptions, so no committees, profiles or contacts are converted.
    ''' </summary>
    Private mbol_ConvertListingsOnly As Boolean = False
    Private marl_NonUSPostal As New ArrayList(New Object() {"AB", "BC", "MB", "NB", "NL", "NT", "NS", "NU", "ON", "PE", "QC", "SK", "YT"})
    Public Event OnNextProfileRow(ByRef SourceRow As DataRow, ByRef DestinationRow As dsProfile.ProfileRow)
    ''' <summary>
    ''' Created by InitializeConversion. Every Populate call, every IFNull call and the user load go
    ''' through it, so running any conversion step before InitializeConversion fails with a
    ''' NullReferenceException.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    ''' <summary>
    ''' Used as a folder path rather than a database connection: every source read appends a
    ''' backslash and a file name to it and passes the result to DataSet.ReadXml, so it has to name
    ''' the folder that holds the exported XML files.
    ''' </summary>
    Private mstr_SourceConnectionString As String = "" '** EDIT PRIOR TO RUN TIME AND SURROUND WITH QUOTES
    ''' <summary>
    ''' Passed to the gateway constructor and also opened directly with SqlConnection by
    ''' UpdateBusinessDescription and Fill_ContactINDProfiles, so it has to be a SQL Server
    ''' connection string.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""


    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    Public Property SourceConnectionString() As String
        Get
            Return Me.mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            Me.mstr_SourceConnectionString = Value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            Return Me.mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            Me.mstr_DestinationConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' The destination string is read when this runs, so changing DestinationConnectionString
    ''' afterwards does not affect the gateway already built.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            Me.mobj_ConversionGateway = New Belbenix_Conversion(Me.mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Stores the sink that every progress line goes to; RunConversion and AddContacts call
    ''' AddMessage on it without checking for Nothing.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        Me.mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Steps run in the order the data needs: users, then the relationship file (the only file the
    ''' contacts-only path reads), then every other source file, lookup hashtables, listing data,
    ''' committees, organization profiles, individual profiles, the gateway pushes, and finally
    ''' contacts. Any exception is rethrown as a plain Exception whose message is the full text of
    ''' the innermost exception, so callers see only the base type.
    ''' </summary>
    Public Sub RunConversion()
        Try
            Me.mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString().Trim() & " PID:  " & System.Diagnostics.Process.GetCurrentProcess().Id, StatusMessage.MessageType.Message)
            ' Users are written through the gateway before any other XML is read, so a later
            ' failure in the run leaves the user table already populated.
            If Me.mbol_ConvertUsers Then
                Me.Add_Users()
            End If

            Me.mobj_Message.AddMessage("---------------FILL GLOBAL DATA SETS---------------", StatusMessage.MessageType.Message)
            ' InferSchema types every inferred column as a string, so later key comparisons and
            ' hashtable keys taken from these rows work on text.
            Me.mobj_SourceDataset_REL.ReadXml(Me.mstr_SourceConnectionString & "\imrelationship.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("REL", StatusMessage.MessageType.Message)
            ' The contacts-only path has to fill mobj_DestTable_Profile from the database, because
            ' GetContactName searches that table for the name of the person talked with, and no
            ' profiles are mapped in this path.
            If Me.mbol_ConvertContactsOnly Then
                Me.Fill_ContactINDProfiles()
                Me.AddContacts()
                Exit Sub
            End If

            ' Each ReadXml below fills its own DataSet, and later code uses only Tables(0). A
            ' missing file makes ReadXml throw, which aborts the run through the outer catch.
            Me.mobj_SourceDataset_ORG.ReadXml(Me.mstr_SourceConnectionString & "\imorg.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("ORG", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_CON.ReadXml(Me.mstr_SourceConnectionString & "\imcon.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("CON", StatusMessage.MessageType.Message)

            Me.mobj_SourceDataset_CTL.ReadXml(Me.mstr_SourceConnectionString & "\imcontacttypelink.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("CTL", StatusMessage.MessageType.Message)

            Me.mobj_SourceDataset_COP.ReadXml(Me.mstr_SourceConnectionString & "\imconparms.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("COP", StatusMessage.MessageType.Message)
            ' The committee link file is read only when committees are on, and AddCommitteeMember
            ' is reached only under the same flag, so mobj_SourceDataset_COL stays empty
            ' otherwise.
            If Me.mbol_Committees Then
                Me.mobj_SourceDataset_COL.ReadXml(Me.mstr_SourceConnectionString & "\imcomlin.xml", XmlReadMode.InferSchema)
                Me.mobj_Message.AddMessage("COL", StatusMessage.MessageType.Message)

            End If

            Me.mobj_SourceDataset_AD1.ReadXml(Me.mstr_SourceConnectionString & "\imaddad1.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("AD1", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_ORGAD1.ReadXml(Me.mstr_SourceConnectionString & "\imorgad1.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("ORGAD1", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_RELAD1.ReadXml(Me.mstr_SourceConnectionString & "\imrelationshipad1.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("RELAD1", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_AD2.ReadXml(Me.mstr_SourceConnectionString & "\imaddad2.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("AD2", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_ORGAD2.ReadXml(Me.mstr_SourceConnectionString & "\imorgad2.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("ORGAD2", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_RELAD2.ReadXml(Me.mstr_SourceConnectionString & "\imrelationshipad2.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("RELAD2", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_GRP.ReadXml(Me.mstr_SourceConnectionString & "\imgroup.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("GRP", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_CTY.ReadXml(Me.mstr_SourceConnectionString & "\imcty.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("CTY", StatusMessage.MessageType.Message)
            Me.mobj_SourceDataset_SPR.ReadXml(Me.mstr_SourceConnectionString & "\imspr.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("SPR", StatusMessage.MessageType.Message)
            Me.mobj_Message.AddMessage("--------END GLOBAL DATA SETS " & DateTime.Now.ToString().Trim() & "---------", StatusMessage.MessageType.Message)

            ' FillHashTables has to run before MapProfileDataRow, which looks up status names in
            ' mhst_OST, move reasons in mhst_OLR and group names in mhst_GRT.
            Me.FillHashTables()

            ' Categories are pushed before listings. AddListings pushes its rows to the database
            ' before UpdateBusinessDescription runs, because that step issues SQL UPDATEs against
            ' listing rows that must already exist there.
            Me.AddListingCategory()
            Me.AddListings()
            Me.UpdateBusinessDescription()
            If Me.mbol_ConvertListingsOnly Then Exit Sub
            ' AddCommittee runs before any profile is mapped because AddCommitteeMember, called
            ' while individuals are mapped, reads the committee active flags and the committee
            ' table filled here.
            If Me.mbol_Committees Then
                Me.AddCommittee()
            End If

            Dim intPrimaryOrgCount As Int32 = 0
            intPrimaryOrgCount = Me.mobj_SourceDataset_ORG.Tables(0).Rows.Count
            Dim objDataView_ORG As System.Data.DataView = Me.mobj_SourceDataset_ORG.Tables(0).DefaultView
            ' Organizations must be active, of type 'T', have a positive key and a status key
            ' outside mstr_OSTFK_DoNotConvert. mstr_AdditionalORGFilter is appended as it stands,
            ' so a non-empty value must start with its own " and ..." connector. For example, the
            ' default "999" gives "org_ostfk not in(999)".
            objDataView_ORG.RowFilter = " (org_active = 'Y' and org_type = 'T' and org_pk > 0 and org_ostfk not in(" & Me.mstr_OSTFK_DoNotConvert & "))" & Me.mstr_AdditionalORGFilter
            Dim objRow As System.Data.DataRowView
            For Each objRow In objDataView_ORG
                ' Rows with a blank name pass the filter but are skipped here, so they get no
                ' profile and none of the related rows MapProfileDataRow would add.
                If objRow("org_name").ToString().Trim() <> "" Then
                    Me.mobj_Message.AddMessage("ORG " & objRow("org_name").ToString().Trim() & " " & objRow("org_pk").ToString().Trim() & " " & DateTime.Now.ToString().Trim(), StatusMessage.MessageType.Message)
                    Dim objDestRow As dsProfile.ProfileRow = Me.mobj_DestTable_Profile.NewProfileRow()
                    ' Besides filling the new row, MapProfileDataRow appends notes, addresses,
                    ' custom fields, member and activity rows, all keyed by the organization's own
                    ' org_pk.
                    objDestRow = MapProfileDataRow(objRow.Row, objDestRow, True)
                    Me.mobj_DestTable_Profile.Rows.Add(objDestRow)
                End If

            Next

            Dim intPrimaryCONCount As Int32 = 0
            intPrimaryCONCount = Me.mobj_SourceDataset_CON.Tables(0).Rows.Count
            Dim objDataView_CON As System.Data.DataView = Me.mobj_SourceDataset_CON.Tables(0).DefaultView
            ' mstr_AdditionalCONFilter follows the same rule as the organization filter: a
            ' non-empty value must begin with its own " and ..." connector.
            objDataView_CON.RowFilter = " con_active = 'Y'" & mstr_AdditionalCONFilter
            For Each objRow In objDataView_CON
                ' Individuals get sequential IDs from this counter rather than their source key.
                ' The increment comes first and MapProfileDataRow reads the counter, so with the
                ' starting value 25000 the first individual becomes 25001.
                Me.mint_ProfileAutoNumber += 1
                Me.mobj_Message.AddMessage("IND " & objRow("con_lastname").ToString().Trim() & " con_pk " & objRow("con_pk").ToString().Trim() & " " & DateTime.Now.ToString().Trim(), StatusMessage.MessageType.Message)

                Dim objDestRow As dsProfile.ProfileRow = Me.mobj_DestTable_Profile.NewProfileRow()
                objDestRow = MapProfileDataRow(objRow.Row, objDestRow, False)
                Me.mobj_DestTable_Profile.Rows.Add(objDestRow)
            Next

            'add profile related records.
            Me.mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            ' The profile table is pushed ahead of notes, addresses, relations and the other
            ' tables whose rows carry its profile IDs.
            Me.mobj_ConversionGateway.PopulateProfileTable(Me.mobj_DestTable_Profile, True, True, Nothing)
            Me.mobj_ConversionGateway.PopulateProfileNotesTable(Me.mobj_DestTable_ProfileNotes, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateProfileAddressTable(Me.mobj_DestTable_ProfileAddress, False, False, Nothing)
            Me.mobj_ConversionGateway.PopulateProfileRelations(Me.mobj_DestTable_ProfileRelations, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateProfileCustomFieldsTable(Me.mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateMemberTable(Me.mobj_DestTable_Member, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateMemberActivityTable(Me.mobj_DestTable_MemberActivity, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateAffiliationTable(Me.mobj_DestTable_Affiliation, True, False, Nothing)
            Me.mobj_ConversionGateway.PopulateAffProTable(Me.mobj_DestTable_AffPro, False, False, Nothing)
            Me.mobj_ConversionGateway.PopulateCommitteeMemberTable(Me.mobj_DestTable_CommitteeMember, True, False, Nothing)

            ' Contacts come last because GetContactName searches the profile rows mapped above.
            If Me.mbol_AddContacts Then
                Me.AddContacts()
            End If

            Me.mobj_Message.AddMessage("Conversion Completed:  " & DateTime.Now.ToString().Trim(), StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Fills DestRow from one source row and returns the same object. For an organization it copies
    ''' imorg columns, derives status and member flags, adds member activity, notes, custom fields,
    ''' addresses from the three-level join and phone data. For an individual it copies name fields
    ''' and hands the rest to AddINDDetails. Callers must raise mint_ProfileAutoNumber before
    ''' mapping an individual.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal bolIndFromSal As Boolean = False) As dsProfile.ProfileRow
        Try
            ' OrgInd is set first because the branch below reads it back from the row.
            DestRow.OrgInd = blnOrganization

            '*************************CONTACT**************************
            If DestRow.OrgInd Then
                ' Organizations keep their source org_pk as ProfileId, so the related rows added
                ' below, and the relation rows individuals add through rel_parentfk, all point at
                ' this same number.
                DestRow.ProfileId = SourceRow("org_pk")
                DestRow.OrgName = SourceRow("org_name").ToString().Trim()
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow("org_sortname").ToString().Trim()
                DestRow.UC1 = SourceRow("org_number").ToString().Trim()
                DestRow.UC2 = SourceRow("org_type").ToString().Trim()
                DestRow.UC3 = SourceRow("org_active").ToString().Trim()
                DestRow.UC4 = SourceRow("org_ostfk").ToString().Trim()
                DestRow.UC5 = SourceRow("org_repusrfk").ToString().Trim()
                DestRow.DBA = SourceRow("org_dba").ToString().Trim()
                DestRow.EmployeesFT = SourceRow("org_empfull").ToString().Trim()
                DestRow.EmployeesPT = SourceRow("org_emppart").ToString().Trim()
                ' org_number is always stored as custom field 1, even when blank; org_sponsor goes
                ' to custom field 2 only when it is non-blank.
                Me.AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_number").ToString().Trim(), 1)

                If SourceRow("org_sponsor").ToString().Trim() <> "" Then
                    Me.AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_sponsor").ToString().Trim(), 2)
                End If

                ' Status text defaults to "NO STATUS"; a positive org_ostfk replaces it with the
                ' name mhst_OST holds for that key.
                Dim strSourceStatus As String = "NO STATUS"
                If Me.mobj_ConversionGateway.IFNull(SourceRow("org_ostfk"), 0) > 0 Then
                    strSourceStatus = Me.mhst_OST(SourceRow("org_ostfk")).ToString().Trim()

                End If
                DestRow.CustStatus = strSourceStatus

                ' The member and prospect lists hold text keys, so the status key is compared as
                ' trimmed text, and a null key becomes "0", which is in neither list. For example,
                ' org_ostfk "13" sets Member and "28" sets Prospect.
                If Me.marl_OSTFK_Member.Contains(Me.mobj_ConversionGateway.IFNull(SourceRow("org_ostfk"), "0").ToString().Trim()) Then
                    DestRow.Member = True
                End If
                If Me.marl_OSTFK_Prospect.Contains(Me.mobj_ConversionGateway.IFNull(SourceRow("org_ostfk"), "0").ToString().Trim()) Then
                    DestRow.Prospect = True
                End If

                ' Runs after the status and member mapping, so it overrides only CustStatus and
                ' leaves Member and Prospect as already set.
                If Me.mbol_UseCustomStatusBlock = True Then
                    ' 3 and 11 is NO + DRO, which should then
                    ' show as dropped.  Otherwise, status should come from the many-to-one conversion.
                    Select Case mobj_ConversionGateway.IFNull(SourceRow("org_ostfk"), 0)
                        Case 3, 11
                            DestRow.CustStatus = "Dropped"
                        Case Else
                    End Select
                End If
                '*************************Activity**************************
                'just care about imorg.org_olr not imorgadd2.orgadd2_olr
                Dim strOrg_Joined As String = mobj_ConversionGateway.IFNull(SourceRow("org_joined"), "1/1/1900").ToString().Trim()
                ' Date columns may arrive as timestamps with a time part after a "T". Cutting at
                ' the first T keeps only the date part, so "yyyy-mm-ddThh:mm:ss" becomes
                ' "yyyy-mm-dd", which CDate can parse. A null has already become the sentinel
                ' default date string.
                If strOrg_Joined.ToString().ToUpper().Contains("T") Then
                    strOrg_Joined = Left(strOrg_Joined, strOrg_Joined.ToString().ToUpper().IndexOf("T"))
                End If
                ' Members always get a member row and a Joined activity, even when the join date
                ' is the sentinel default. Non-members get a Joined activity only when they have a
                ' real join date later than the sentinel.
                If DestRow.Member Then
                    Me.AddMember(DestRow.ProfileId, CDate(strOrg_Joined))
                    Me.AddMemberActivity(DestRow.ProfileId, CDate(CDate(strOrg_Joined)), 1)
                Else
                    If CDate(strOrg_Joined) > CDate("1/1/1900") Then
                        Me.AddMemberActivity(DestRow.ProfileId, CDate(strOrg_Joined), 1)
                    End If
                End If


                Dim strOrg_Moved As String = mobj_ConversionGateway.IFNull(SourceRow("org_moved"), "1/1/1900").ToString().Trim()
                If strOrg_Moved.ToString().ToUpper().Contains("T") Then
                    strOrg_Moved = Left(strOrg_Moved, strOrg_Moved.ToString().ToUpper().IndexOf("T"))
                End If
                ' A move date counts only when it is later than the sentinel and differs from the
                ' join date. The activity uses type 3, which AddMemberActivity labels Dropped,
                ' with the mhst_OLR name for org_olrfk as its description.
                If CDate(strOrg_Moved) > CDate("1/1/1900") And CDate(strOrg_Moved) <> CDate(strOrg_Joined) Then
                    Dim strTest As String = Me.mhst_OLR(SourceRow("org_olrfk").ToString().Trim())
                    Me.AddMemberActivity(DestRow.ProfileId, CDate(strOrg_Moved), 3, strTest)
                End If
                '*************************END Activity**************************



                Dim strOrg_Beganbus As String = mobj_ConversionGateway.IFNull(SourceRow("org_beganbus"), "1/1/1900").ToString().Trim()
                If strOrg_Beganbus.ToString().ToUpper().Contains("T") Then
                    strOrg_Beganbus = Left(strOrg_Beganbus, strOrg_Beganbus.ToString().ToUpper().IndexOf("T"))
                End If
                ' BirthDate takes the business start date, or the sentinel when the column is
                ' null.
                DestRow.BirthDate = CDate(strOrg_Beganbus)


                'notes
                If SourceRow("org_comments").ToString().Trim() <> "" Then
                    Dim objProfileNotesRow As dsProfileNotes.ProfileNotesRow = Me.mobj_DestTable_ProfileNotes.NewProfileNotesRow()
                    objProfileNotesRow.ProfileID = DestRow.ProfileId
                    objProfileNotesRow.Notes = SourceRow("org_comments").ToString().Trim()
                    Me.mobj_DestTable_ProfileNotes.Rows.Add(objProfileNotesRow)
                End If

                '*************************ADDRESS PHYSICAL/MAILING**************************
                'three levels
                'get all the address joins from orgad1
                Dim objDataView_ORGAD1 As System.Data.DataView = Me.mobj_SourceDataset_ORGAD1.Tables(0).DefaultView
                ' Addresses come through a link table: ORGAD1 rows tie the organization to AD1
                ' address rows. Sorting by the linked address key in descending order decides
                ' which address is seen last and so ends up on the profile row.
                objDataView_ORGAD1.RowFilter = " orgad1_orgfk = " & SourceRow("org_pk")
                objDataView_ORGAD1.Sort = "orgad1_ad1fk desc"
                'get the address level at1 = 3 first
                Dim objDataView_AD1 As System.Data.DataView = Me.mobj_SourceDataset_AD1.Tables(0).DefaultView
                Dim objRow As System.Data.DataRowView
                Dim objRow_ORGAD1 As System.Data.DataRowView
                Dim objRow_AD1 As System.Data.DataRowView

                'save the first address row found for the address/city/state/zip for the profile row
                Dim intSPRFK As Int32 = 0
                Dim strAddress1 As String = ""
                Dim strAddress2 As String = ""
                Dim strCity As String = ""
                Dim strState As String = ""
                Dim strZip As String = ""
                Dim strZipExt As String = ""
                Dim strHasAddress As String = ""

                ' Shared across all links of this organization, so once any type 3 or type 1
                ' address has been seen, later type 1 addresses no longer replace the saved
                ' values.
                Dim blnHasAddress As Boolean = False

                For Each objRow_ORGAD1 In objDataView_ORGAD1
                    ' Each link is checked three times against active AD1 rows: address type 3
                    ' maps to Physical (type ID 5), type 1 to Mailing (ID 2) and type 2 to Billing
                    ' (ID 4). The filter also pins ad1_pk, so each pass sees only rows with the
                    ' linked key.
                    objDataView_AD1.RowFilter = " ad1_at1fk = 3 and ad1_active = 'Y' and ad1_pk = " & objRow_ORGAD1("orgad1_ad1fk")
                    If objDataView_AD1.Count > 0 Then
                        blnHasAddress = True
                        For Each objRow_AD1 In objDataView_AD1
                            strAddress1 = objRow_AD1("ad1_address1").ToString().Trim()
                            Me.marl_Address.Add(strAddress1.ToUpper() & DestRow.ProfileId.ToString())
                            If Not Me.marl_Address.Contains(objRow_AD1("ad1_address1").ToString().ToUpper().Trim() & DestRow.ProfileId.ToString()) Then
                                Dim objDestTableRow As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow()
                                objDestTableRow.ProfileID = DestRow.ProfileId
                                objDestTableRow.AddressType = "Physical"
                                objDestTableRow.AddressTypeID = 5
                                objDestTableRow.Descr = objRow_ORGAD1("orgad1_main")
                                objDestTableRow.Address1 = objRow_AD1("ad1_address1").ToString().Trim()
                                If objRow_AD1("ad1_address2").ToString().Trim().ToUpper().StartsWith("P.O.") Or objRow_AD1("ad1_address2").ToString().ToUpper().ToUpper.StartsWith("PO") Then
                                    objDestTableRow.Address2 = ""
                                Else
                                    objDestTableRow.Address2 = objRow_AD1("ad1_address2").ToString().Trim()
                                End If
                                'city
                                objDestTableRow.City = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                                'state
                                intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                                objDestTableRow.State = Me.GetState(intSPRFK)
                                'zip
                                If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                    objDestTableRow.ZipExt = ""
                                ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                    If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                        objDestTableRow.ZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                    Else
                                        objDestTableRow.ZipExt = ""
                                    End If
                                Else
                                    objDestTableRow.Zip = ""
                                    objDestTableRow.ZipExt = ""
                                End If

                                objDestTableRow.Country = ""
                                objDestTableRow.County = ""
                                objDestTableRow.DateChanged = DateTime.Now
                                objDestTableRow.DateCreated = DateTime.Now
                                objDestTableRow.EndDate = CDate("1/1/1900")
                                objDestTableRow.ProfileDefault = False
                                objDestTableRow.StartDate = CDate("1/1/1900")
                                Me.mobj_DestTable_ProfileAddress.Rows.Add(objDestTableRow)

                                Me.marl_Address.Add(objDestTableRow.Address1.ToUpper() & objDestTableRow.ProfileID.ToString())
                            End If

                            'second address line
                            If objRow_AD1("ad1_address2").ToString().ToUpper().StartsWith("P.O.") Or objRow_AD1("ad1_address2").ToString().ToUpper().StartsWith("PO") Or objRow_AD1("ad1_address2").ToString().ToUpper().StartsWith("P. O.") Then
                                'add mailing address
                                strAddress2 = ""

                                Dim objDestMailingTableRow As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow()
                                objDestMailingTableRow.ProfileID = DestRow.ProfileId
                                objDestMailingTableRow.AddressType = "Mailing"
                                objDestMailingTableRow.AddressTypeID = 2
                                'did not use through validation to allow for duplicate records
                                objDestMailingTableRow.Descr = objRow_ORGAD1("orgad1_main")
                                objDestMailingTableRow.Address1 = objRow_AD1("ad1_address2").ToString().Trim()
                                objDestMailingTableRow.Address2 = ""
                                'city
                                objDestMailingTableRow.City = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                                'state
                                intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                                objDestMailingTableRow.State = Me.GetState(intSPRFK)
                                'zip
                                If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                    objDestMailingTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                    objDestMailingTableRow.ZipExt = ""
                                ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                    objDestMailingTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                    If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                        objDestMailingTableRow.ZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                    Else
                                        objDestMailingTableRow.ZipExt = ""
                                    End If
                                Else
                                    objDestMailingTableRow.Zip = ""
                                    objDestMailingTableRow.ZipExt = ""
                                End If

                                objDestMailingTableRow.Country = ""
                                objDestMailingTableRow.County = ""
                                objDestMailingTableRow.DateChanged = DateTime.Now
                                objDestMailingTableRow.DateCreated = DateTime.Now
                                objDestMailingTableRow.EndDate = CDate("1/1/1900")
                                objDestMailingTableRow.ProfileDefault = False
                                objDestMailingTableRow.StartDate = CDate("1/1/1900")
                                Me.mobj_DestTable_ProfileAddress.Rows.Add(objDestMailingTableRow)

                                Me.marl_Address.Add(objDestMailingTableRow.Address1.ToUpper() & objDestMailingTableRow.ProfileID.ToString())
                            Else
                                strAddress2 = objRow_AD1("ad1_address2").ToString().Trim()
                            End If

                            'city
                            strCity = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                            'state
                            intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                            strState = Me.GetState(intSPRFK)

                            'zip
                            If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                strZip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                strZipExt = ""
                            ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                strZip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                    strZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                Else
                                    strZipExt = ""
                                End If
                            Else
                                strZip = ""
                                strZipExt = ""
                            End If
                            ' UC6 records which kind of address fed the profile row: "Phys" here,
                            ' "Mail" in the type 1 pass, or empty when the organization has
                            ' neither.
                            strHasAddress = "Phys"
                            Me.marl_Address.Add(DestRow.Address1.ToUpper() & DestRow.ProfileId.ToString())
                        Next

                    End If

                    objDataView_AD1.RowFilter = " ad1_at1fk = 1 and ad1_active = 'Y' and ad1_pk = " & objRow_ORGAD1("orgad1_ad1fk")
                    If objDataView_AD1.Count > 0 Then
                        For Each objRow_AD1 In objDataView_AD1
                            'save for profile table if first row added?
                            If Not blnHasAddress Then
                                ' Only the first type 1 address seen, and only when no type 3
                                ' address came earlier for this organization, supplies the profile
                                ' row values.
                                blnHasAddress = True
                                strAddress1 = objRow_AD1("ad1_address1").ToString().Trim()
                                strAddress2 = objRow_AD1("ad1_address2").ToString().Trim()
                                'city
                                strCity = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                                'state
                                intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                                strState = Me.GetState(intSPRFK)
                                'zip
                                If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                    strZip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                    strZipExt = ""
                                ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                    strZip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                    If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                        strZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                    Else
                                        strZipExt = ""
                                    End If
                                Else
                                    strZip = ""
                                    strZipExt = ""
                                End If
                                strHasAddress = "Mail"
                                Me.marl_Address.Add(DestRow.Address1.ToUpper() & DestRow.ProfileId.ToString())
                            End If
                            If Not Me.marl_Address.Contains(objRow_AD1("ad1_address1").ToString().ToUpper().Trim() & DestRow.ProfileId.ToString()) Then
                                Dim objDestTableRow As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow()
                                objDestTableRow.ProfileID = DestRow.ProfileId
                                objDestTableRow.AddressType = "Mailing"
                                objDestTableRow.AddressTypeID = 2
                                objDestTableRow.Descr = objRow_ORGAD1("orgad1_main")
                                objDestTableRow.Address1 = objRow_AD1("ad1_address1").ToString().Trim()
                                objDestTableRow.Address2 = objRow_AD1("ad1_address2").ToString().Trim()
                                'city
                                objDestTableRow.City = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                                'state
                                intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                                objDestTableRow.State = Me.GetState(intSPRFK)
                                'zip
                                If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                    objDestTableRow.ZipExt = ""
                                ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                    If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                        objDestTableRow.ZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                    Else
                                        objDestTableRow.ZipExt = ""
                                    End If
                                Else
                                    objDestTableRow.Zip = ""
                                    objDestTableRow.ZipExt = ""
                                End If

                                objDestTableRow.Country = ""
                                objDestTableRow.County = ""
                                objDestTableRow.DateChanged = DateTime.Now
                                objDestTableRow.DateCreated = DateTime.Now
                                objDestTableRow.EndDate = CDate("1/1/1900")
                                objDestTableRow.ProfileDefault = False
                                objDestTableRow.StartDate = CDate("1/1/1900")
                                Me.mobj_DestTable_ProfileAddress.Rows.Add(objDestTableRow)
                                Me.marl_Address.Add(objDestTableRow.Address1.ToUpper() & objDestTableRow.ProfileID.ToString())
                            End If
                        Next

                    End If

                    objDataView_AD1.RowFilter = " ad1_at1fk = 2 and ad1_active = 'Y' and ad1_pk = " & objRow_ORGAD1("orgad1_ad1fk")
                    If objDataView_AD1.Count > 0 Then
                        For Each objRow_AD1 In objDataView_AD1
                            If Not Me.marl_Address.Contains(objRow_AD1("ad1_address1").ToString().ToUpper().Trim() & DestRow.ProfileId.ToString()) Then
                                Dim objDestTableRow As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow()
                                objDestTableRow.ProfileID = DestRow.ProfileId
                                objDestTableRow.AddressType = "Billing"
                                objDestTableRow.AddressTypeID = 4
                                objDestTableRow.Descr = objRow_ORGAD1("orgad1_main")
                                objDestTableRow.Address1 = objRow_AD1("ad1_address1").ToString().Trim()
                                objDestTableRow.Address2 = objRow_AD1("ad1_address2").ToString().Trim()
                                'city
                                objDestTableRow.City = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                                'state
                                intSPRFK = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                                objDestTableRow.State = Me.GetState(intSPRFK)
                                'zip
                                If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim()
                                    objDestTableRow.ZipExt = ""
                                ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                                    objDestTableRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                                    If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                        objDestTableRow.ZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                                    Else
                                        objDestTableRow.ZipExt = ""
                                    End If
                                Else
                                    objDestTableRow.Zip = ""
                                    objDestTableRow.ZipExt = ""
                                End If
                                objDestTableRow.Country = ""
                                objDestTableRow.County = ""
                                objDestTableRow.DateChanged = DateTime.Now
                                objDestTableRow.DateCreated = DateTime.Now
                                objDestTableRow.EndDate = CDate("1/1/1900")
                                objDestTableRow.ProfileDefault = False
                                objDestTableRow.StartDate = CDate("1/1/1900")
                                Me.mobj_DestTable_ProfileAddress.Rows.Add(objDestTableRow)
                                Me.marl_Address.Add(objDestTableRow.Address1.ToUpper() & objDestTableRow.ProfileID.ToString())

                            End If
                        Next
                    End If
                Next
                'add the saved address values
                DestRow.Address1 = strAddress1
                ' Copied only after every link has been walked, so the final values follow the
                ' physical-over-mailing rule. An organization with no address ends up with empty
                ' strings in all of these fields.
                DestRow.Address2 = strAddress2
                DestRow.City = strCity
                DestRow.State = strState
                DestRow.Zip = strZip
                DestRow.ZipExt = strZipExt
                DestRow.UC6 = strHasAddress

                '*************************TELECOM-GENERAL**************************
                Dim objDataView_ORGAD2 As System.Data.DataView = Me.mobj_SourceDataset_ORGAD2.Tables(0).DefaultView
                ' Only links flagged main feed the phone fields, and each matching AD2 row
                ' overwrites them, so with several main links the last one visited wins. For
                ' organizations the toll-free column goes into HomePhone.
                objDataView_ORGAD2.RowFilter = " orgad2_main = 'Y' and orgad2_orgfk = " & SourceRow("org_pk")
                For Each objRow In objDataView_ORGAD2
                    Dim objDataView_AD2 As System.Data.DataView = Me.mobj_SourceDataset_AD2.Tables(0).DefaultView
                    objDataView_AD2.RowFilter = " ad2_pk = " & objRow("ORGAD2_ad2fk")
                    For Each objRow_AD2 As System.Data.DataRowView In objDataView_AD2
                        DestRow.WorkPhone = objRow_AD2("ad2_phone1").ToString().Trim()
                        DestRow.Ext = objRow_AD2("ad2_phone1ext").ToString().Trim()
                        DestRow.Fax = objRow_AD2("ad2_fax").ToString().Trim()
                        DestRow.HomePhone = objRow_AD2("ad2_toll").ToString().Trim()
                        DestRow.Website = objRow_AD2("ad2_url").ToString().Trim()
                        DestRow.Email = objRow_AD2("ad2_email").ToString().Trim()

                        'preferred contact
                        Select Case Me.mobj_ConversionGateway.IFNull(objRow_AD2("ad2_pmcfk"), 0)
                            ' Codes 1 to 4 map to Letter, FAX, E-Mail and Do Not Contact, and code
                            ' 4 also sets NoEmail and NoFax. Any other value, including a null
                            ' read as 0, leaves PreferedContact untouched.
                            Case 1
                                DestRow.PreferedContact = "Letter"
                            Case 2
                                DestRow.PreferedContact = "FAX"
                            Case 3
                                DestRow.PreferedContact = "E-Mail"
                            Case 4
                                DestRow.PreferedContact = "Do Not Contact"
                                DestRow.NoEmail = True
                                DestRow.NoFax = True
                        End Select

                        ' An ad2_fwnfk value of 4 sets NoFax whatever the preferred contact code
                        ' is.
                        If Me.mobj_ConversionGateway.IFNull(objRow_AD2("ad2_fwnfk"), 0) = 4 Then
                            DestRow.NoFax = True
                        End If
                    Next


                Next
                'end org
            Else
                'add individual
                DestRow.ProfileId = Me.mint_ProfileAutoNumber
                ' UC1 keeps the source contact key and UC2 the con_orgfk value. AddINDDetails
                ' matches con_orgfk against rel_childfk, and GetContactName later finds this
                ' person by comparing its argument with UC2.
                DestRow.UC1 = SourceRow("con_pk").ToString().Trim()
                DestRow.UC2 = SourceRow("con_orgfk").ToString().Trim()

                ' Nulls become empty strings, so ReportName and ASF below always build. A contact
                ' with no first name gets a ReportName starting with a space and an ASF ending in
                ' ", ".
                DestRow.FirstName = Me.mobj_ConversionGateway.IFNull(SourceRow("con_firstname"), "").ToString().Trim()
                DestRow.LastName = Me.mobj_ConversionGateway.IFNull(SourceRow("con_lastname"), "").ToString().Trim()
                DestRow.Prefix = Me.mobj_ConversionGateway.IFNull(SourceRow("con_prefix"), "").ToString().Trim()
                DestRow.Mi = Me.mobj_ConversionGateway.IFNull(SourceRow("con_initial"), "").ToString().Trim()
                DestRow.Suffix = Me.mobj_ConversionGateway.IFNull(SourceRow("con_suffix"), "").ToString().Trim()
                DestRow.SalInformal = Me.mobj_ConversionGateway.IFNull(SourceRow("con_salutation"), "").ToString().Trim()
                DestRow.SalFormal = Me.mobj_ConversionGateway.IFNull(SourceRow("con_formalsalutation"), "").ToString().Trim()

                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName


                ' AddINDDetails fills the rest of the row (title, address, phones) and adds
                ' relation, note, affiliation and committee rows keyed by DestRow.ProfileId, so
                ' the ID must be set before this call.
                Me.AddINDDetails(SourceRow("con_orgfk"), DestRow)

            End If

            ' These defaults apply to both organizations and individuals.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = DateTime.Now
            DestRow.DateChanged = DateTime.Now
            Return DestRow
        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the innermost exception's full text, which
            ' RunConversion's own catch then wraps again.
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Function

    ''' <summary>
    ''' Adds one member row per call; MapProfileDataRow calls it only for organizations whose status
    ''' key is in the member list.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Int32, ByVal dteMemberSinceDate As Date)
        Try
            Dim objDestRow As dsMember.MemberRow = Me.mobj_DestTable_Member.NewMemberRow()
            objDestRow.ProfileID = intProfileID
            objDestRow.MemberSince = dteMemberSinceDate
            objDestRow.DateCreated = DateTime.Now
            objDestRow.DateChanged = DateTime.Now
            Me.mobj_DestTable_Member.Rows.Add(objDestRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Takes the date as text and converts it with CDate, so a Date argument makes a round trip
    ''' through a string. Only type IDs 1 and 3 get an ActivityType and description; any other ID
    ''' leaves them unset.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Int32, ByVal dteActivityDate As String, ByVal intActivityTypeID As Int32, Optional ByVal strDescr As String = "")
        Dim objDestRow As dsMemberActivity.MemberActivityRow = Me.mobj_DestTable_MemberActivity.NewMemberActivityRow()
        objDestRow.ProfileID = intProfileID
        objDestRow.ActivityTypeID = intActivityTypeID
        Select Case objDestRow.ActivityTypeID
            Case 1
                objDestRow.ActivityType = "Joined"
                objDestRow.Descr = "Initial Member Signup"
            Case 3
                objDestRow.ActivityType = "Dropped"
                objDestRow.Descr = strDescr
        End Select
        objDestRow.ActivityDate = CDate(dteActivityDate)
        objDestRow.DateChanged = DateTime.Now
        objDestRow.DateCreated = DateTime.Now
        objDestRow.ChangedBy = "wc conversion"
        Me.mobj_DestTable_MemberActivity.Rows.Add(objDestRow)
    End Sub

    ''' <summary>
    ''' Adds one custom field value per call with no dedup, so mapping the same organization twice
    ''' adds its fields twice.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Int32, ByVal strFieldValue As String, ByVal CustomFieldID As Int32)
        Try
            Dim objDestRow As dsProfileCustomFields.ProfileCustomFieldsRow = Me.mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow()
            objDestRow.CustomFieldID = CustomFieldID
            objDestRow.ProfileID = intProfileID
            objDestRow.FieldValue = strFieldValue
            Me.mobj_DestTable_ProfileCustomFields.Rows.Add(objDestRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Destination staging tables: the mapping methods append rows here, and RunConversion hands
    ''' each table to the gateway in one push after all profiles are mapped. Listings, categories,
    ''' committees and contacts are pushed by their own methods.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable

    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Maps a committee key to "True" or "False" text. AddCommittee writes it, and
    ''' AddCommitteeMember reads it to force members of an inactive committee to inactive.
    ''' </summary>
    Private mhst_CommitteeActive As New Hashtable

    Private mobj_DestTable_Contact As New dsContact.ContactDataTable

    ''' <summary>
    ''' Last ID given to an individual profile. It is incremented before each use, so individual IDs
    ''' start at 25001, while organizations keep their own source keys.
    ''' </summary>
    Private mint_ProfileAutoNumber As Int32 = 25000

    ''' <summary>
    ''' One DataSet per source XML file, each read once by RunConversion and then queried through
    ''' its first table's DefaultView. DefaultView is a single shared view per table, so setting
    ''' RowFilter replaces any earlier filter, and nested loops have to walk different tables.
    ''' </summary>
    Private mobj_SourceDataset_ORG As New DataSet
    Private mobj_SourceDataset_CON As New DataSet
    Private mobj_SourceDataset_REL As New DataSet
    Private mobj_SourceDataset_REP As New DataSet
    Private mobj_SourceDataset_CTL As New DataSet
    Private mobj_SourceDataset_COL As New DataSet
    Private mobj_SourceDataset_COP As New DataSet
    Private mobj_SourceDataset_AD1 As New DataSet
    Private mobj_SourceDataset_ORGAD1 As New DataSet
    Private mobj_SourceDataset_RELAD1 As New DataSet
    Private mobj_SourceDataset_AD2 As New DataSet
    Private mobj_SourceDataset_ORGAD2 As New DataSet
    Private mobj_SourceDataset_RELAD2 As New DataSet
    Private mobj_SourceDataset_GRP As New DataSet
    Private mobj_SourceDataset_CTY As New DataSet
    Private mobj_SourceDataset_SPR As New DataSet

    ''' <summary>
    ''' Inserted inside "not in(...)" in the organization filter, so it must be a comma-separated
    ''' list of keys, for example "999" or "999, 998".
    ''' </summary>
    Private mstr_OSTFK_DoNotConvert As String = "999"
    ''' <summary>
    ''' Status keys, held as text, that mark an organization as a member or a prospect; they are
    ''' compared with the trimmed org_ostfk value.
    ''' </summary>
    Private marl_OSTFK_Member As New ArrayList(New Object() {"1", "13", "30", "31"})
    Private marl_OSTFK_Prospect As New ArrayList(New Object() {"28"})

    ''' <summary>
    ''' AffCodeTypeID given to the affiliations AddINDDetails creates for groups.
    ''' </summary>
    Private mint_AffCodeTypeIDforGroups As Int32 = 2
    ''' <summary>
    ''' Lookup tables keyed by source primary keys as loaded from XML, filled by FillHashTables and
    ''' AddContacts. Hashtable.Add throws on a repeated key, so each loader can run only once per
    ''' instance and no source file may repeat a key.
    ''' </summary>
    Private mhst_OST As New Hashtable
    Private mhst_AT1 As New Hashtable
    Private mhst_TCT As New Hashtable
    Private mhst_TCC As New Hashtable
    Private mhst_RPV As New Hashtable
    Private mhst_GRT As New Hashtable
    Private mhst_CMP As New Hashtable
    Private mhst_OLR As New Hashtable

    Private marl_Address As New ArrayList

    ''' <summary>
    ''' Loads each lookup file from the source folder into its hashtable. It throws a named
    ''' exception when ReadXml produces no table, for example for an empty file. Committee positions
    ''' are loaded only when committees are on. The function declares no return type and returns
    ''' nothing.
    ''' </summary>
    Public Function FillHashTables()
        Dim objDataSet As New DataSet
        objDataSet.ReadXml(Me.mstr_SourceConnectionString & "\imorgsta.xml", XmlReadMode.InferSchema)

        If objDataSet.Tables.Count = 0 Then
            Throw New Exception("No IMORGSTA data found.")
        End If

        Dim objRow As DataRow
        For Each objRow In objDataSet.Tables(0).Rows
            ' Keys are the ost_pk values as read, which under the inferred schema are strings,
            ' matching the string org_ostfk that MapProfileDataRow uses as the lookup key.
            Me.mhst_OST.Add(objRow("ost_pk"), objRow("ost_name").ToString().Trim())
        Next

        Dim objDataSet_AD1TYPE As New DataSet()
        objDataSet_AD1TYPE.ReadXml(Me.mstr_SourceConnectionString & "\imaddad1type.xml", XmlReadMode.InferSchema)
        If objDataSet_AD1TYPE.Tables.Count = 0 Then
            Throw New Exception("No ADD1TYPE data found.")
        End If
        Dim objRow_AD1TYPE As DataRow
        For Each objRow_AD1TYPE In objDataSet_AD1TYPE.Tables(0).Rows
            Me.mhst_AT1.Add(objRow_AD1TYPE("at1_pk"), objRow_AD1TYPE("at1_name").ToString().Trim())
        Next

        Dim objDataSet_GroupTypes As New DataSet()
        objDataSet_GroupTypes.ReadXml(Me.mstr_SourceConnectionString & "\imgrouptype.xml", XmlReadMode.InferSchema)
        If objDataSet_GroupTypes.Tables.Count = 0 Then
            Throw New Exception("No group types data found.")
        End If
        objDataSet_GroupTypes.Tables(0).DefaultView.RowFilter = "grt_active = 'Y'"
        Dim objRow_GroupTypes As DataRow
        For Each objRow_GroupTypes In objDataSet_GroupTypes.Tables(0).Rows
            Me.mhst_GRT.Add(objRow_GroupTypes("grt_pk"), objRow_GroupTypes("grt_name").ToString().Trim())
        Next

        If Me.mbol_Committees Then
            Dim objDataSet_CommitteePositions As New DataSet()
            objDataSet_CommitteePositions.ReadXml(Me.mstr_SourceConnectionString & "\imcompos.xml", XmlReadMode.InferSchema)
            If objDataSet_CommitteePositions.Tables.Count = 0 Then
                Throw New Exception("No committee positions data found.")
            End If
            objDataSet_CommitteePositions.Tables(0).DefaultView.RowFilter = "cmp_active = 'Y'"
            Dim objRow_CommitteePositions As DataRow
            For Each objRow_CommitteePositions In objDataSet_CommitteePositions.Tables(0).Rows
                Me.mhst_CMP.Add(objRow_CommitteePositions("cmp_pk"), objRow_CommitteePositions("cmp_name").ToString().Trim())
            Next
        End If

        Dim objDataSet_OLR As New DataSet()
        objDataSet_OLR.ReadXml(Me.mstr_SourceConnectionString & "\imolstre.xml", XmlReadMode.InferSchema)
        If objDataSet_OLR.Tables.Count = 0 Then
            Throw New Exception("No IMOLSTRE data found.")
        End If
        Dim objRow_OLR As DataRow
        For Each objRow_OLR In objDataSet_OLR.Tables(0).Rows
            Me.mhst_OLR.Add(objRow_OLR("olr_pk"), objRow_OLR("olr_name").ToString().Trim())
        Next
    End Function

    ''' <summary>
    ''' Filters the shared CTY view to one key and returns the trimmed name of the last matching
    ''' row, or an empty string when no row matches.
    ''' </summary>
    Public Function GetCity(ByVal intCtyPK As Integer) As String
        Try
            Dim strName As String = ""
            Dim objDataView As System.Data.DataView = Me.mobj_SourceDataset_CTY.Tables(0).DefaultView
            objDataView.RowFilter = " cty_pk = " & intCtyPK
            For Each objRow As System.Data.DataRowView In objDataView
                strName = objRow("cty_name").ToString().Trim()
            Next
            Return strName
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Function
    ''' <summary>
    ''' Uses the same lookup as GetCity but returns cty_sprfk of the last matching row, or 0 when
    ''' none matches or the column is null. GetState then turns that key into a code.
    ''' </summary>
    Public Function GetSPRFK(ByVal intCtyPK As Integer) As Integer
        Try
            Dim intSpr_pk As Integer = 0
            Dim objDataView As System.Data.DataView = Me.mobj_SourceDataset_CTY.Tables(0).DefaultView
            objDataView.RowFilter = " cty_pk = " & intCtyPK
            For Each objRow As System.Data.DataRowView In objDataView
                intSpr_pk = Me.mobj_ConversionGateway.IFNull(objRow("cty_sprfk"), 0)
            Next
            Return intSpr_pk
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Function

    ''' <summary>
    ''' Returns spr_code for the key, or an empty string when no row matches. An address's State
    ''' therefore takes two lookups: city key to cty_sprfk, then that key to spr_code.
    ''' </summary>
    Public Function GetState(ByVal intSprPK As Integer) As String
        Try
            Dim strName As String = ""
            Dim objDataView As System.Data.DataView = Me.mobj_SourceDataset_SPR.Tables(0).DefaultView
            objDataView.RowFilter = " spr_pk = " & intSprPK
            For Each objRow As System.Data.DataRowView In objDataView
                strName = objRow("spr_code").ToString().Trim()
            Next
            Return strName
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Function

    ''' <summary>
    ''' intChildPK is the individual's con_orgfk. The relations taken are active, have a positive
    ''' parent, have this key as child, and are either type 2 with a different parent or type 1
    ''' pointing at itself. Type 2 relations supply title, notes, main address, phones, a two-way
    ''' Employer/Employee relation, contact-type and group affiliations, and committee links; type 1
    ''' relations add only committee links with no organization.
    ''' </summary>
    Private Sub AddINDDetails(ByVal intChildPK As Integer, ByVal DestRow As dsProfile.ProfileRow)
        Dim objDataView As System.Data.DataView = Me.mobj_SourceDataset_REL.Tables(0).DefaultView

        objDataView.RowFilter = " ((rel_typfk = 2 and rel_parentfk <> rel_childfk) or (rel_typfk = 1 and rel_parentfk = rel_childfk)) and rel_parentfk > 0 and rel_active = 'Y' and rel_childfk = " & intChildPK

        For Each objRow As System.Data.DataRowView In objDataView
            If objRow("rel_typfk") = 2 Then
                Dim objDataView_COP As System.Data.DataView = Me.mobj_SourceDataset_COP.Tables(0).DefaultView
                objDataView_COP.RowFilter = " cop_active = 'Y' and cop_relfk = " & objRow("rel_pk")
                For Each objRowCOP As System.Data.DataRowView In objDataView_COP
                    ' With several active COP rows the last one's title wins, while every
                    ' non-blank comment becomes its own note row.
                    DestRow.Title = objRowCOP("cop_title").ToString().Trim()
                    If objRowCOP("cop_comments").ToString().Trim() <> "" Then
                        Dim objProfileNotesRow As dsProfileNotes.ProfileNotesRow = Me.mobj_DestTable_ProfileNotes.NewProfileNotesRow()
                        objProfileNotesRow.ProfileID = DestRow.ProfileId
                        objProfileNotesRow.Notes = objRowCOP("cop_comments").ToString().Trim()
                        Me.mobj_DestTable_ProfileNotes.Rows.Add(objProfileNotesRow)
                    End If
                Next

                '*************************ADDRESS PHYSICAL/MAILING**************************
                'three levels
                Dim objDataView_RELAD1 As System.Data.DataView = Me.mobj_SourceDataset_RELAD1.Tables(0).DefaultView
                'get the primary address
                objDataView_RELAD1.RowFilter = " relad1_main = 'Y' and relad1_relfk = " & objRow("rel_pk")
                ' Only main links are read, and each matching AD1 row overwrites the address
                ' fields, so the last one wins. Unlike organizations, individuals get no separate
                ' address rows and no PO box split.
                For Each objRow_RELAD1 As System.Data.DataRowView In objDataView_RELAD1
                    Dim objDataView_AD1 As System.Data.DataView = Me.mobj_SourceDataset_AD1.Tables(0).DefaultView
                    objDataView_AD1.RowFilter = " ad1_pk = " & objRow_RELAD1("relad1_ad1fk")
                    For Each objRow_AD1 As System.Data.DataRowView In objDataView_AD1
                        DestRow.Address1 = objRow_AD1("ad1_address1").ToString().Trim()
                        DestRow.Address2 = objRow_AD1("ad1_address2").ToString().Trim()
                        'city
                        DestRow.City = Me.GetCity(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))

                        'state
                        Dim intSPRFK As Integer = Me.GetSPRFK(Me.mobj_ConversionGateway.IFNull(objRow_AD1("ad1_ctyfk"), 0))
                        DestRow.State = Me.GetState(intSPRFK)
                        'zip
                        If Not IsNumeric(objRow_AD1("ad1_postalcode").ToString().Trim()) Then
                            DestRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim()
                            DestRow.ZipExt = ""
                        ElseIf Len(objRow_AD1("ad1_postalcode").ToString().Trim()) >= 5 Then
                            DestRow.Zip = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(0, 5)
                            If Len(objRow_AD1("ad1_postalcode").ToString().Trim()) > 6 Then
                                DestRow.ZipExt = objRow_AD1("ad1_postalcode").ToString().Trim().Substring(6)
                            Else
                                DestRow.ZipExt = ""
                            End If
                        Else
                            DestRow.Zip = ""
                            DestRow.ZipExt = ""
                        End If

                    Next
                Next

                '*************************END ADDRESS PHYSICAL**************************

                '*************************TELECOM-GENERAL**************************
                Dim objDataView_RELAD2 As System.Data.DataView = Me.mobj_SourceDataset_RELAD2.Tables(0).DefaultView
                objDataView_RELAD2.RowFilter = " relad2_main = 'Y' and relad2_relfk = " & objRow("rel_pk")
                For Each objRow_RELAD2 As System.Data.DataRowView In objDataView_RELAD2
                    Dim objDataView_AD2 As System.Data.DataView = Me.mobj_SourceDataset_AD2.Tables(0).DefaultView
                    objDataView_AD2.RowFilter = " ad2_pk = " & objRow_RELAD2("relad2_ad2fk")
                    For Each objRow_AD2 As System.Data.DataRowView In objDataView_AD2
                        DestRow.WorkPhone = objRow_AD2("ad2_phone1").ToString().Trim()
                        DestRow.Ext = objRow_AD2("ad2_phone1ext").ToString().Trim()
                        DestRow.Fax = objRow_AD2("ad2_fax").ToString().Trim()
                        ' For individuals HomePhone comes from ad2_phone2 and CellPhone from
                        ' ad2_cellular, whereas the organization branch uses the toll-free column.
                        DestRow.HomePhone = objRow_AD2("ad2_phone2").ToString().Trim()
                        DestRow.CellPhone = objRow_AD2("ad2_cellular").ToString().Trim()
                        DestRow.Website = objRow_AD2("ad2_url").ToString().Trim()
                        DestRow.Email = objRow_AD2("ad2_email").ToString().Trim()

                        'preferred contact
                        Select Case Me.mobj_ConversionGateway.IFNull(objRow_AD2("ad2_pmcfk"), 0)
                            Case 1
                                DestRow.PreferedContact = "Letter"
                            Case 2
                                DestRow.PreferedContact = "FAX"
                            Case 3
                                DestRow.PreferedContact = "E-Mail"
                            Case 4
                                DestRow.PreferedContact = "Do Not Contact"
                                DestRow.NoEmail = True
                                DestRow.NoFax = True
                        End Select

                        If Me.mobj_ConversionGateway.IFNull(objRow_AD2("ad2_fwnfk"), 0) = 4 Then
                            DestRow.NoFax = True
                        End If
                    Next


                Next
                '*************************CONTACT RELATIONSHIP**************************

                Dim ProfileRelations As dsProfileRelations.ProfileRelationsRow = Me.mobj_DestTable_ProfileRelations.NewProfileRelationsRow()
                ' Two rows are built per relation: one from the employer (rel_parentfk) to this
                ' individual, and an inverse one from the individual back, with type IDs and names
                ' swapped.
                Dim dsrRelBack As dsProfileRelations.ProfileRelationsRow = Me.mobj_DestTable_ProfileRelations.NewProfileRelationsRow()

                ' The parent key is used directly as a profile ID, which works because
                ' organization profiles keep org_pk as ProfileId.
                ProfileRelations.ProfileID = objRow("rel_parentfk")
                ProfileRelations.RelProfileID = DestRow.ProfileId
                ProfileRelations.RelationTypeID = 1
                ProfileRelations.RelationType = "Employer"
                ProfileRelations.InvRelationTypeID = 2
                ProfileRelations.InvRelationType = "Employee"
                ProfileRelations.MainContact = False
                ProfileRelations.ReceivesCommunication = True
                ' Title is read here, after the COP loop above has set DestRow.Title, so the order
                ' of those blocks matters.
                ProfileRelations.Title = DestRow.Title
                ProfileRelations.DateChanged = DateTime.Now
                ProfileRelations.DateCreated = DateTime.Now

                Dim objDataView_CTL As System.Data.DataView = Me.mobj_SourceDataset_CTL.Tables(0).DefaultView
                objDataView_CTL.RowFilter = " ctl_active = 'Y' and ctl_relfk = " & objRow("rel_pk")
                ' Contact types are applied before the relation row is added, so a type 1 link can
                ' still set MainContact. Types 2 to 7 each give the individual an affiliation
                ' named after the role, and other values are ignored.
                For Each objRow_CTL As System.Data.DataRowView In objDataView_CTL
                    Select Case objRow_CTL("ctl_cotfk")
                        Case 1
                            ProfileRelations.MainContact = True
                        Case 2
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Dues Contact")
                        Case 3
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Event Contact")
                        Case 4
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Advertising Contact")


                        Case 5
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Second Main Contact")
                        Case 6
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Benefits Contact")

                        Case 7
                            Me.MapAffPro(ProfileRelations.RelProfileID, "Who's Who")


                    End Select

                Next

                'GROUPS
                Dim objDataView_GRP As System.Data.DataView = Me.mobj_SourceDataset_GRP.Tables(0).DefaultView
                objDataView_GRP.RowFilter = " grp_active = 'Y' and grp_relfk = " & objRow("rel_pk")
                For Each objRow_GRP As System.Data.DataRowView In objDataView_GRP
                    ' Group names come from mhst_GRT and are tagged with
                    ' mint_AffCodeTypeIDforGroups; the affiliation goes on the individual, not the
                    ' organization.
                    Me.MapAffPro(DestRow.ProfileId, Me.mhst_GRT(objRow_GRP("grp_grtfk")), Me.mint_AffCodeTypeIDforGroups)
                Next


                '*************************INVERSE RELATIONSHIP**************************
                dsrRelBack.ProfileID = ProfileRelations.RelProfileID
                ' Only IDs and type fields are mirrored; MainContact, ReceivesCommunication and
                ' Title stay on the forward row only.
                dsrRelBack.RelProfileID = ProfileRelations.ProfileID
                dsrRelBack.RelationTypeID = ProfileRelations.InvRelationTypeID
                dsrRelBack.InvRelationTypeID = ProfileRelations.RelationTypeID
                dsrRelBack.RelationType = ProfileRelations.InvRelationType
                dsrRelBack.InvRelationType = ProfileRelations.RelationType

                dsrRelBack.DateChanged = DateTime.Now
                dsrRelBack.DateCreated = DateTime.Now

                ' Both rows are added only when both IDs are positive. Committee links carrying
                ' the organization ID are made under the same condition, so a relation that fails
                ' it adds neither.
                If ProfileRelations.ProfileID > 0 And ProfileRelations.RelProfileID > 0 Then
                    Me.mobj_DestTable_ProfileRelations.Rows.Add(ProfileRelations)
                    Me.mobj_DestTable_ProfileRelations.Rows.Add(dsrRelBack)
                    If Me.mbol_Committees Then
                        Me.AddCommitteeMember(objRow("rel_pk"), ProfileRelations.ProfileID, ProfileRelations.RelProfileID)
                    End If
                End If

            ElseIf Me.mbol_Committees Then
                ' A type 1 self relation gets committee links with organization ID 0.
                Me.AddCommitteeMember(objRow("rel_pk"), 0, DestRow.ProfileId)
            End If



        Next
    End Sub

    Private mobj_SourceListingCategoryDataset_Profile As New DataSet
    ''' <summary>
    ''' Appended to the organization and individual filters as they stand; empty by default.
    ''' </summary>
    Private mstr_AdditionalORGFilter As String = ""
    Private mstr_AdditionalCONFilter As String = ""

    ''' <summary>
    ''' Stamped on every listing and copied into DetailsListingTypeID.
    ''' </summary>
    Private mint_ListingTypeID As Int32 = 3
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable

    ''' <summary>
    ''' Upper-cased affiliation codes already added to mobj_DestTable_Affiliation, shared by
    ''' AddCommittee and MapAffPro.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Upper-cased affiliation code followed by profile ID for each link already added, shared by
    ''' MapAffPro and AddCommitteeMember.
    ''' </summary>
    Private marl_AffPro As New ArrayList
    ''' <summary>
    ''' Committee key followed by individual profile ID for each committee membership already added.
    ''' </summary>
    Private marl_CommitteeMember As New ArrayList

    ''' <summary>
    ''' Turns each imocatls row with a positive organization key into one listing whose ProfileID is
    ''' that key and whose CategoryID is ocl_octfk. All listings are then pushed at once, so
    ''' UpdateBusinessDescription can update them in the database.
    ''' </summary>
    Public Sub AddListings()
        Try
            Dim objDataSet_IMOCATLS As New DataSet()
            objDataSet_IMOCATLS.ReadXml(Me.mstr_SourceConnectionString & "\imocatls.xml", XmlReadMode.InferSchema)
            If objDataSet_IMOCATLS.Tables.Count = 0 Then

                Throw New Exception("No IMOCATLS data found.")
            End If
            Dim objRow As DataRow
            For Each objRow In objDataSet_IMOCATLS.Tables(0).Rows
                If objRow("ocl_orgfk") > 0 Then
                    Dim objListingRow As dsListing.ListingRow = Me.mobj_DestTable_Listing.NewListingRow()
                    objListingRow.ProfileID = objRow("ocl_orgfk")
                    objListingRow.CategoryID = objRow("ocl_octfk")
                    objListingRow.SubCategoryID = 0

                    objListingRow.Descr = ""
                    objListingRow.Expires = False
                    objListingRow.WebListing = True
                    objListingRow.PrintListing = True
                    ' PrimaryListing is True only when ocl_main is "Y" after trimming and
                    ' upper-casing, so "y " also counts.
                    objListingRow.PrimaryListing = IIf(objRow("ocl_main").ToString().Trim().ToUpper() = "Y", True, False)
                    objListingRow.Active = True
                    objListingRow.Directions = ""
                    objListingRow.ListingPrefix = "ZZ"
                    objListingRow.ListingTypeID = Me.mint_ListingTypeID
                    objListingRow.DetailsListingTypeID = objListingRow.ListingTypeID
                    objListingRow.DefaultAppearance = True

                    objListingRow.OverrideProfileSettings = False
                    objListingRow.OverrideSystemPreferences = False
                    objListingRow.DateCreated = DateTime.Now
                    objListingRow.DateChanged = DateTime.Now
                    objListingRow.ChangedBy = "wc conversion"
                    mobj_DestTable_Listing.Rows.Add(objListingRow)

                End If
            Next
            mobj_ConversionGateway.PopulateListingTable(Me.mobj_DestTable_Listing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Sub

    ''' <summary>
    ''' For each active, internet-listed PUBLIN row with comments, finds its relation by rel_pk.
    ''' When that relation has a positive parent, it overwrites the description of that
    ''' organization's listing in that category directly in the database. A profile and category
    ''' pair with no listing changes nothing.
    ''' </summary>
    Private Sub UpdateBusinessDescription()
        Dim objDataView_IMREL As System.Data.DataView = Me.mobj_SourceDataset_REL.Tables(0).DefaultView

        Dim objDataSet_PUBLIN As New DataSet()
        objDataSet_PUBLIN.ReadXml(Me.mstr_SourceConnectionString & "\impublin.xml", XmlReadMode.InferSchema)

        Dim objDataView_PUBLIN As System.Data.DataView = objDataSet_PUBLIN.Tables(0).DefaultView
        objDataView_PUBLIN.RowFilter = " pul_active = 'Y' and pul_inetlisting = 'Y' and pul_inetcomments <> ''"
        For Each objRow_PUBLIN As System.Data.DataRowView In objDataView_PUBLIN
            ' Reuses the REL table's shared view and leaves it filtered on the last rel_pk;
            ' AddINDDetails and AddContacts each set their own filter before reading it.
            objDataView_IMREL.RowFilter = " rel_pk = " & objRow_PUBLIN("pul_relfk")
            For Each objRow_IMREL As System.Data.DataRowView In objDataView_IMREL
                If objRow_IMREL("rel_parentfk") > 0 Then
                    '***listing***
                    Dim strRealDescr As String = objRow_PUBLIN("pul_inetcomments").ToString().Trim()
                    If strRealDescr.ToString().Trim() <> "" Then
                        ' A connection is opened and closed for each update. Values go in as
                        ' parameters, so quotes in the comment text need no escaping.
                        Dim objSqlConnection As New System.Data.SqlClient.SqlConnection(Me.mstr_DestinationConnectionString)
                        objSqlConnection.Open()

                        Dim objSqlCommand As New System.Data.SqlClient.SqlCommand
                        objSqlCommand.Connection = objSqlConnection
                        objSqlCommand.CommandText = "update listing set descr = @descr where profileid = @profileid and categoryid = @categoryid"
                        objSqlCommand.Parameters.AddWithValue("@descr", strRealDescr)
                        objSqlCommand.Parameters.AddWithValue("@profileid", objRow_IMREL("rel_parentfk"))
                        objSqlCommand.Parameters.AddWithValue("@categoryid", objRow_PUBLIN("pul_octfk"))
                        objSqlCommand.CommandTimeout = 30
                        objSqlCommand.ExecuteNonQuery()

                        objSqlConnection.Close()
                    End If


                End If

            Next
        Next
    End Sub
    ''' <summary>
    ''' Adds one category per non-blank name, keyed by the source oct_pk so that listing CategoryIDs
    ''' taken from ocl_octfk line up. The categories are pushed at once, before AddListings.
    ''' </summary>
    Private Sub AddListingCategory()
        Dim objDataSet_IMORGCAT As New DataSet()
        objDataSet_IMORGCAT.ReadXml(Me.mstr_SourceConnectionString & "\imorgcat.xml", XmlReadMode.InferSchema)

        If objDataSet_IMORGCAT.Tables.Count = 0 Then
            Throw New Exception("No IMORGCAT data found.")
        End If
        Dim objRow As DataRow
        For Each objRow In objDataSet_IMORGCAT.Tables(0).Rows
            If objRow("oct_name").ToString().Trim() <> "" Then
                Dim objDestRow As dsListingCategory.ListingCategoryRow = Me.mobj_DestTable_ListingCategory.NewListingCategoryRow()
                objDestRow.CategoryID = objRow("oct_pk")
                objDestRow.Category = objRow("oct_name").ToString().Trim()
                objDestRow.DateChanged = DateTime.Now
                objDestRow.DateCreated = DateTime.Now
                objDestRow.ChangedBy = "wc conversion"
                Me.mobj_DestTable_ListingCategory.Rows.Add(objDestRow)

            End If
            '******************
        Next

        Me.mobj_ConversionGateway.PopulateListingCategoryTable(Me.mobj_DestTable_ListingCategory, True, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Builds one committee row for every named committee whose status is not 'D', plus one type 4
    ''' affiliation row per distinct code. It records each committee's active flag in
    ''' mhst_CommitteeActive and pushes the committees; the affiliation rows wait for
    ''' RunConversion's later push.
    ''' </summary>
    Private Sub AddCommittee()
        Try

            Dim objDataSet_IMCOM As New DataSet()
            objDataSet_IMCOM.ReadXml(Me.mstr_SourceConnectionString & "\imcom.xml", XmlReadMode.InferSchema)

            If objDataSet_IMCOM.Tables.Count = 0 Then
                Throw New Exception("No COM data found.")
            End If
            Dim objDataView As data.DataView = objDataSet_IMCOM.Tables(0).DefaultView
            objDataView.RowFilter = " com_name <> '' and com_active <> 'D'"
            Dim objRow As DataRowView
            For Each objRow In objDataView
                If objRow("com_name").ToString().Trim() <> "" Then
                    Dim objDestRow As DsCommittee.CommitteeRow = Me.mobj_DestTable_Committee.NewCommitteeRow()
                    objDestRow.CommitteeID = objRow("com_pk")
                    objDestRow.Name = objRow("com_name")
                    ' AffCode is the name cut to 254 characters, while the full name stays in
                    ' Name; a 300-character name gives an AffCode of its first 254 characters.
                    If Len(objRow("com_name")) > 254 Then
                        objDestRow.AffCode = Left(objRow("com_name"), 254).ToString().Trim()
                    Else

                        objDestRow.AffCode = objRow("com_name").ToString().Trim()
                    End If
                    objDestRow.DateChanged = DateTime.Now
                    objDestRow.DateCreated = DateTime.Now
                    objDestRow.ChangedBy = "wc conversion"
                    Dim strCOM_Begin As String = Me.mobj_ConversionGateway.IFNull(objRow("com_begin"), "1/1/1900").ToString().Trim()
                    If strCOM_Begin.ToString().ToUpper().Contains("T") Then
                        strCOM_Begin = Left(strCOM_Begin, strCOM_Begin.ToString().ToUpper().IndexOf("T"))
                    End If
                    objDestRow.StartDate = CDate(strCOM_Begin)

                    Dim strCOM_End As String = Me.mobj_ConversionGateway.IFNull(objRow("com_end"), "1/1/1900").ToString().Trim()
                    If strCOM_End.ToString().ToUpper().Contains("T") Then
                        strCOM_End = Left(strCOM_End, strCOM_End.ToString().ToUpper().IndexOf("T"))
                    End If
                    objDestRow.EndDate = CDate(strCOM_End)

                    objDestRow.Notes = objRow("com_comments")
                    '************active*****
                    If objDestRow.EndDate <> CDate("1/1/1900") And objDestRow.EndDate < DateTime.Now Then
                        ' A committee is inactive when it has a real end date that is already
                        ' past, or when com_active is "N"; an end date left at the sentinel means
                        ' no end. OnGoing then copies Active.
                        objDestRow.Active = False
                    Else
                        objDestRow.Active = True
                    End If
                    If objRow("com_active").ToString().Trim().ToUpper() = "N" Then
                        objDestRow.Active = False
                    End If
                    ' Stored as "True"/"False" text and added with Hashtable.Add, so two
                    ' committees with the same com_pk stop the run.
                    Me.mhst_CommitteeActive.Add(objDestRow.CommitteeID, objDestRow.Active.ToString())
                    objDestRow.OnGoing = objDestRow.Active
                    '***************affiliation****
                    If Not Me.marl_Aff.Contains(objDestRow.AffCode.ToUpper()) Then
                        ' Affiliation codes are compared upper-cased, so two committees whose
                        ' names differ only in case share one affiliation.
                        Dim objAffRow As dsAffiliation1.AffiliationRow = Me.mobj_DestTable_Affiliation.NewAffiliationRow()
                        objAffRow.AffCode = objDestRow.AffCode
                        objAffRow.Descr = objAffRow.AffCode
                        objAffRow.AffCodeTypeID = 4
                        Me.mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                        Me.marl_Aff.Add(objDestRow.AffCode.ToUpper())
                    End If
                    Me.mobj_DestTable_Committee.Rows.Add(objDestRow)
                End If
            Next
            Me.mobj_ConversionGateway.PopulateCommitteeTable(Me.mobj_DestTable_Committee, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try


    End Sub


    ''' <summary>
    ''' For each non-deleted COL link of a relation, adds one membership per committee and
    ''' individual, with term dates and an active flag. Active members also get an affiliation link
    ''' named by the committee's AffCode.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal intRelFK As Int32, ByVal intORGProfileID As Int32, ByVal intINDProfileID As Int32)
        Try
            Dim objDataView_COL As DataView = Me.mobj_SourceDataset_COL.Tables(0).DefaultView
            objDataView_COL.RowFilter = " col_active <> 'D' and col_relfk = " & intRelFK
            Dim objRow As DataRowView
            For Each objRow In objDataView_COL
                ' The key is the committee key followed directly by the individual profile ID as
                ' text; for example, committee "12" and profile 25001 give "1225001".
                If Not Me.marl_CommitteeMember.Contains(objRow("col_comfk") & intINDProfileID) Then
                    Me.marl_CommitteeMember.Add(objRow("col_comfk") & intINDProfileID)

                    Dim objDestRow As DsCommitteeMember.CommitteeMemberRow = Me.mobj_DestTable_CommitteeMember.NewCommitteeMemberRow()
                    objDestRow.CommitteeID = objRow("col_comfk")
                    objDestRow.ProfileID = intINDProfileID
                    objDestRow.OrgProfileID = intORGProfileID
                    objDestRow.Title = ""
                    objDestRow.DateChanged = DateTime.Now
                    objDestRow.DateCreated = DateTime.Now
                    objDestRow.ChangedBy = "wc conversion"
                    ' With terms on, MemberSince and TermExpires come from the term columns, or
                    ' the sentinel when null. A real expiry that is already past makes the member
                    ' inactive from that date.
                    If Me.mbol_UseCOMLINTerms Then
                        Dim strCOL_TermBegin As String = Me.mobj_ConversionGateway.IFNull(objRow("col_termbegin"), "1/1/1900").ToString().Trim()
                        If strCOL_TermBegin.ToString().ToUpper().Contains("T") Then
                            strCOL_TermBegin = Left(strCOL_TermBegin, strCOL_TermBegin.ToString().ToUpper().IndexOf("T"))
                        End If
                        objDestRow.MemberSince = CDate(strCOL_TermBegin)

                        Dim strCOL_TermEnd As String = Me.mobj_ConversionGateway.IFNull(objRow("col_termend"), "1/1/1900").ToString().Trim()
                        If strCOL_TermEnd.ToString().ToUpper().Contains("T") Then
                            strCOL_TermEnd = Left(strCOL_TermEnd, strCOL_TermEnd.ToString().ToUpper().IndexOf("T"))
                        End If
                        objDestRow.TermExpires = CDate(strCOL_TermEnd)

                        If objDestRow.TermExpires <> CDate("1/1/1900") And objDestRow.TermExpires < DateTime.Now Then
                            objDestRow.Active = False
                            objDestRow.DateInactive = objDestRow.TermExpires
                        Else
                            objDestRow.Active = True
                            objDestRow.DateInactive = CDate("1/1/1900")
                        End If
                        '************TEST FOR COMMITTEE ACTIVE**************
                        ' '************if so must override active setting on comlin ************
                    Else
                        objDestRow.MemberSince = CDate("1/1/1900")
                        objDestRow.TermExpires = CDate("1/1/1900")
                        objDestRow.DateInactive = CDate("1/1/1900")
                        objDestRow.Active = True
                    End If
                    ' Overrides both branches: a membership in a committee AddCommittee marked
                    ' "False", or a link marked "N", is inactive. A committee missing from
                    ' mhst_CommitteeActive returns Nothing, which does not equal "False".
                    If Me.mhst_CommitteeActive(objDestRow.CommitteeID) = "False" Or objRow("col_active").ToString().Trim().ToUpper() = "N" Then
                        objDestRow.Active = False
                    End If
                    '****************affpro************
                    If objDestRow.Active Then
                        ' Only active members get an affiliation link, deduplicated on upper-cased
                        ' code plus profile ID through the same list MapAffPro uses.
                        Dim objAffProRow As DsAffPro.AffProRow = Me.mobj_DestTable_AffPro.NewAffProRow()
                        objAffProRow.AffCode = Me.GetCommitteeAffCode(objDestRow.CommitteeID)
                        objAffProRow.ProfileID = intINDProfileID
                        If Not Me.marl_AffPro.Contains(objAffProRow.AffCode.ToUpper() & objAffProRow.ProfileID.ToString()) Then
                            Me.mobj_DestTable_AffPro.Rows.Add(objAffProRow)
                            Me.marl_AffPro.Add(objAffProRow.AffCode.ToUpper() & objAffProRow.ProfileID.ToString())
                        End If
                    End If
                    Me.mobj_DestTable_CommitteeMember.Rows.Add(objDestRow)
                End If

            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Scans the committee staging table in order and returns the AffCode of the first row with
    ''' this ID, so AddCommittee must already have filled that table.
    ''' </summary>
    Public Function GetCommitteeAffCode(ByVal intCommitteeID As Int32) As String
        Try
            Dim intRow As Int32
            Dim strAffCode As String
            For intRow = 0 To Me.mobj_DestTable_Committee.Rows.Count - 1
                If intCommitteeID = Me.mobj_DestTable_Committee.Rows(intRow)("committeeid") Then
                    strAffCode = Me.mobj_ConversionGateway.IFNull(Me.mobj_DestTable_Committee.Rows(intRow)("affcode").ToString().Trim(), "")
                    Exit For
                Else
                    strAffCode = ""
                End If
            Next
            Return strAffCode

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Function

    ''' <summary>
    ''' Scans mapped profiles for the first individual whose UC2 equals the argument and returns
    ''' first and last name joined and trimmed; for example, "Ann" and "" give "Ann". No match
    ''' returns an empty string. AddContacts passes rel_childfk, which matches UC2 because
    ''' individuals store con_orgfk there.
    ''' </summary>
    Public Function GetContactName(ByVal strRelFK As String) As String
        Try
            Dim intRow As Int32
            Dim strName As String = ""
            For intRow = 0 To Me.mobj_DestTable_Profile.Rows.Count - 1
                If strRelFK = Me.mobj_DestTable_Profile.Rows(intRow)("uc2") And Me.mobj_DestTable_Profile.Rows(intRow)("orgind") = 0 Then
                    strName = Trim(Me.mobj_DestTable_Profile.Rows(intRow)("firstname") & " " & Me.mobj_DestTable_Profile.Rows(intRow)("lastname"))
                    Exit For
                End If
            Next
            Return strName

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the "Member" and "All" affiliations exist once, and adds the given code as an
    ''' affiliation with its type ID (0 when omitted) the first time it appears in any case. It then
    ''' links the code to the profile unless that pair is already linked.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Int32, ByVal strAFFCODE As String, Optional ByVal intAffCodeTypeID As Int32 = 0)
        Try
            Dim objAffRow As dsAffiliation1.AffiliationRow
            If Not Me.marl_Aff.Contains("Member") Then
                objAffRow = Me.mobj_DestTable_Affiliation.NewAffiliationRow()
                objAffRow.AffCode = "Member"
                objAffRow.Descr = "Member Profiles"
                Me.mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                Me.marl_Aff.Add("Member")
            End If

            If Not Me.marl_Aff.Contains("All") Then
                objAffRow = Me.mobj_DestTable_Affiliation.NewAffiliationRow()
                objAffRow.AffCode = "All"
                objAffRow.Descr = "All Profiles"
                Me.mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                Me.marl_Aff.Add("All")
            End If

            If Not Me.marl_Aff.Contains(strAFFCODE.ToUpper()) Then
                objAffRow = Me.mobj_DestTable_Affiliation.NewAffiliationRow()
                objAffRow.AffCode = strAFFCODE
                objAffRow.AffCodeTypeID = intAffCodeTypeID
                objAffRow.Descr = strAFFCODE
                Me.mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                Me.marl_Aff.Add(strAFFCODE.ToUpper())
            End If
            If Not Me.marl_AffPro.Contains(strAFFCODE.ToUpper() & intProfileID.ToString()) Then
                Dim objAffProRow As DsAffPro.AffProRow = Me.mobj_DestTable_AffPro.NewAffProRow()
                objAffProRow.AffCode = strAFFCODE
                objAffProRow.ProfileID = intProfileID
                Me.mobj_DestTable_AffPro.Rows.Add(objAffProRow)
                Me.marl_AffPro.Add(strAFFCODE.ToUpper() & intProfileID.ToString())
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try
    End Sub

#Region "CONTACT    "
    '*******************contact**************
    Private Sub AddContacts()
        ' Converts active TCE task rows that have a start after the sentinel and a type key into
        ' contact rows attached to the organization of their relation, then pushes them in one
        ' call. Tasks whose relation is missing or has no positive parent are skipped.
        Try

            '****setup hashtables for contact AKA imtce//imtcetyp/imtcectp   
            Dim objDataSet_IMTCE_TYPE As New DataSet()
            objDataSet_IMTCE_TYPE.ReadXml(Me.mstr_SourceConnectionString & "\imtcetyp.xml", XmlReadMode.InferSchema)
            Dim objRow As DataRow
            For Each objRow In objDataSet_IMTCE_TYPE.Tables(0).Rows
                ' mhst_TCT and mhst_TCC are filled with Hashtable.Add, so AddContacts can run only
                ' once per instance.
                Me.mhst_TCT.Add(objRow("tct_pk"), objRow("tct_name").ToString().Trim())
            Next
            Dim objDataSet_IMTCE_SUBTYPE As New DataSet()
            objDataSet_IMTCE_SUBTYPE.ReadXml(Me.mstr_SourceConnectionString & "\imtcectp.xml", XmlReadMode.InferSchema)
            For Each objRow In objDataSet_IMTCE_SUBTYPE.Tables(0).Rows
                Me.mhst_TCC.Add(objRow("tcc_pk"), objRow("tcc_name").ToString().Trim())
            Next


            '*************contact****************
            Dim objDataSet_IMTCE As New DataSet()
            objDataSet_IMTCE.ReadXml(Me.mstr_SourceConnectionString & "\imtce.xml", XmlReadMode.InferSchema)
            Me.mobj_Message.AddMessage("TCE " & DateTime.Now.ToString().Trim(), StatusMessage.MessageType.Message)

            Dim objDataView_TCE As DataView = objDataSet_IMTCE.Tables(0).DefaultView
            ' DataView filters take dates between # signs; this filter keeps active tasks that
            ' start after the sentinel and have a non-empty type key.
            objDataView_TCE.RowFilter = " tce_taskbegin > #1/1/1900# and tce_active = 'Y' and tce_tctfk <> ''"

            Dim objRow_TCE As DataRowView
            Dim intTempCurrentRow As Integer = 1
            Dim intTempProfileOriginal As Integer = 0
            Dim intTempContactOriginal As Integer = 0
            Dim objDataView_REL As DataView

            For Each objRow_TCE In objDataView_TCE
                intTempProfileOriginal = 0
                intTempContactOriginal = 0
                objDataView_REL = Me.mobj_SourceDataset_REL.Tables(0).DefaultView
                ' A null relation key becomes 0, and a relation with no rows leaves both originals
                ' at 0, so the task is skipped below.
                objDataView_REL.RowFilter = " rel_pk = " & Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_relfk"), 0)
                If objDataView_REL.Count > 0 Then
                    For Each objRow_REL As System.Data.DataRowView In objDataView_REL
                        intTempProfileOriginal = Me.mobj_ConversionGateway.IFNull(objRow_REL("rel_parentfk"), 0)
                        intTempContactOriginal = Me.mobj_ConversionGateway.IFNull(objRow_REL("rel_childfk"), 0)
                    Next
                End If

                If intTempProfileOriginal > 0 Then
                    ' The counter starts at 1 and is raised before the check, so the "10000
                    ' contacts created" message appears after the 9999th converted task. The step
                    ' grows from 10000 to 20000 past 100000, and no message follows 200000.
                    intTempCurrentRow += 1
                    Select Case intTempCurrentRow
                        Case 10000, 20000, 30000, 40000, 50000, 60000, 70000, 80000, 90000, 100000, 120000, 140000, 160000, 180000, 200000
                            mobj_Message.AddMessage(intTempCurrentRow.ToString() & " contacts created", StatusMessage.MessageType.Message)
                    End Select
                    Dim objContactRow As dsContact.ContactRow = Me.mobj_DestTable_Contact.NewContactRow()
                    ' Contact IDs keep the source tce_pk.
                    objContactRow.ContactId = objRow_TCE("tce_pk")
                    Dim strResultsDate As String = Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_resultsdate"), "1/1/1900").ToString().Trim()
                    Dim strTaskEnd As String = Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_taskend"), "1/1/1900").ToString().Trim()
                    If strResultsDate.ToString().ToUpper().Contains("T") Then
                        strResultsDate = Left(strResultsDate, strResultsDate.ToString().ToUpper().IndexOf("T"))
                    End If
                    If strTaskEnd.ToString().ToUpper().Contains("T") Then
                        strTaskEnd = Left(strTaskEnd, strTaskEnd.ToString().ToUpper().IndexOf("T"))
                    End If

                    ' The results date is used when it is real; otherwise the task end date is
                    ' used, which may itself be the sentinel.
                    If CDate(strResultsDate) > CDate("1/1/1900") Then
                        objContactRow.ContactDate = CDate(strResultsDate)
                    Else
                        objContactRow.ContactDate = CDate(strTaskEnd)
                    End If


                    If Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_tccfk"), 0) > 0 Then
                        objContactRow.ContactType = Me.mhst_TCC(objRow_TCE("tce_tccfk")).ToString().Trim()

                    Else
                        objContactRow.ContactType = ""
                    End If
                    ' Subject is the task type name followed by " Status:  " and the status text,
                    ' trimmed as a whole; a null tce_tctfk is looked up with the fallback key 10.
                    objContactRow.Subject = (Me.mhst_TCT(Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_tctfk"), 10)).ToString().Trim() & " Status:  " & Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_status"), "").ToString().Trim()).Trim()

                    ' Descr joins results and task text with a space and trims the result, so
                    ' either part may be empty without leaving a stray space.
                    objContactRow.Descr = (objRow_TCE("tce_results").ToString().Trim() & " " & objRow_TCE("tce_task").ToString().Trim()).Trim()
                    objContactRow.DateCreated = DateTime.Now
                    objContactRow.DateChanged = DateTime.Now
                    objContactRow.ChangedBy = "wc conversion from membee"
                    objContactRow.ProfileId = intTempProfileOriginal
                    ' Passes the relation's child key to find the person's name among the mapped
                    ' individuals.
                    objContactRow.TalkedWith = Me.GetContactName(intTempContactOriginal)
                    objContactRow.Contactee = Me.mobj_ConversionGateway.IFNull(objRow_TCE("tce_usrfk"), "").ToString().Trim()
                    objContactRow.ReminderDate = DateTime.Now
                    Me.mobj_DestTable_Contact.Rows.Add(objContactRow)
                End If
            Next
            mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, True, False, Nothing)

            Me.mobj_Message.AddMessage("Contacts Created " & DateTime.Now.ToString().Trim(), StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds only UC2, names and ProfileId of individual profiles from the destination database
    ''' into the in-memory profile table. This gives GetContactName something to search in the
    ''' contacts-only path, where no profiles are mapped.
    ''' </summary>
    Public Sub Fill_ContactINDProfiles()
        Dim objSqlConnection As New SqlClient.SqlConnection(Me.mstr_DestinationConnectionString)
        objSqlConnection.Open()
        Dim objDataAdaptor As New System.Data.SqlClient.SqlDataAdapter()
        objDataAdaptor.SelectCommand = New SqlClient.SqlCommand()
        objDataAdaptor.SelectCommand.Connection = objSqlConnection
        Dim objDataTable As New DataTable()
        objDataAdaptor.SelectCommand.CommandText = "select uc2, firstname, lastname, profileid from profile where orgind = 0"
        objDataAdaptor.Fill(objDataTable)
        Dim objRow As DataRow
        For Each objRow In objDataTable.Rows
            Dim objDestRow As dsProfile.ProfileRow = Me.mobj_DestTable_Profile.NewProfileRow()
            objDestRow.UC2 = objRow("uc2")
            objDestRow.FirstName = objRow("firstname")
            objDestRow.LastName = objRow("lastname")
            objDestRow.ProfileId = objRow("profileid")
            Me.mobj_DestTable_Profile.Rows.Add(objDestRow)
        Next
    End Sub

#End Region

#Region "Users"
    ''' <summary>
    ''' Converts each imusys row into a user with ProfileId 0 and number usr_pk, inactive when
    ''' usr_active is "N". It then adds a support account and an admin account numbered after the
    ''' last row read, and pushes all users at once.
    ''' </summary>
    Public Sub Add_Users()
        '******************get identiy for ws users******
        Dim int_LargestUserNumber As Integer = 0

        Dim objDataSet_IMWEBSEN As New DataSet()
        objDataSet_IMWEBSEN.ReadXml(Me.mstr_SourceConnectionString & "\imusys.xml", XmlReadMode.InferSchema)
        Dim objDataSet_USERS As New DsUsers.UsersDataTable
        Dim objRow As DataRow
        Dim objDestRow As DsUsers.UsersRow
        For Each objRow In objDataSet_IMWEBSEN.Tables(0).Rows
            objDestRow = objDataSet_USERS.NewUsersRow()
            objDestRow.ProfileId = 0
            objDestRow.UserNum = objRow("usr_pk").ToString().Trim()
            objDestRow.UserName = objRow("usr_lanid").ToString().Trim()
            objDestRow.FullName = objRow("usr_firstname").ToString().Trim() & " " & objRow("usr_lastname").ToString().Trim()
            objDestRow.Pass = "welcome"
            objDestRow.Inactive = IIf(objRow("usr_active").ToString().Trim().ToUpper() = "N", True, False)
            objDestRow.DateCreated = DateTime.Now()
            objDestRow.DateChanged = DateTime.Now
            objDataSet_USERS.Rows.Add(objDestRow)
            ' Holds the usr_pk of the last row read, not the largest. If the last row has 57, the
            ' support account becomes 58 and the admin 59; with no rows they become 1 and 2.
            int_LargestUserNumber = objDestRow.UserNum
        Next
        Dim objDestRow_REL As DsUsers.UsersRow

        '********** SUPPORT USER *************
        objDestRow_REL = objDataSet_USERS.NewUsersRow()
        objDestRow_REL.ProfileId = 0
        objDestRow_REL.UserNum = int_LargestUserNumber + 1
        objDestRow_REL.UserName = "supportadmin"
        objDestRow_REL.FullName = "Belbenix Support Account"
        objDestRow_REL.Pass = "CHANGE_ME"
        objDestRow_REL.DateCreated = DateTime.Now()
        objDestRow_REL.DateChanged = DateTime.Now
        objDataSet_USERS.Rows.Add(objDestRow_REL)

        '********** ADMIN USER *************
        Dim objDestRow_REL_Admin As DsUsers.UsersRow = objDataSet_USERS.NewUsersRow()
        objDestRow_REL_Admin.ProfileId = 0
        objDestRow_REL_Admin.UserNum = objDestRow_REL.UserNum + 1
        objDestRow_REL_Admin.UserName = "admin"
        objDestRow_REL_Admin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        objDestRow_REL_Admin.Pass = "admin"
        objDestRow_REL_Admin.DateCreated = DateTime.Now()
        objDestRow_REL_Admin.DateChanged = DateTime.Now
        objDataSet_USERS.Rows.Add(objDestRow_REL_Admin)

        mobj_ConversionGateway.PopulateUsersTable(objDataSet_USERS, True, True, Nothing)

    End Sub

#End Region

    ' set defaults needed to fill property table
    Private mbol_UseCustomStatusBlock As Boolean = False
    ''' <summary>
    ''' Run-wide switches set only by these initializers: users, contacts and committees are
    ''' converted by default, committee terms come from the link columns, and the custom status
    ''' override is off.
    ''' </summary>
    Private mbol_ConvertUsers As Boolean = True
    Private mbol_AddContacts As Boolean = True
    Private mbol_Committees As Boolean = True
    ''' <summary>
    ''' When False, every committee member gets sentinel dates and starts active, and only the
    ''' committee or link status can make it inactive.
    ''' </summary>
    Private mbol_UseCOMLINTerms As Boolean = True


    ''' <summary>
    ''' Set by SetStatusMessage; receives all progress output.
    ''' </summary>
    Private mobj_Message As StatusMessage
End Class
