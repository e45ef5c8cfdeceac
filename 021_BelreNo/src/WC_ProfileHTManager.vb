' Builds an HTML summary of pending profile change requests stored in ProfileHT by comparing them
' with the current Profile and Listing rows, and can optionally email that summary.
' GetProfileHTChangesHTML reads the newest ProfileHT row and the matching Profile row through
' MapDataReaderToObject_ProfileHT. It passes each pair to the inner-HTML builders, which walk the
' objects' properties by reflection. Each differing value becomes a row from
' GetProfileHTConfirmationHTMLTableRow, labelled through GetFriendlyName. The listing mapper's
' column fallbacks let one listing type hold either ProfileHT's prefixed listing columns or
' Listing's plain ones. RemoveProfileFromProfileHT separately marks a profile's open ProfileHT
' rows with ResultCode 'D'.
Imports WelviNo
''' <summary>
''' Every member is Shared, so nothing here keeps per-instance state between calls.
''' </summary>
Public Class WC_ProfileHTManager
    Inherits WC_DataManagerBase

#Region "Map DataReader To Object"
    ''' <summary>
    ''' Copies each column present in the reader into the matching WC_Profile property and leaves
    ''' the property untouched when the column is absent. This lets one mapper serve both the
    ''' ProfileHT queries, which add ASF, UserName and Password subselects, and the plain Profile
    ''' queries. Callers invoke it inside a Read loop, so if several rows come back, the last row's
    ''' values win.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ProfileHT(ByVal DataReader As SqlClient.SqlDataReader, _
                                                    ByVal obj As WC_Profile)
        If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then
            obj.ProfileId = CInt(WC_Data.GetDataReaderItemValue("ProfileId", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("OrgName", DataReader) = True Then
            obj.OrgName = CStr(WC_Data.GetDataReaderItemValue("OrgName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("FirstName", DataReader) = True Then
            obj.FirstName = CStr(WC_Data.GetDataReaderItemValue("FirstName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("LastName", DataReader) = True Then
            obj.LastName = CStr(WC_Data.GetDataReaderItemValue("LastName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MI", DataReader) = True Then
            obj.Mi = CStr(WC_Data.GetDataReaderItemValue("MI", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Prefix", DataReader) = True Then
            obj.Prefix = CStr(WC_Data.GetDataReaderItemValue("Prefix", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Suffix", DataReader) = True Then
            obj.Suffix = CStr(WC_Data.GetDataReaderItemValue("Suffix", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = CStr(WC_Data.GetDataReaderItemValue("Title", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then
            obj.Address1 = CStr(WC_Data.GetDataReaderItemValue("Address1", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then
            obj.Address2 = CStr(WC_Data.GetDataReaderItemValue("Address2", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then
            obj.City = CStr(WC_Data.GetDataReaderItemValue("City", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then
            obj.State = CStr(WC_Data.GetDataReaderItemValue("State", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then
            obj.Zip = CStr(WC_Data.GetDataReaderItemValue("Zip", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then
            obj.ZipExt = CStr(WC_Data.GetDataReaderItemValue("ZipExt", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("County", DataReader) = True Then
            obj.County = CStr(WC_Data.GetDataReaderItemValue("County", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Country", DataReader) = True Then
            obj.Country = CStr(WC_Data.GetDataReaderItemValue("Country", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("WorkPhone", DataReader) = True Then
            obj.WorkPhone = CStr(WC_Data.GetDataReaderItemValue("WorkPhone", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PhoneDefault", DataReader) = True Then
            obj.PhoneDefault = CStr(WC_Data.GetDataReaderItemValue("PhoneDefault", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("HomePhone", DataReader) = True Then
            obj.HomePhone = CStr(WC_Data.GetDataReaderItemValue("HomePhone", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CellPhone", DataReader) = True Then
            obj.CellPhone = CStr(WC_Data.GetDataReaderItemValue("CellPhone", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Ext", DataReader) = True Then
            obj.Ext = CStr(WC_Data.GetDataReaderItemValue("Ext", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Fax", DataReader) = True Then
            obj.Fax = CStr(WC_Data.GetDataReaderItemValue("Fax", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then
            obj.Email = CStr(WC_Data.GetDataReaderItemValue("Email", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Website", DataReader) = True Then
            obj.Website = CStr(WC_Data.GetDataReaderItemValue("Website", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ReportName", DataReader) = True Then
            obj.ReportName = CStr(WC_Data.GetDataReaderItemValue("ReportName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ASF", DataReader) = True Then
            obj.ASF = CStr(WC_Data.GetDataReaderItemValue("ASF", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EmployeesFT", DataReader) = True Then
            ' Headcounts pass through CDec before CDbl, so a stored decimal such as 2.5 arrives in
            ' the property as the Double 2.5.
            obj.EmployeesFT = CDbl(CDec(WC_Data.GetDataReaderItemValue("EmployeesFT", DataReader)))
        End If
        If WC_Data.DataReaderHasColumn("EmployeesPT", DataReader) = True Then
            obj.EmployeesPT = CDbl(CDec(WC_Data.GetDataReaderItemValue("EmployeesPT", DataReader)))
        End If
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            ' The reader column "Notes" lands in ProfileNotes_Notes, which GetFriendlyName labels
            ' back as "Notes" in the confirmation rows.
            obj.ProfileNotes_Notes = CStr(WC_Data.GetDataReaderItemValue("Notes", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("NAICSCode", DataReader) = True Then
            obj.NAICSCode = CStr(WC_Data.GetDataReaderItemValue("NAICSCode", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SicCode", DataReader) = True Then
            obj.SicCode = CStr(WC_Data.GetDataReaderItemValue("SicCode", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Gender", DataReader) = True Then
            obj.Gender = CStr(WC_Data.GetDataReaderItemValue("Gender", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SSN", DataReader) = True Then
            obj.SSN = CStr(WC_Data.GetDataReaderItemValue("SSN", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("TaxID", DataReader) = True Then
            obj.TaxID = CStr(WC_Data.GetDataReaderItemValue("TaxID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("UserName", DataReader) = True Then
            obj.UserName = CStr(WC_Data.GetDataReaderItemValue("UserName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Password", DataReader) = True Then
            obj.Password = CStr(WC_Data.GetDataReaderItemValue("Password", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DBA", DataReader) = True Then
            obj.DBA = CStr(WC_Data.GetDataReaderItemValue("DBA", DataReader))
        End If
    End Sub
    ''' <summary>
    ''' Fills a listing from Listing columns (CategoryID, SubCategoryID, Descr, ShortDescr) or from
    ''' ProfileHT's PrimaryListing… or SecondaryListing… columns. For each field, the plain column
    ''' wins, then the Primary column, then the Secondary column. The queries in
    ''' GetProfileHTChangesHTML select only one of these families, so one branch per field applies.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ProfileHT_Listing(ByVal DataReader As SqlClient.SqlDataReader, _
                                                      ByVal obj As WC_ProfileHT_Listing)
        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then
            obj.ListingID = CInt(WC_Data.GetDataReaderItemValue("ListingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PrimaryListing", DataReader) = True Then
            ' PrimaryListing is mapped but is a Boolean, so the listing comparison, which only
            ' looks at Integer and String properties, never reports it.
            obj.PrimaryListing = CBool(WC_Data.GetDataReaderItemValue("PrimaryListing", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then
            obj.CategoryID = CInt(WC_Data.GetDataReaderItemValue("CategoryID", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("PrimaryListingCategoryID", DataReader) = True Then
            obj.CategoryID = CInt(WC_Data.GetDataReaderItemValue("PrimaryListingCategoryID", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("SecondaryListingCategoryID", DataReader) = True Then
            obj.CategoryID = CInt(WC_Data.GetDataReaderItemValue("SecondaryListingCategoryID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SubCategoryID", DataReader) = True Then
            obj.SubCategoryID = CInt(WC_Data.GetDataReaderItemValue("SubCategoryID", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("PrimaryListingSubCategoryID", DataReader) = True Then
            obj.SubCategoryID = CInt(WC_Data.GetDataReaderItemValue("PrimaryListingSubCategoryID", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("SecondaryListingSubCategoryID", DataReader) = True Then
            obj.SubCategoryID = CInt(WC_Data.GetDataReaderItemValue("SecondaryListingSubCategoryID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("PrimaryListingDescr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("PrimaryListingDescr", DataReader))
        ElseIf WC_Data.DataReaderHasColumn("SecondaryListingDescr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("SecondaryListingDescr", DataReader))
        End If
        ' ShortDescr uses Exit Sub instead of ElseIf. It is the last field today, so the effect is
        ' the same, but any mapping added below these blocks would be skipped whenever a
        ' ShortDescr column matched.
        If WC_Data.DataReaderHasColumn("ShortDescr", DataReader) = True Then
            obj.ShortDescr = CStr(WC_Data.GetDataReaderItemValue("ShortDescr", DataReader))
            Exit Sub
        End If


        If WC_Data.DataReaderHasColumn("PrimaryListingShortDescr", DataReader) = True Then
            obj.ShortDescr = CStr(WC_Data.GetDataReaderItemValue("PrimaryListingShortDescr", DataReader))
            Exit Sub
        End If


        If WC_Data.DataReaderHasColumn("SecondaryListingShortDescr", DataReader) = True Then
            obj.ShortDescr = CStr(WC_Data.GetDataReaderItemValue("SecondaryListingShortDescr", DataReader))
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Closes every open request (ResultCode '') in which the profile is either the requester or
    ''' the related profile, by setting ResultCode to 'D'. IDs of zero or below return at once. A
    ''' failing update is swallowed, and Dispose still runs because the Catch does not rethrow.
    ''' </summary>
    Public Shared Sub RemoveProfileFromProfileHT(ByVal ProfileID As Integer)
        If ProfileID <= 0 Then Exit Sub
        Dim objData As New WC_Data("")
        Try
            Dim Sql As String = "Update ProfileHT Set ResultCode = 'D' Where (ProfileID = " & ProfileID.ToString & " or RelProfileID = " & ProfileID.ToString & ") And ResultCode=''"
            objData.ExecuteUpdateCommand(Sql, Nothing, Nothing)
        Catch ex As Exception

        End Try
        objData.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the assembled confirmation HTML even when sending the email fails. Any exception
    ''' while querying is rethrown after the shared WC_Data is disposed, so no HTML is returned in
    ''' that case.
    ''' </summary>
    Public Shared Function GetProfileHTChangesHTML(ByVal ProfileID As Integer, Optional ByVal SendConfirmationEmail As Boolean = False, Optional ByVal IntroText As String = "", Optional ByVal AdditionalEmailToSendHTMLConfirmation As String = "") As String

        'Purpose:       This function will query the ProfileHT table and put together a table that tells the user
        '               that their request has been recorded.

        Dim ProfileInfo As String = ""
        ' The section fragments start empty and are concatenated at the end. An empty fragment
        ' simply contributes nothing to the table.
        Dim DirectoryListingInfo As String = ""
        Dim SecondaryDirectoryListingInfo As String = ""
        Dim RelatedProfiles As String = ""

        ' Each pending/current pair starts as a new object, so when a query finds no row, the
        ' comparison runs against whatever defaults these types construct with.
        Dim objProfileMainHT As New WC_Profile
        Dim objProfileMain As New WC_Profile
        Dim objProfileMainHTListing As New WC_ProfileHT_Listing
        Dim objProfileMainListing As New WC_ProfileHT_Listing
        Dim objProfileMainHTSecondaryListing As New WC_ProfileHT_Listing
        Dim objProfileMainSecondaryListing As New WC_ProfileHT_Listing

        ' A single WC_Data serves every query below, so each OpenDataReader must be closed with
        ' CloseDataReader before the next one opens.
        Dim objData As New WC_Data("")

        Dim Sql As String = ""

        Try

            'Main Profile
            Sql = "Select Top 1 *, "
            ' These subselects read ASF, UserName and Password from Profile into the ProfileHT
            ' result, so the pending object carries the current profile's values for these fields.
            ' Top 1 ordered by ProfileHTID descending picks the newest request.
            Sql &= "(Select ASF from profile where profile.ProfileID = " & ProfileID & ") As ASF, "
            Sql &= "(Select Username from profile where profile.ProfileID = " & ProfileID & ") As UserName, "
            Sql &= "(Select Password from profile where profile.ProfileID = " & ProfileID & ") As Password "
            Sql &= "From ProfileHT where profileid = " & ProfileID & " order by profilehtid desc"
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                MapDataReaderToObject_ProfileHT(objData.DataReader, objProfileMainHT)
            End While
            objData.CloseDataReader()

            ' The current profile row supplies the "Old Value" side of the comparison.
            Sql = "Select * From Profile where profileid = " & ProfileID
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                MapDataReaderToObject_ProfileHT(objData.DataReader, objProfileMain)
            End While
            objData.CloseDataReader()

            'Main Profile
            ProfileInfo = GetProfileHTConfirmationProfileInnerHTML(objProfileMainHT, objProfileMain, "Main Profile", True)

            ' Three empty cells make a blank spacer row between sections; the same call separates
            ' every later block.
            ProfileInfo &= GetProfileHTConfirmationHTMLTableRow("", "", "")

            'Listing
            Sql = "Select Top 1 "
            Sql &= "PrimaryListingCategoryID,PrimaryListingSubCategoryID,PrimaryListingDescr,PrimaryListingShortDescr "
            ' Filters by the ProfileId mapped from the ProfileHT row rather than by the ProfileID
            ' argument, and keeps only rows that actually request a primary category.
            Sql &= "from ProfileHT where PrimaryListingCategoryID > 0 and profileid = " & objProfileMainHT.ProfileId & " order by ProfileHTID desc"
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                MapDataReaderToObject_ProfileHT_Listing(objData.DataReader, objProfileMainHTListing)
            End While
            objData.CloseDataReader()

            ' Set only when a current primary listing exists. Without one, neither the primary nor
            ' the secondary listing section is built, even if ProfileHT holds listing requests.
            Dim doListingInfo As Boolean = False

            Sql = "Select Top 1 "
            Sql &= "CategoryID, SubCategoryID, Descr, ShortDescr "
            Sql &= "from Listing where primarylisting = 1 and profileid = " & objProfileMainHT.ProfileId & " order by listingid desc"
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                MapDataReaderToObject_ProfileHT_Listing(objData.DataReader, objProfileMainListing)
                doListingInfo = True
            End While
            objData.CloseDataReader()

            If doListingInfo Then
                'Primary Listing
                DirectoryListingInfo = GetProfileHTConfirmationDirectoryListingInnerHTML(objProfileMainHTListing, objProfileMainListing, "Primary Listing", True)

                DirectoryListingInfo &= GetProfileHTConfirmationHTMLTableRow("", "", "")
            End If

            ' The secondary listing section sits under the same flag, so it depends on a current
            ' primary listing existing as well.
            If doListingInfo Then
                'Secondary Listing
                Sql = "Select Top 1 "
                Sql &= "SecondaryListingCategoryID,SecondaryListingSubCategoryID,SecondaryListingDescr,SecondaryListingShortDescr "
                Sql &= "from ProfileHT where SecondaryListingCategoryID > 0 and profileid = " & objProfileMainHT.ProfileId & " order by ProfileHTID desc"
                objData.OpenDataReader(Sql, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    MapDataReaderToObject_ProfileHT_Listing(objData.DataReader, objProfileMainHTSecondaryListing)
                End While
                objData.CloseDataReader()

                Dim doSecondaryListingInfo As Boolean = False

                Sql = "Select Top 1 "
                Sql &= "CategoryID, SubCategoryID, Descr, ShortDescr "
                Sql &= "from Listing where primarylisting = 0 and profileid = " & objProfileMainHT.ProfileId & " order by listingid desc"
                objData.OpenDataReader(Sql, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    MapDataReaderToObject_ProfileHT_Listing(objData.DataReader, objProfileMainSecondaryListing)
                    doSecondaryListingInfo = True
                End While
                objData.CloseDataReader()

                ' The secondary section also needs a current non-primary listing. It passes
                ' IncludeHeader False so the "Directory Listings" heading appears only once.
                If doSecondaryListingInfo Then
                    SecondaryDirectoryListingInfo = GetProfileHTConfirmationDirectoryListingInnerHTML(objProfileMainHTSecondaryListing, objProfileMainSecondaryListing, "Secondary Listing", False)

                    SecondaryDirectoryListingInfo &= GetProfileHTConfirmationHTMLTableRow("", "", "")
                End If
            End If

            'Related Profiles

            Dim RelatedProfileIDs As New List(Of Integer)

            ' Collects the distinct existing profiles whose open requests point at the main
            ' profile through RelProfileID, leaving the main profile itself out.
            Sql = "Select distinct profileid from profileht where relprofileid = " & objProfileMainHT.ProfileId & " and ResultCode = '' and profileid > 0 and profileid <> " & objProfileMainHT.ProfileId
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                RelatedProfileIDs.Add(CInt(objData.DataReader("profileid")))
            End While
            objData.CloseDataReader()

            ' Requests for profiles that do not exist yet carry ProfileID 0. This query has no
            ' DISTINCT, so each such row adds its own 0 entry to the list.
            Sql = "Select profileid from profileht where relprofileid = " & objProfileMainHT.ProfileId & " and ResultCode = '' and profileid = 0"
            objData.OpenDataReader(Sql, CommandType.Text, Nothing)
            While objData.DataReader.Read
                RelatedProfileIDs.Add(CInt(objData.DataReader("profileid")))
            End While
            objData.CloseDataReader()

            ' Cleared after the first related profile, so the "Related Profiles" heading and the
            ' column headers appear only once.
            Dim IncludeProfileHeader As Boolean = True

            For Each iProfileID In RelatedProfileIDs

                ' Fresh objects and flags on each pass keep one related profile's values from
                ' carrying into the next.
                Dim objProfileHT As New WC_Profile
                Dim objProfile As New WC_Profile
                Dim DisplayProfile As Boolean = True
                Dim MainContact As Boolean = False
                Dim ReceivesCommunication As Boolean = False
                Dim hasAnyChangesHTML As String = ""
                Dim AcctRelationTypeID As Integer = 0


                Sql = "Select Top 1 *, "
                Sql &= "(Select ASF from profile where profile.ProfileID = " & iProfileID & ") As ASF, "
                Sql &= "(Select Username from profile where profile.ProfileID = " & iProfileID & ") As UserName, "
                Sql &= "(Select Password from profile where profile.ProfileID = " & iProfileID & ") As Password "
                Sql &= "From ProfileHT where profileid = " & iProfileID & " order by profilehtid desc"
                objData.OpenDataReader(Sql, CommandType.Text, Nothing)

                While objData.DataReader.Read
                    MapDataReaderToObject_ProfileHT(objData.DataReader, objProfileHT)
                    ' These flags are read straight from the ProfileHT row and converted
                    ' implicitly to Boolean and Integer.
                    MainContact = objData.DataReader("MainContact")
                    ReceivesCommunication = objData.DataReader("ReceivesCommunication")
                    AcctRelationTypeID = objData.DataReader("InvRelationTypeID")
                End While

                objData.CloseDataReader()

                ' For an ID of 0 no Profile row is read, so objProfile stays new and every field
                ' of the pending profile that differs from the defaults shows as a change.
                If iProfileID > 0 Then
                    Sql = "Select Top 1 * From Profile where profileid = " & iProfileID
                    objData.OpenDataReader(Sql, CommandType.Text, Nothing)

                    While objData.DataReader.Read
                        MapDataReaderToObject_ProfileHT(objData.DataReader, objProfile)
                    End While

                    objData.CloseDataReader()
                End If

                hasAnyChangesHTML = GetProfileHTConfirmationProfileInnerHTML(objProfileHT, objProfile, "Related Profiles", IncludeProfileHeader)

                ' Detects the "no changes" case by searching the generated text, so this phrase
                ' must stay identical to the one written in
                ' GetProfileHTConfirmationProfileInnerHTML. The message itself is still appended;
                ' only the extra detail rows are suppressed.
                If hasAnyChangesHTML.Contains("No changes have been requested") Then
                    DisplayProfile = False
                End If

                RelatedProfiles &= hasAnyChangesHTML
                IncludeProfileHeader = False

                If DisplayProfile = True Then
                    ' Boolean.ToString yields "True" or "False", which match none of
                    ' GetFriendlyName's cases, so the value shows unchanged. Its "1" and "0" cases
                    ' never fire here.
                    RelatedProfiles &= GetProfileHTConfirmationHTMLTableRow("Main Contact", "", GetFriendlyName(MainContact.ToString))
                    RelatedProfiles &= GetProfileHTConfirmationHTMLTableRow("Receives Communication", "", GetFriendlyName(ReceivesCommunication.ToString))
                    ' The relation type ID from ProfileHT is turned into its display name and
                    ' HTML-encoded before it goes into the row.
                    Dim AccountRelationType As String = WC_ProfileRelationManager.GetInvRelationTypeFromInvRelationTypeID(AcctRelationTypeID)
                    RelatedProfiles &= GetProfileHTConfirmationHTMLTableRow("Relation Type", "", HtmlText(AccountRelationType))
                End If

                RelatedProfiles &= GetProfileHTConfirmationHTMLTableRow("", "", "")

            Next

        Catch ex As Exception
            ' Rethrown after the Finally block disposes objData, so a query failure reaches the
            ' caller instead of producing partial HTML.
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' IntroText is concatenated as-is, so any markup the caller passes is rendered.
        Dim IntroTextHTML As String = IntroText & "<br/><br/>"
        ' The padding style is scoped by the table id, so it only affects this table's cells.
        Dim TableStart As String = "<style>#wc-ProfileHTConfirmationHTML td {padding:4px 8px;}</style><table width=""100%"" cellspacing=""0"" cellpadding=""6"" id=""wc-ProfileHTConfirmationHTML"">"
        Dim TableEnd As String = "</table>"

        Dim ConfirmationHTML As String = ""

        ' The listing sections are dropped only when both contain the "no changes" phrase. If
        ' there was no current primary listing, both strings are "", Contains returns False, and
        ' the Else branch appends two empty strings, giving the same output.
        If DirectoryListingInfo.Contains("No changes have been requested") AndAlso SecondaryDirectoryListingInfo.Contains("No changes have been requested") Then
            ConfirmationHTML = IntroTextHTML & TableStart & ProfileInfo & RelatedProfiles & TableEnd
        Else
            ConfirmationHTML = IntroTextHTML & TableStart & ProfileInfo & DirectoryListingInfo & SecondaryDirectoryListingInfo & RelatedProfiles & TableEnd
        End If

        ' Email problems are swallowed so the HTML is still returned to the caller.
        Try
            If SendConfirmationEmail Then
                Dim objEmail As New WC_EmailManager()
                Dim UserEmail As String = ""
                If objProfileMain.Email.Trim <> objProfileMainHT.Email.Trim Then
                    UserEmail = objProfileMain.Email.Trim + ";" + objProfileMainHT.Email.Trim
                    UserEmail = UserEmail.Replace(",", ";")
                ElseIf objProfileMain.Email.Trim <> "" Then
                    UserEmail = objProfileMain.Email.Trim.Replace(",", ";")
                ElseIf objProfileMainHT.Email.Trim <> "" Then
                    UserEmail = objProfileMainHT.Email.Trim.Replace(",", ";")
                End If
                ' The extra address is added only if IsValidEmail accepts it, and it is placed
                ' ahead of the user's addresses.
                If AdditionalEmailToSendHTMLConfirmation <> "" AndAlso objEmail.IsValidEmail(AdditionalEmailToSendHTMLConfirmation) AndAlso AdditionalEmailToSendHTMLConfirmation.Trim <> "" Then
                    If UserEmail.Trim <> "" Then
                        UserEmail = AdditionalEmailToSendHTMLConfirmation & ";" & UserEmail
                    Else
                        UserEmail = AdditionalEmailToSendHTMLConfirmation
                    End If
                End If
                Dim UserFax As String = ""
                ' The association record supplies the sender address, the subject prefix and the
                ' signature block appended under the confirmation table.
                Dim oAssInfo As WC_AssociationInfo = WC_AssociationInfoManager.GetAssociationInfoObject()
                Dim adminEmail As String = oAssInfo.Email.Replace(",", ";")
                Dim adminFax As String = ""
                Dim EmailSubject As String = oAssInfo.OrgName & " Account Changes"
                Dim EmailBody As String = ConfirmationHTML & "<br/><br/><strong>" & oAssInfo.OrgName & "</strong><br/>" & oAssInfo.Address1 & ", " & oAssInfo.City & "  " & oAssInfo.Zip & "<br/>" & oAssInfo.Email

                ' Nothing is sent unless there is both a recipient and an association address.
                If UserEmail.Trim <> "" And adminEmail <> "" Then
                    objEmail.SendEmail(UserEmail, UserFax, adminEmail, adminFax, EmailSubject, EmailBody, True, Nothing, "", "", "", "", "")
                End If
            End If
        Catch ex As Exception

        End Try


        Return ConfirmationHTML

    End Function
    ''' <summary>
    ''' Emits one three-cell row: an italic label, the old value and the new value. The text goes in
    ''' unencoded, so callers pass values through HtmlText first.
    ''' </summary>
    Public Shared Function GetProfileHTConfirmationHTMLTableRow(ByVal LabelText As String, ByVal Column1Text As String, ByVal Column2Text As String) As String
        Return "<tr><td valign=""top""><i>" & LabelText & "</i></td><td valign=""top"">" & Column1Text & "</td><td valign=""top"">" & Column2Text & "</td></tr>"
    End Function
    ''' <summary>
    ''' Returns "" for Nothing; otherwise converts the value to a string and HTML-encodes it, so "A
    ''' &amp; B" becomes "A &amp;amp; B".
    ''' </summary>
    Private Shared Function HtmlText(ByVal Value As Object) As String
        If Value Is Nothing Then Return ""
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(Value))
    End Function
    ''' <summary>
    ''' Compares every Integer, String, Boolean or Double property of the current and pending
    ''' profiles and writes a row for each difference, with the old value from Profile and the new
    ''' value from ProfileHT. The result is the optional heading and column headers, a name label,
    ''' then the rows. If nothing differs, it instead returns a "No changes have been requested"
    ''' message that callers search for.
    ''' </summary>
    Public Shared Function GetProfileHTConfirmationProfileInnerHTML(ByVal ProfileHT As WC_Profile, ByVal Profile As WC_Profile, ByVal HeaderText As String, ByVal IncludeHeader As Boolean) As String

        Dim ConfirmationHTML As String = ""

        Dim ColumnHeaders As String = "<th bgcolor=""#cccccc"" style=""background-color:#cccccc;""><td valign=""top"" bgcolor=""background-color:#cccccc;"" style=""background-color:#cccccc;""><strong>Old Value</strong></td>" & _
                                      "<td valign=""top"" bgcolor=""background-color:#cccccc;"" style=""background-color:#cccccc;""><strong>New Value</strong></td></th>"

        Dim ProfileReportName As String = ""

        ' Rows appear in whatever order reflection returns the properties.
        For Each objprop As System.Reflection.PropertyInfo In GetType(WC_Profile).GetProperties
            If objprop.PropertyType Is GetType(Integer) Or _
               objprop.PropertyType Is GetType(String) Or _
               objprop.PropertyType Is GetType(Boolean) Or _
               objprop.PropertyType Is GetType(Double) Then

                If objprop.Name.ToLower = "reportname" Then
                    ' The name label always comes from the pending copy, whether or not ReportName
                    ' changed.
                    ProfileReportName = objprop.GetValue(ProfileHT, Nothing)
                End If

                ' GetValue returns Object, so <> is a late-bound comparison of the two values. For
                ' example, FirstName "Ann" in Profile and "Anne" in ProfileHT yields the row
                ' "First Name | Ann | Anne".
                If objprop.GetValue(ProfileHT, Nothing) <> objprop.GetValue(Profile, Nothing) Then

                    Dim FriendlyName As String = objprop.Name.ToString.ToLower

                    ' Title changes are reported only in the related-profiles section and are
                    ' never listed for the main profile.
                    If FriendlyName <> "title" OrElse HeaderText.ToLower = "related profiles" Then

                        ' These properties are skipped even when they differ, so they never appear
                        ' as rows.
                        If FriendlyName <> "emailhref" AndAlso _
                           FriendlyName <> "addressdisplayhtml" AndAlso _
                           FriendlyName <> "reportnamewithprofileid" AndAlso _
                           FriendlyName <> "reportnamewithprofileidandaddressdisplay" AndAlso _
                           FriendlyName <> "gender" Then

                            ConfirmationHTML &= GetProfileHTConfirmationHTMLTableRow(GetFriendlyName(objprop.Name.ToString), HtmlText(objprop.GetValue(Profile, Nothing)), HtmlText(objprop.GetValue(ProfileHT, Nothing)))

                        End If

                    End If

                End If
            End If
        Next

        ' Falls back to "New Profile" when the pending copy has no ReportName.
        Dim ProfileNameLabel As String = "<tr><td colspan=""3""><br/><u><strong>New Profile</strong></u></td></tr>"
        If ProfileReportName <> "" Then
            ProfileNameLabel = "<tr><td colspan=""3""><br/><u><strong>" & HtmlText(ProfileReportName) & "</strong></u></td></tr>"
        End If

        Dim HeaderHTML As String = "<tr><td colspan=""3""><h2>" & HeaderText & "</h2></td></tr>"
        ' With IncludeHeader False, both the section heading and the Old/New column headers are
        ' left out, as for the second and later related profiles.
        If IncludeHeader = False Then
            ColumnHeaders = ""
            HeaderHTML = ""
        End If

        If ConfirmationHTML <> "" Then
            ConfirmationHTML = HeaderHTML & ColumnHeaders & ProfileNameLabel & ConfirmationHTML
        Else
            ' Column headers are omitted when nothing differs. This exact phrase is what
            ' GetProfileHTChangesHTML searches for when deciding to hide a section.
            ConfirmationHTML = HeaderHTML & ProfileNameLabel & "<tr><td colspan=""3"">No changes have been requested for " & HtmlText(ProfileReportName) & ".<br/><br/></td></tr>"
        End If

        Return ConfirmationHTML

    End Function
    ''' <summary>
    ''' Compares the Integer and String properties of two listings, with the old value from Listing
    ''' and the new value from ListingHT. Category and subcategory IDs are shown as names looked up
    ''' through WC_CategoryManager, and ListingID is never listed.
    ''' </summary>
    Public Shared Function GetProfileHTConfirmationDirectoryListingInnerHTML(ByVal ListingHT As WC_ProfileHT_Listing, ByVal Listing As WC_ProfileHT_Listing, ByVal HeaderText As String, ByVal IncludeHeader As Boolean) As String

        Dim ConfirmationHTML As String = ""

        Dim ColumnHeaders As String = "<th bgcolor=""#cccccc"" style=""background-color:#cccccc;""><td valign=""top"" bgcolor=""background-color:#cccccc;"" style=""background-color:#cccccc;""><strong>Old Value</strong></td>" & _
                              "<td valign=""top"" bgcolor=""background-color:#cccccc;"" style=""background-color:#cccccc;""><strong>New Value</strong></td></th>"
        Dim HeaderHTML As String = ""

        Dim objCatMgr As New WC_CategoryManager

        For Each objprop As System.Reflection.PropertyInfo In GetType(WC_ProfileHT_Listing).GetProperties
            If objprop.PropertyType Is GetType(Integer) Or objprop.PropertyType Is GetType(String) Then
                If objprop.GetValue(Listing, Nothing) <> objprop.GetValue(ListingHT, Nothing) Then

                    Dim FriendlyName As String = objprop.Name.ToString.ToLower

                    If FriendlyName = "categoryid" Then
                        ConfirmationHTML &= GetProfileHTConfirmationHTMLTableRow(GetFriendlyName(objprop.Name.ToString), HtmlText(objCatMgr.GetCategoryName(objprop.GetValue(Listing, Nothing))), HtmlText(objCatMgr.GetCategoryName(objprop.GetValue(ListingHT, Nothing))))
                    ElseIf FriendlyName = "subcategoryid" Then
                        ConfirmationHTML &= GetProfileHTConfirmationHTMLTableRow(GetFriendlyName(objprop.Name.ToString), HtmlText(objCatMgr.GetSubCategoryName(objprop.GetValue(Listing, Nothing))), HtmlText(objCatMgr.GetSubCategoryName(objprop.GetValue(ListingHT, Nothing))))
                    ElseIf FriendlyName <> "listingid" Then
                        ConfirmationHTML &= GetProfileHTConfirmationHTMLTableRow(GetFriendlyName(objprop.Name.ToString), HtmlText(objprop.GetValue(Listing, Nothing)), HtmlText(objprop.GetValue(ListingHT, Nothing)))
                    End If

                End If
            End If
        Next
        HeaderHTML = ""
        If IncludeHeader Then
            ' The heading always reads "Directory Listings"; HeaderText becomes the underlined
            ' subheading for the primary or secondary listing.
            HeaderHTML = "<tr><td colspan=""3""><h2>Directory Listings</h2></td></tr>" & ColumnHeaders
        End If
        If ConfirmationHTML <> "" Then
            ConfirmationHTML = HeaderHTML & "<tr><td colspan=""3""><br/><u><strong>" & HeaderText & "</strong></u></td></tr>" & ConfirmationHTML
        Else
            ConfirmationHTML = HeaderHTML & "<tr><td colspan=""3""><br/><u><strong>" & HeaderText & "</strong></u></td></tr>" & ConfirmationHTML
            ' The message contains the phrase "No changes have been requested", which the caller
            ' checks for both listing sections before dropping them.
            ConfirmationHTML &= "<tr><td colspan=""3"">No changes have been requested for your " & HeaderText & ".<br/><br/></td></tr>"
        End If

        Return ConfirmationHTML

    End Function
    ''' <summary>
    ''' Maps a property name to a display label by a case-insensitive match and returns unknown
    ''' names unchanged. For example, "zipext" becomes "Zip Ext" and "City" stays "City". The
    ''' strings "1" and "0" map to "Yes" and "No".
    ''' </summary>
    Public Shared Function GetFriendlyName(ByVal UnfriendlyName As String) As String
        Dim lName As String = UnfriendlyName
        Dim fName As String = UnfriendlyName
        Select Case lName.ToLower
            Case "profileid"
                fName = "ID"
            Case "orgname"
                fName = "Organization Name"
            Case "address1"
                fName = "Address Line 1"
            Case "address2"
                fName = "Address Line 2"
            Case "zipext"
                fName = "Zip Ext"
            Case "workphone"
                fName = "WorkPhone"
            Case "phonedefault"
                fName = "Default Phone"
            Case "homephone"
                fName = "Home Phone"
            Case "emailhref"
                fName = "Email HTML"
            Case "reportname"
                fName = "Proper Name"
            Case "addressdisplay"
                fName = "Proper Address"
            Case "addressdisplayhtml"
                fName = "Address HTML"
            Case "reportnamewithprofileid"
                fName = "Name Formatted with ID"
            Case "reportnamewithprofileidandaddressdisplay"
                fName = "Name Formatted with ID and Address"
            Case "categoryid"
                fName = "Category"
            Case "subcategoryid"
                fName = "Sub Category"
            Case "shortdescr"
                fName = "Short Description"
            Case "descr"
                fName = "Description"
            Case "firstname"
                fName = "First Name"
            Case "lastname"
                fName = "Last Name"
            Case "mi"
                fName = "Middle Initial"
            Case "1"
                fName = "Yes"
            Case "0"
                fName = "No"
            Case "profilenotes_notes"
                fName = "Notes"
        End Select
        Return fName
    End Function
#End Region

End Class
