' Copies address, contact and event data from a source OLE DB database into destination typed
' tables. MapProfileAddress fills one profile row from the addr, urla, phon and emai lookup
' tables, which sit in class fields: the first call that finds a table empty loads it, and later
' calls reuse it. MapParentSubsidiaryRelations streams affl links and stores each one twice, once
' in each direction. AddEventList builds event rows from mfun and calls AddEventPrice. Both of
' these then hand their table on the same way: they write it through ConversionGateway when
' PopulateData is set, or raise TableComplete when it is not.
Imports System.Data.OleDb
Imports BraraLin.dsColumnSetting
Imports BraraLin.dsConversionStatus
Imports BraraLin.dsPayment
Imports BraraLin.dsProfileSetting
Imports BraraLin.dsExhibit
Imports BraraLin.dsConversionTable
Imports BraraLin.dsConversionColumn
Imports BraraLin.dsColumnMap
Imports BraraLin.dsProfile
Imports BraraLin.dsConversionSetting
Imports BraraLin.dsProfileRelations
Imports BraraLin.dsMembership
Imports BraraLin.dsUserGroup
Imports BraraLin.dsEvent
Imports BraraLin.dsDemographic
Imports BraraLin.dsBadge
Imports BraraLin.dsPricing
Imports BraraLin.dsUserFields
Imports BraraLin.dsOrders
Imports BraraLin.dsActivityAttendance
Imports BraraLin.dsSubGroup
Imports BraraLin.dsEventCustomFields
Imports BraraLin.dsEventList
Imports BraraLin.dsEventPrice
Imports BraraLin.dsProductCategory
Imports BraraLin.dsProductAttribute
Imports BraraLin.dsProduct
Imports BraraLin.dsResource
Imports BraraLin.dsCustomField

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Map address, phone, fax, email and website records from source database onto a profile row
    ''' </summary>
    Public Overridable Sub MapProfileAddress(ByVal DestRow As BraraLin.dsProfile.ProfileRow,
                                             ByVal SourceRow As DataRow,
                                             ByVal blnOrgInd As Boolean)

        ' These locals start empty, so any lookup that finds nothing is written to the profile as
        ' an empty string at the end.
        Dim strPhone As String = ""
        Dim strPhoneExt As String = ""
        Dim strFax As String = ""
        Dim strEmail As String = ""
        Dim strWebSite As String = ""
        Dim strCellPhone As String = ""

        Dim drAddr As DataRow
        Dim drEmail As DataRow
        Dim drPhone As DataRow

        Dim arrDrAddr As Object

        Dim objURL As Object

        Dim strTempString As String


        ' Row count is the only cache test, so the whole addr table is queried once and then
        ' filtered in memory on every later call.
        If mobj_SourceTable_ADDR.Rows.Count < 1 Then
            Dim mobj_SourceDataAdapter_ADDR As OleDbDataAdapter = GetSourceDataAdapter()
            mobj_SourceDataAdapter_ADDR.SelectCommand.CommandText = "select * from addr"
            mobj_SourceDataAdapter_ADDR.Fill(mobj_SourceTable_ADDR)
            mobj_SourceDataAdapter_ADDR.Dispose()
        End If

        If blnOrgInd Then
            ' IFNull turns a null phyaddr into 0, and VB's loose typing compares the trimmed
            ' string as a number. For example, null gives "0" > 0, which is False, so the mailing
            ' address is used; "17" picks the physical address.
            If ConversionGateway.IFNull(SourceRow("phyaddr"), 0).ToString.Trim > 0 Then
                Dim intPhyAddrId As Integer = SourceRow("phyaddr")
                ' ToList keeps every matching addr row, but only the first is read below.
                arrDrAddr = (From row As DataRow In mobj_SourceTable_ADDR.Rows
                             Where row.Field(Of Integer)("addr_id") = intPhyAddrId
                             Select row).ToList
            Else
                Dim intMailAddrId As Integer = SourceRow("mailaddr")
                arrDrAddr = (From row As DataRow In mobj_SourceTable_ADDR.Rows
                             Where row.Field(Of Integer)("addr_id") = intMailAddrId
                             Select row).ToList
            End If

            If arrDrAddr.Count > 0 Then
                drAddr = arrDrAddr(0)

                DestRow.Address1 = ConversionGateway.IFNull(drAddr("address1"), "").ToString.Trim
                DestRow.Address2 = ConversionGateway.IFNull(drAddr("address2"), "").ToString.Trim
                DestRow.City = ConversionGateway.IFNull(drAddr("city"), "").ToString.Trim
                DestRow.State = ConversionGateway.IFNull(drAddr("state"), "").ToString.Trim
                DestRow.County = ConversionGateway.IFNull(drAddr("county"), "").ToString.Trim

                ' Worked zip cases: "123456789" gives Zip "12345" and ZipExt "6789". "12345-6789"
                ' gives ZipExt "-6789", because Substring(5) keeps the hyphen. A six-character
                ' value such as "123456" gives an empty ZipExt, since more than six characters are
                ' needed. Anything under five characters blanks both fields.
                If Len(ConversionGateway.IFNull(drAddr("zip"), "").ToString.Trim) >= 5 Then
                    DestRow.Zip = drAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(drAddr("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = drAddr("zip").ToString.Trim.Substring(5)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If
                ' A PRIV status, compared case-insensitively after trimming, passes the profile
                ' id, the "Private Address" label and 0 to MapAffPro.
                If ConversionGateway.IFNull(drAddr("status"), "").ToString.Trim.ToUpper = "PRIV" Then
                    MapAffPro(DestRow.ProfileId, "Private Address", 0)
                End If

            End If


            ' The urla table is loaded and searched only on the organization path, so on the
            ' individual path strWebSite stays empty and the website is written blank.
            If mobj_SourceTable_URLA.Rows.Count < 1 Then
                Dim mobj_SourceDataAdapter_URLA As OleDbDataAdapter = GetSourceDataAdapter()
                mobj_SourceDataAdapter_URLA.SelectCommand.CommandText = "select * from urla"
                mobj_SourceDataAdapter_URLA.Fill(mobj_SourceTable_URLA)
                mobj_SourceDataAdapter_URLA.Dispose()
            End If

            ' url_id is converted straight to Integer. The query projects only the url column, and
            ' FirstOrDefault yields Nothing when no row matches.
            Dim intUrlId As Integer = SourceRow("url_id")
            objURL = (From row As DataRow In mobj_SourceTable_URLA.Rows
                      Where row.Field(Of Integer)("url_id") = intUrlId
                      Select row("url")).FirstOrDefault

            If objURL IsNot Nothing Then
                strWebSite = ConversionGateway.IFNull(objURL, "").ToString.Trim
            End If
        Else
            ' The individual path uses only the mailing address and does not set County, unlike
            ' the organization branch.
            Dim intMailAddrId As Integer = SourceRow("mailaddr")
            ' The lookup runs before the guard below. Its result is used only when the mail id is
            ' positive and the addr cache holds rows; otherwise the address fields keep whatever
            ' the row already had.
            drAddr = (From row As DataRow In mobj_SourceTable_ADDR.Rows
                      Where row.Field(Of Integer)("addr_id") = intMailAddrId
                      Select row).FirstOrDefault

            If mobj_SourceTable_ADDR.Rows.Count > 0 And intMailAddrId > 0 Then

                If Not drAddr Is Nothing Then

                    DestRow.Address1 = ConversionGateway.IFNull(drAddr("address1"), "").ToString.Trim
                    DestRow.Address2 = ConversionGateway.IFNull(drAddr("address2"), "").ToString.Trim

                    DestRow.City = ConversionGateway.IFNull(drAddr("city"), "").ToString.Trim
                    DestRow.State = ConversionGateway.IFNull(drAddr("state"), "").ToString.Trim
                    If Len(ConversionGateway.IFNull(drAddr("zip"), "").ToString.Trim) >= 5 Then
                        DestRow.Zip = drAddr("zip").ToString.Trim.Substring(0, 5)
                        If Len(drAddr("zip").ToString.Trim) > 6 Then
                            DestRow.ZipExt = drAddr("zip").ToString.Trim.Substring(5)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                    If ConversionGateway.IFNull(drAddr("status"), "").ToString.Trim.ToUpper = "PRIV" Then
                        MapAffPro(DestRow.ProfileId, "Private Address", 0)
                    End If


                End If

            End If

        End If


        ' One phon cache serves the phone1, fax and phone2 lookups, so it is loaded once before
        ' any of them.
        If mobj_SourceTable_PHON.Rows.Count < 1 Then
            Dim mobj_SourceDataAdapter_PHON As OleDbDataAdapter = GetSourceDataAdapter()
            mobj_SourceDataAdapter_PHON.SelectCommand.CommandText = "select * from phon"
            mobj_SourceDataAdapter_PHON.Fill(mobj_SourceTable_PHON)
            mobj_SourceDataAdapter_PHON.Dispose()

        End If

        ' phone1_id is converted without a blank check, unlike fax_id and phone2_id below.
        Dim intPhone1Id As Integer = SourceRow("phone1_id")
        drPhone = (From row As DataRow In mobj_SourceTable_PHON.Rows
                   Where row.Field(Of Integer)("phon_id") = intPhone1Id
                   Select row).FirstOrDefault

        If Not drPhone Is Nothing Then
            ' The phone1 record supplies the work phone and its extension; the extension is kept
            ' as trimmed text.
            strPhone = FormatPhone(drPhone("phone").ToString.Trim)
            strPhoneExt = ConversionGateway.IFNull(drPhone("ext"), "").ToString.Trim
        End If

        If mobj_SourceTable_EMAI.Rows.Count < 1 Then
            Dim mobj_SourceDataAdapter_EMAI As OleDbDataAdapter = GetSourceDataAdapter()
            mobj_SourceDataAdapter_EMAI.SelectCommand.CommandText = "select * from emai"
            mobj_SourceDataAdapter_EMAI.Fill(mobj_SourceTable_EMAI)
            mobj_SourceDataAdapter_EMAI.Dispose()
        End If

        Dim intEmailId As Integer = SourceRow("email_id")
        drEmail = (From row As DataRow In mobj_SourceTable_EMAI.Rows
                   Where row.Field(Of Integer)("email_id") = intEmailId
                   Select row).FirstOrDefault

        If Not drEmail Is Nothing Then
            strEmail = ConversionGateway.IFNull(drEmail("email"), "").ToString.Trim
        End If

        ' A null fax_id becomes "" through IFNull, so the lookup is skipped and strFax stays
        ' empty; FormatPhone still runs on that empty string later.
        If Not String.IsNullOrWhiteSpace(ConversionGateway.IFNull(SourceRow("fax_id"), "")) Then

            Dim intFaxId As Integer = SourceRow("fax_id")
            drPhone = (From row As DataRow In mobj_SourceTable_PHON.Rows
                       Where row.Field(Of Integer)("phon_id") = intFaxId
                       Select row).FirstOrDefault

            If Not drPhone Is Nothing Then
                strFax = ConversionGateway.IFNull(drPhone("phone"), "").ToString.Trim
            End If
        End If

        ' phone2 is written directly to the row: to CellPhone when its usertype is CELL, otherwise
        ' to HomePhone. When phone2 is missing or unmatched, neither field is touched.
        If Not String.IsNullOrWhiteSpace(ConversionGateway.IFNull(SourceRow("phone2_id"), "")) Then

            Dim intPhone2Id As Integer = SourceRow("phone2_id")
            drPhone = (From row As DataRow In mobj_SourceTable_PHON.Rows
                       Where row.Field(Of Integer)("phon_id") = intPhone2Id
                       Select row).FirstOrDefault

            If Not drPhone Is Nothing Then
                strTempString = ConversionGateway.IFNull(drPhone("phone"), "").ToString.Trim
                If ConversionGateway.IFNull(drPhone("usertype"), "").ToString.Trim.ToUpper = "CELL" Then
                    DestRow.CellPhone = FormatPhone(strTempString)
                Else
                    DestRow.HomePhone = FormatPhone(strTempString)
                End If

            End If
        End If

        ' These assignments run on every call, so the work phone, extension, fax, email and
        ' website are overwritten, with blanks when their lookups failed.
        DestRow.WorkPhone = FormatPhone(strPhone)
        DestRow.Ext = strPhoneExt
        DestRow.Fax = FormatPhone(strFax)
        DestRow.Email = strEmail
        DestRow.Website = strWebSite

    End Sub
    ''' <summary>
    ''' Extract Profile parent and subsidiary relations from source database and add to db
    ''' </summary>
    Public Overridable Sub MapParentSubsidiaryRelations()
        AddMessage("Mapping parent subsidiary relations")

        Dim drSource As OleDbDataReader
        Dim drDestProfileOrg As ProfileRelationsRow
        Dim drDestOrgProfile As ProfileRelationsRow

        ' The reader streams affl rows, but every relation row is buffered in
        ' mobj_DestTable_ProfileRelations until the loop ends.
        drSource = ExecuteDataReader("SELECT * FROM affl")

        While drSource.Read()

            drDestProfileOrg = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            drDestOrgProfile = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

            ' prim_id is stored as the parent and second_id as the subsidiary, using the relation
            ' type pair 5 and 6 with the labels exactly as written.
            drDestProfileOrg.ProfileID = drSource("prim_id").ToString.Trim
            drDestProfileOrg.RelProfileID = drSource("second_id").ToString.Trim
            drDestProfileOrg.RelationTypeID = 5
            drDestProfileOrg.RelationType = "Parent"
            drDestProfileOrg.InvRelationTypeID = 6
            drDestProfileOrg.InvRelationType = "Subsidary"
            drDestProfileOrg.DateCreated = DateTime.Now
            drDestProfileOrg.DateChanged = DateTime.Now

            mobj_DestTable_ProfileRelations.Rows.Add(drDestProfileOrg)

            ' The mirrored row swaps the two ids and the type/inverse pair, so the link can be
            ' found from either profile. For example, prim 10 and second 20 yield (10, 20, 5,
            ' Parent) and (20, 10, 6, Subsidary).
            drDestOrgProfile.ProfileID = drDestProfileOrg.RelProfileID
            drDestOrgProfile.RelProfileID = drDestProfileOrg.ProfileID
            drDestOrgProfile.RelationTypeID = drDestProfileOrg.InvRelationTypeID
            drDestOrgProfile.InvRelationTypeID = drDestProfileOrg.RelationTypeID
            drDestOrgProfile.RelationType = drDestProfileOrg.InvRelationType
            drDestOrgProfile.InvRelationType = drDestProfileOrg.RelationType
            drDestOrgProfile.DateCreated = DateTime.Now
            drDestOrgProfile.DateChanged = DateTime.Now

            mobj_DestTable_ProfileRelations.Rows.Add(drDestOrgProfile)

        End While

        ' The reader is closed before the populate step.
        drSource.Close()
        drSource.Dispose()

        AddMessage("Populating profile relations", 100)

        ' With PopulateData set, the gateway writes the rows, then the table is cleared and
        ' disposed while the field still refers to it. Otherwise TableComplete hands the table and
        ' its type to the handler.
        If PopulateData Then
            ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)

            mobj_DestTable_ProfileRelations.Clear()
            mobj_DestTable_ProfileRelations.Dispose()
        Else
            RaiseEvent TableComplete(mobj_DestTable_ProfileRelations, GetType(ProfileRelationsDataTable))
        End If
    End Sub

    ''' <summary>
    ''' Both parameters are ByRef. A caller that passes an already filled events table skips the
    ''' query, and a table filled here stays visible to the caller afterwards.
    ''' </summary>
    Public Overridable Sub AddEventList(ByRef mobj_DestTable_EventPrice As BraraLin.dsEventPrice.EventPriceDataTable, ByRef obj_SourceTable_Events As DataTable)

        AddMessage("Extracting Event List")

        Dim drDestEvent As EventListRow
        Dim obj_DestTable_EventList As New EventListDataTable

        If obj_SourceTable_Events.Rows.Count < 1 Then
            Dim obj_SourceDataAdapter_Events As OleDbDataAdapter = GetSourceDataAdapter()
            ' Only positive mfun_id rows are read, and they are ordered by id, so event rows are
            ' added in id order.
            obj_SourceDataAdapter_Events.SelectCommand.CommandText = "select * from mfun where mfun_id > 0 order by mfun_id"
            obj_SourceDataAdapter_Events.Fill(obj_SourceTable_Events)
            obj_SourceDataAdapter_Events.Dispose()
        End If

        Dim drSource As DataRow

        Dim startTime As DateTime = DateTime.Now
        Dim iIndex As Integer = 0

        For Each drSource In obj_SourceTable_Events.Rows
            ' The progress message receives the total count, the current index and the start time
            ' on each row.
            AddMessage("Processing Event List", obj_SourceTable_Events.Rows.Count, iIndex, startTime, 6)

            drDestEvent = obj_DestTable_EventList.NewRow

            ' The event id and the profile id, taken from locationid, are assigned directly with
            ' no null handling.
            drDestEvent.EventId = drSource("mfun_id")
            drDestEvent.ProfileID = drSource("locationid")
            drDestEvent.EventName = ConversionGateway.IFNull(drSource("descript"), "").ToString.Trim
            drDestEvent.EventType = ConversionGateway.IFNull(drSource("func_grp"), "").ToString.Trim

            ' EventDate falls back in order: startdate, then enddate, then the current time. For
            ' example, an invalid startdate with a valid enddate of 3/5 gives an EventDate of 3/5.
            If ConversionGateway.IsValidDate(drSource("startdate")) Then
                drDestEvent.EventDate = drSource("startdate").ToString.Trim
            ElseIf ConversionGateway.IsValidDate(drSource("enddate")) Then
                drDestEvent.EventDate = drSource("enddate").ToString.Trim
            Else
                drDestEvent.EventDate = DateTime.Now
            End If

            ' EventEndDate uses enddate only when it is valid and later than 1/1/1900; otherwise
            ' it repeats EventDate, so the end is never left unset.
            If ConversionGateway.IsValidDate(drSource("enddate")) Then
                If drSource("enddate") > CDate("1/1/1900") Then
                    drDestEvent.EventEndDate = drSource("enddate").ToString.Trim
                Else
                    drDestEvent.EventEndDate = drDestEvent.EventDate
                End If

            Else
                drDestEvent.EventEndDate = drDestEvent.EventDate
            End If

            drDestEvent.EventTime = ConversionGateway.IFNull(drSource("starttime"), "").ToString.Trim
            drDestEvent.EndTime = ConversionGateway.IFNull(drSource("endtime"), "").ToString.Trim

            drDestEvent.Descr = ConversionGateway.IFNull(drSource("remarks"), "").ToString.Trim
            drDestEvent.Location = ConversionGateway.IFNull(drSource("location1"), "").ToString.Trim
            drDestEvent.MaxAttendees = drSource("capacity")
            drDestEvent.OrgEvent = True

            ' An event counts as closed when its date is earlier than the moment this line runs,
            ' and registration is disabled exactly for closed events.
            drDestEvent.Closed = IIf(drDestEvent.EventDate < DateTime.Now, True, False)
            drDestEvent.DisableRegistration = drDestEvent.Closed
            drDestEvent.DateCreated = DateTime.Now
            drDestEvent.DateChanged = DateTime.Now

            obj_DestTable_EventList.Rows.Add(drDestEvent)
            iIndex += 1

        Next

        Dim intRowCount As Integer

        intRowCount = obj_DestTable_EventList.Rows.Count
        ' AddEventPrice is called with the caller's price table before the event list is written
        ' or handed off.
        AddEventPrice(mobj_DestTable_EventPrice)
        AddMessage("Populating Event List Table", 0)

        ' The same hand-off as the relations: write, clear and dispose when PopulateData is set,
        ' or raise TableComplete otherwise.
        If PopulateData Then
            ConversionGateway.PopulateEventListTable(obj_DestTable_EventList, True, True, Nothing)

            obj_DestTable_EventList.Clear()
            obj_DestTable_EventList.Dispose()
        Else
            RaiseEvent TableComplete(obj_DestTable_EventList, GetType(EventListDataTable))
        End If


    End Sub

End Class
