' Converts rows read from a source database through OleDb adapters into destination profile,
' relation and event tables. MapProfileAddress fills the shared source caches for addresses, URLs,
' phones and emails when they are empty, then looks each record up by ID and copies the values
' onto one profile row. MapParentSubsidiaryRelations turns each affiliation row into a pair of
' mirrored relation rows. AddEventList builds event rows from the event source table and then
' calls AddEventPrice. PopulateData decides whether each finished destination table is written out
' here or handed on through the TableComplete event.
Imports WC_Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports BraraLin.dsConversion
Imports WelviNo
Imports Belbenix_Entities
Imports System.Data.SqlClient

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion
#Region "Members"
    ''' <summary>
    ''' When True, finished destination tables are written through the Populate methods and then
    ''' cleared and disposed; when False they are passed on through TableComplete and left intact.
    ''' </summary>
    Public Property PopulateData As Boolean
#End Region

#Region "Subs"
    ''' <summary>
    ''' Organisation rows prefer the physical address, fall back to the mailing address, and also
    ''' get a website from the URL table; other rows use only the mailing address. Phone, fax, email
    ''' and website are resolved the same way for both.
    ''' </summary>
    Public Overridable Sub MapProfileAddress(ByVal DestRow As dsProfile.ProfileRow, ByVal SourceRow As DataRow, ByVal blnOrgInd As Boolean)
        'Load Table ADDR with all data
        Dim objRow_ADDR, objRow_PHON, objRow_EMAI As DataRow
        Dim strPhone As String = ""
        Dim strExt As String = ""
        Dim strWSPhone As String = ""
        Dim strFax As String = ""
        Dim strEmail As String = ""
        Dim strWebsite As String = ""

        ' The source caches are class members, so a table is queried only when it is still empty;
        ' the loaded rows are reused by every later profile.
        If mobj_SourceTable_ADDR.Rows.Count < 1 Then
            Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            dtrSel.SelectCommand.CommandText = "select * from addr"
            dtrSel.Fill(mobj_SourceTable_ADDR)
            dtrSel.Dispose()
        End If
        If blnOrgInd Then
            Dim objIDs_ADDR As List(Of DataRow)
            ' The trimmed text is compared numerically, so a null or zero phyaddr selects the
            ' mailing address instead.
            If IFNull(SourceRow("phyaddr"), 0).ToString().Trim() > 0 Then
                Dim phyaddr = CInt(SourceRow("phyaddr"))
                objIDs_ADDR = mobj_SourceTable_ADDR.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("ADDR_ID") = phyaddr).
                        Select(Function(row) row).ToList()
            Else
                Dim mailaddr = CInt(SourceRow("mailaddr"))
                objIDs_ADDR = mobj_SourceTable_ADDR.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("ADDR_ID") = mailaddr).
                        Select(Function(row) row).ToList()
            End If


            ' Only the first matching address is used; with no match, the address fields of
            ' DestRow are not assigned here.
            If objIDs_ADDR.Count > 0 Then
                objRow_ADDR = objIDs_ADDR(0)
                DestRow.Address1 = IFNull(objRow_ADDR("address1"), "").ToString().Trim()
                DestRow.Address2 = IFNull(objRow_ADDR("address2"), "").ToString().Trim()
                DestRow.City = IFNull(objRow_ADDR("city"), "").ToString().Trim()
                DestRow.State = IFNull(objRow_ADDR("state"), "").ToString().Trim()
                DestRow.County = IFNull(objRow_ADDR("county"), "").ToString().Trim()
                ' Zip split: "123456789" gives Zip "12345" and ZipExt "6789"; "12345-6789" gives
                ' ZipExt "-6789"; a six-character value keeps only Zip and sets ZipExt to "".
                If (Len(IFNull(objRow_ADDR("zip"), "").ToString().Trim()) >= 5) Then
                    DestRow.Zip = objRow_ADDR("zip").ToString().Trim().Substring(0, 5)
                    If Len(objRow_ADDR("zip").ToString().Trim()) > 6 Then
                        DestRow.ZipExt = objRow_ADDR("zip").ToString().Trim().Substring(5)

                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' A status of PRIV, in any case and with spaces trimmed, also records a "Private
                ' Address" affiliation for the profile.
                If IFNull(objRow_ADDR("status"), "").ToString().Trim().ToUpper() = "PRIV" Then
                    MapAffPro(DestRow.ProfileId, "Private Address", 0)
                End If
            End If
            'adding ability to use urla table
            If mobj_SourceTable_URLA.Rows.Count < 1 Then
                Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
                dtrSel.SelectCommand.CommandText = "select * from urla"
                dtrSel.Fill(mobj_SourceTable_URLA)
                dtrSel.Dispose()
            End If
            ' FirstOrDefault returns Nothing when no URL row matches. A null url value passes the
            ' check below, and IFNull then turns it into an empty string.
            Dim url_id = CInt(SourceRow("url_id"))
            Dim objResult = mobj_SourceTable_URLA.Rows.Cast(Of DataRow)().Where(Function(row) row.Field(Of Int32)("url_id") = url_id).Select(Function(row) row("url")).FirstOrDefault()

            If Not objResult Is Nothing Then
                strWebsite = IFNull(objResult, "").ToString().Trim()
            End If
        Else
            ' In this branch, the lookup runs before the guard below; a mailaddr of zero or less
            ' leaves the address unmapped. County is not copied here.
            Dim mailaddr = CInt(SourceRow("mailaddr"))
            Dim objIDs_ADDR = mobj_SourceTable_ADDR.Rows.Cast(Of DataRow)().Where(Function(row) row.Field(Of Int32)("ADDR_ID") = mailaddr).Select(Function(row) row).FirstOrDefault()

            If mobj_SourceTable_ADDR.Rows.Count > 0 And mailaddr > 0 Then
                objRow_ADDR = objIDs_ADDR
                If Not objRow_ADDR Is Nothing Then
                    DestRow.Address1 = IFNull(objRow_ADDR("address1"), "").ToString().Trim()
                    DestRow.Address2 = IFNull(objRow_ADDR("address2"), "").ToString().Trim()
                    DestRow.City = IFNull(objRow_ADDR("city"), "").ToString().Trim()
                    DestRow.State = IFNull(objRow_ADDR("state"), "").ToString().Trim()
                    If (Len(IFNull(objRow_ADDR("zip"), "").ToString().Trim()) >= 5) Then
                        DestRow.Zip = objRow_ADDR("zip").ToString().Trim().Substring(0, 5)
                        If Len(objRow_ADDR("zip").ToString().Trim()) > 6 Then
                            DestRow.ZipExt = objRow_ADDR("zip").ToString().Trim().Substring(5)

                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                    If IFNull(objRow_ADDR("status"), "").ToString().Trim().ToUpper() = "PRIV" Then
                        MapAffPro(DestRow.ProfileId, "Private Address", 0)
                    End If
                End If
            End If
        End If

        Dim objResult_PHON As DataRow
        If mobj_SourceTable_PHON.Rows.Count < 1 Then
            Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            dtrSel.SelectCommand.CommandText = "select * from phon"
            dtrSel.Fill(mobj_SourceTable_PHON)
            dtrSel.Dispose()
        End If
        ' phone1_id is converted without a null check, unlike the fax and second phone IDs further
        ' down.
        Dim phone1_id = CInt(SourceRow("phone1_id"))
        objResult_PHON = mobj_SourceTable_PHON.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("PHON_ID") = phone1_id).
                        Select(Function(row) row).FirstOrDefault()
        If Not objResult_PHON Is Nothing Then
            strPhone = FormatPhone(objResult_PHON("phone").ToString().Trim())
            strExt = IFNull(objResult_PHON("ext"), "").ToString().Trim()
        End If

        'EMAIL TABLE
        If mobj_SourceTable_EMAI.Rows.Count < 1 Then
            Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            dtrSel.SelectCommand.CommandText = "select * from emai"
            dtrSel.Fill(mobj_SourceTable_EMAI)
            dtrSel.Dispose()
        End If
        ' The database value is converted implicitly to Int32 on assignment.
        Dim email_id As Int32 = SourceRow("email_id")
        objRow_EMAI = mobj_SourceTable_EMAI.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("EMAIL_ID") = email_id).
                        Select(Function(row) row).FirstOrDefault()
        If Not objRow_EMAI Is Nothing Then
            strEmail = IFNull(objRow_EMAI("email"), "").ToString().Trim()
        End If


        ' The fax lookup reuses the PHON cache loaded above, so it depends on that earlier load
        ' having run first.
        If IFNull(SourceRow("fax_id"), "").ToString().Trim <> "" Then
            Dim fax_id = CInt(SourceRow("fax_id"))
            objRow_PHON = mobj_SourceTable_PHON.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("PHON_ID") = fax_id).
                        Select(Function(row) row).FirstOrDefault()
            If Not objRow_PHON Is Nothing Then
                strFax = IFNull(objRow_PHON("phone"), "").ToString().Trim
            End If
        End If

        If IFNull(SourceRow("phone2_id"), "").ToString().Trim <> "" Then
            Dim phone2_id = CInt(SourceRow("phone2_id"))
            Dim objResults_PHON = mobj_SourceTable_PHON.Rows.
                    Cast(Of DataRow)().
                        Where(Function(row) row.Field(Of Integer)("PHON_ID") = phone2_id).
                        Select(Function(row) row).FirstOrDefault()
            If Not objResults_PHON Is Nothing Then
                strWSPhone = IFNull(objResults_PHON("phone"), "").ToString().Trim
                ' A second phone whose usertype is CELL fills CellPhone; any other type fills
                ' HomePhone, and the other field is not touched.
                If IFNull(objResults_PHON("usertype"), "").ToString().Trim().ToUpper = "CELL" Then
                    DestRow.CellPhone = FormatPhone(strWSPhone)
                Else
                    DestRow.HomePhone = FormatPhone(strWSPhone)
                End If
            End If
        End If

        ' These five fields are assigned on every call, so a failed lookup leaves its field as an
        ' empty string, run through FormatPhone where applicable.
        DestRow.WorkPhone = FormatPhone(strPhone)
        DestRow.Ext = strExt
        DestRow.Fax = FormatPhone(strFax)
        DestRow.Email = strEmail
        DestRow.Website = strWebsite

    End Sub

    ''' <summary>
    ''' Each affl row yields two rows. For example, prim_id 10 and second_id 20 give (10, 20, Parent
    ''' 5, inverse Subsidiary 6) and the mirrored (20, 10, Subsidiary 6, inverse Parent 5).
    ''' </summary>
    Public Overridable Sub MapParentSubsidiaryRelations()
        Dim dear, dearInverse As dsProfileRelations.ProfileRelationsRow
        AddMessage("Mapping parent subsidiary relations")
        Dim objTable_AFFL As New DataTable
        Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        Dim objRowOld As DataRow
        dtrSel.SelectCommand.CommandText = "select * from affl"
        dtrSel.Fill(objTable_AFFL)
        dtrSel.Dispose()

        Dim intIDCount As Int32 = 0
        Dim dtStart As DateTime = DateTime.Now
        For Each objRowOld In objTable_AFFL.Rows
            ' Reports progress using the total row count, the number already processed and the
            ' start time.
            Call AddMessage("", objTable_AFFL.Rows.Count, intIDCount, dtStart, 68)
            dear = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            dearInverse = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            ' The IDs go through ToString and Trim before CInt, so padded numeric text still
            ' converts.
            dear.ProfileID = CInt(objRowOld("prim_id").ToString().Trim())
            dear.RelProfileID = CInt(objRowOld("second_id").ToString().Trim())
            dear.RelationTypeID = 5
            dear.RelationType = "Parent"
            dear.InvRelationType = "Subsidiary"
            dear.InvRelationTypeID = 6
            dear.DateChanged = Date.Now
            dear.DateCreated = Date.Now
            mobj_DestTable_ProfileRelations.Rows.Add(dear)

            'Inverse relationship
            dearInverse.ProfileID = dear.RelProfileID
            ' The inverse row swaps both the profile IDs and the type IDs and names of the row
            ' added above, so each direction can be looked up on its own.
            dearInverse.RelProfileID = dear.ProfileID
            dearInverse.RelationTypeID = dear.InvRelationTypeID
            dearInverse.InvRelationTypeID = dear.RelationTypeID
            dearInverse.RelationType = dear.InvRelationType
            dearInverse.InvRelationType = dear.RelationType
            dearInverse.DateChanged = Date.Now
            dearInverse.DateCreated = Date.Now
            mobj_DestTable_ProfileRelations.Rows.Add(dearInverse)
            'increment relation counter
            intIDCount += 1
        Next
        ' Only the temporary affl table is released here; the destination relations table stays
        ' alive until it is populated or handed off.
        objTable_AFFL.Clear()
        objTable_AFFL.Dispose()

        AddMessage("Populating profile relations", 100)
        ' After populating, the member relations table is cleared and disposed, so it cannot be
        ' reused later in the same instance.
        If PopulateData Then
            PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            Call mobj_DestTable_ProfileRelations.Clear()
            Call mobj_DestTable_ProfileRelations.Dispose()
        Else
            RaiseEvent TableComplete(mobj_DestTable_ProfileRelations, GetType(dsProfileRelations.ProfileRelationsDataTable))
        End If
    End Sub


    ''' <summary>
    ''' The events table is passed ByRef and is loaded from mfun only when the caller supplies it
    ''' empty. This lets a caller prefill it, and it leaves the loaded rows available to the caller
    ''' afterwards.
    ''' </summary>
    Public Overridable Sub AddEventList(ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable, ByRef obj_SourceTable_Events As DataTable)
        AddMessage("Extracting Event List")
        Dim obj_DestTable_EventList As New dsEventList.EventListDataTable
        Dim dear As dsEventList.EventListRow


        If obj_SourceTable_Events.Rows.Count < 1 Then
            Dim dtrSel As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            ' IDs of zero or less are excluded, and the rows are ordered by ID, so events are
            ' added in ascending ID order.
            dtrSel.SelectCommand.CommandText = "select * from mfun where mfun_id > 0 order by mfun_id"
            dtrSel.Fill(obj_SourceTable_Events)
            dtrSel.Dispose()
        End If

        Dim objRowOld As DataRow
        Dim dtStart As DateTime = DateTime.Now
        Dim intIDCount As Int32 = 0

        For Each objRowOld In obj_SourceTable_Events.Rows
            Call AddMessage("Processing Event List", obj_SourceTable_Events.Rows.Count, intIDCount, dtStart, 6)
            dear = obj_DestTable_EventList.NewRow()
            dear.EventId = objRowOld("mfun_id")
            dear.ProfileID = CInt(objRowOld("locationid"))
            dear.EventName = IFNull(objRowOld("descript"), "").ToString.Trim
            dear.EventType = IFNull(objRowOld("func_grp"), "").ToString.Trim
            ' EventDate uses a valid start date first, then a valid end date, and the current time
            ' when neither is valid.
            If IsValidDate(objRowOld("startdate")) Then
                dear.EventDate = CType(objRowOld("startdate").ToString().Trim(), DateTime)
            ElseIf IsValidDate(objRowOld("enddate")) Then
                dear.EventDate = CType(objRowOld("enddate").ToString().Trim(), DateTime)
            Else
                dear.EventDate = DateTime.Now
            End If
            If IsValidDate(objRowOld("enddate")) Then
                ' An end date at or before the cutoff falls back to EventDate, as an invalid end
                ' date does, so EventEndDate is always assigned.
                If objRowOld("enddate") > CDate("1/1/1900") Then
                    dear.EventEndDate = CType(objRowOld("enddate").ToString().Trim(), DateTime)
                Else
                    dear.EventEndDate = dear.EventDate
                End If
            Else
                dear.EventEndDate = dear.EventDate
            End If
            dear.EventTime = IFNull(objRowOld("starttime"), "").ToString.Trim
            dear.EndTime = IFNull(objRowOld("endtime"), "").ToString.Trim
            dear.Descr = IFNull(objRowOld("remarks"), "").ToString.Trim
            dear.Location = IFNull(objRowOld("location1"), "").ToString.Trim
            ' Capacity is assigned directly, relying on implicit conversion of the database value.
            dear.MaxAttendees = objRowOld("capacity")
            dear.OrgEvent = True
            ' Events dated before now are marked closed, and registration is disabled for exactly
            ' those events.
            dear.Closed = IIf(dear.EventDate < DateTime.Now, True, False)
            dear.DisableRegistration = dear.Closed
            dear.DateCreated = DateTime.Now
            dear.DateChanged = DateTime.Now
            obj_DestTable_EventList.Rows.Add(dear)
            'increment event counter
            intIDCount += 1

        Next

        ' Price rows are built only after every event row has been created, and before the event
        ' list is populated or handed off.
        AddEventPrice(mobj_DestTable_EventPrice)

        AddMessage("Populating Event List Table", 0)
        ' Same hand-off as for relations: populate and dispose when PopulateData is True,
        ' otherwise raise TableComplete with the table type.
        If PopulateData Then
            PopulateEventListTable(obj_DestTable_EventList, True, True, Nothing)
            Call obj_DestTable_EventList.Clear()
            Call obj_DestTable_EventList.Dispose()
        Else
            RaiseEvent TableComplete(obj_DestTable_EventList, GetType(dsEventList.EventListDataTable))
        End If
    End Sub

#End Region
End Class
