' Converts rows read from a source database through OleDb readers and adapters into typed
' destination DataTables: referral summaries, member join/drop activity, member activity types,
' custom fields, invoice service periods and general-ledger accounts. Most builders fill a table
' row by row from a source query. Depending on PopulateData, they either write the table through
' ConversionGateway and then clear and dispose it, or hand it out through the TableComplete event.
' AddMemberActivityType fills the shared maps mhst_ActivityTypeID and mhst_ActivityType.
' AddAccounts and AccountExists share marl_Accounts so that an account number is added once.
Imports WelviNo
Imports BraraLin
Imports System.Data.OleDb
Imports belreno
Imports Ionic.Zip
Imports System.Xml.Serialization
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices


Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Chooses the ending of the table builders: True writes the finished table through
    ''' ConversionGateway and then clears and disposes it, while False raises TableComplete and
    ''' leaves the table intact for the handler.
    ''' </summary>
    Public Property PopulateData As Boolean


    ''' <summary>
    ''' Scans the rows in order and returns eventpriceid from the first row whose trimmed
    ''' teasermessage equals strEventPrice exactly. The argument itself is not trimmed, so callers
    ''' must pass trimmed text. When nothing matches, the result is 0 because int_EventpriceID
    ''' starts at its default value.
    ''' </summary>
    Public Overridable Function GetEventPriceID(ByVal strEventPrice As String, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable) As Integer
        Dim i As Integer
        Dim int_EventpriceID As Integer
        Try

            For i = 0 To mobj_DestTable_EventPrice.Rows.Count - 1
                If strEventPrice = mobj_DestTable_EventPrice.Rows(i).Item("teasermessage").ToString.Trim Then
                    int_EventpriceID = mobj_DestTable_EventPrice.Rows(i).Item("eventpriceid")
                    Exit For
                End If
            Next
            Return int_EventpriceID
        Catch ex As Exception
            ' Every failure is rethrown as a plain Exception whose message is the full text of the
            ' innermost exception, so callers see only that text and not the original exception
            ' type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Appends one ReferralSummary row for each cached refd row whose id equals intSourceID, and
    ''' appends nothing when there is no match. The refd table is read from the source only on the
    ''' first call, while the cache is still empty; later calls filter the cached rows.
    ''' </summary>
    Public Overridable Sub AddREFD(ByVal intSourceID As Integer)

        Try
            If mobj_SourceTable_REFD.Rows.Count < 1 Then
                Dim REFD_adp As OleDbDataAdapter = GetSourceDataAdapter()
                ' The constant column gives every referral row a ReferralCount of 1.
                REFD_adp.SelectCommand.CommandText = "select refd.*, 1 as referralcount from refd"
                REFD_adp.Fill(mobj_SourceTable_REFD)
                REFD_adp.Dispose()
            End If

            'Populate Table
            Dim row_REFD As DataRow
            For Each row_REFD In From row As DataRow In mobj_SourceTable_REFD.Rows Where row.Item("id") = intSourceID Select row
                Dim row_DestREFD As dsReferralSummary.ReferralSummaryRow = mobj_DestTable_ReferralSummary.NewRow
                row_DestREFD.ProfileID = row_REFD.Item("id").ToString.Trim
                ' A null disp_date becomes 1/1/1900 before CDate runs, so a missing date converts
                ' to that placeholder instead of failing; CheckDate receives the same placeholder
                ' as its fallback.
                row_DestREFD.ReferralDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(row_REFD.Item("disp_date"), "1/1/1900")), "1/1/1900")
                row_DestREFD.ReferralType = row_REFD.Item("disp_type").ToString.Trim
                row_DestREFD.ReferralCount = row_REFD.Item("referralcount")
                ' The source query has no first or last referral times, so both get the 1/1/1900
                ' placeholder.
                row_DestREFD.FirstReferralDateTime = "1/1/1900"
                row_DestREFD.LastReferralDateTime = "1/1/1900"
                row_DestREFD.ReferralNotes = row_REFD.Item("root").ToString.Trim
                mobj_DestTable_ReferralSummary.Rows.Add(row_DestREFD)
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Streams djhs rows in id order and keeps only ids found in marl_ORGID, which is compared
    ''' against the id as text. Each kept row can produce up to two activities, a join and a drop.
    ''' Each one is added only when its date is later than 1/1/1900, so placeholder dates produce
    ''' nothing.
    ''' </summary>
    Public Overridable Sub AddJoinDropHistory()
        Dim dr As OleDbDataReader

        AddMessage("Extracting join/drop history")

        dr = ExecuteDataReader("SELECT * FROM djhs WHERE id > 0 ORDER BY id")
        While dr.Read
            If marl_ORGID.Contains(dr.Item("id").ToString) Then
                If dr.Item("joined") > CDate("1/1/1900") Then
                    ' A null join code or explanation becomes an empty string, so
                    ' AddMemberActivity always receives trimmed text. The drop branch below works
                    ' the same way.
                    AddMemberActivity(dr.Item("id"), "J", ConversionGateway.IFNull(dr.Item("joincode"), "").ToString.Trim, dr.Item("joined"), ConversionGateway.IFNull(dr.Item("join_expl"), "").ToString.Trim)
                End If
                If dr.Item("dropped") > CDate("1/1/1900") Then
                    AddMemberActivity(dr.Item("id"), "D", ConversionGateway.IFNull(dr.Item("dropcode"), "").ToString.Trim, dr.Item("dropped"), ConversionGateway.IFNull(dr.Item("drop_expl"), "").ToString.Trim)
                End If
            End If
        End While
        dr.Close()
        dr.Dispose()

        ' After population the table is cleared and disposed, so no later step can read its
        ' activity rows when PopulateData is True.
        If PopulateData Then
            ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

            mobj_DestTable_MemberActivity.Clear()
            mobj_DestTable_MemberActivity.Dispose()
        Else
            RaiseEvent TableComplete(mobj_DestTable_MemberActivity, GetType(dsMemberActivity.MemberActivityDataTable))

        End If
    End Sub

    ''' <summary>
    ''' Numbers activity types from 1 in the order the reader returns validval rows, then appends
    ''' five fixed types. Example: two join codes and one drop code get IDs 1, 2 and 3; Date
    ''' Established then gets 4, Join - Miscellaneous 5, Drop - Miscellaneous 6, Plaque Received 7
    ''' and Reception Attended 8.
    ''' </summary>
    Public Overridable Sub AddMemberActivityType()
        Dim intActivityTypeCounter As Integer = 1
        Dim obj_DestTable_ActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
        Dim obj_MemberActivityTypeRow As dsMemberActivityType.MemberActivityTypeRow

        Dim dr As OleDbDataReader = ExecuteDataReader("SELECT * FROM validval WHERE field = 'MEMB.JOINCODE' OR field = 'MEMB.DROPCODE'")
        While dr.Read
            ' Rows with a blank value are skipped and use no ID, so the numbering stays
            ' consecutive.
            If Not String.IsNullOrWhiteSpace(dr.Item("value")) Then
                obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
                ' The field names MEMB.JOINCODE and MEMB.DROPCODE contain JOIN or DROP after
                ' upper-casing, which picks the branch and sets the prefix on the type name.
                If dr.Item("field").ToString.ToUpper.Contains("JOIN") Then
                    obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
                    obj_MemberActivityTypeRow.ActivityType = "Join - " & dr.Item("descript").ToString.Trim
                    obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
                    obj_MemberActivityTypeRow.AddCode = True
                    obj_MemberActivityTypeRow.DropCode = False
                    obj_MemberActivityTypeRow.ChangeCode = False
                    obj_MemberActivityTypeRow.DateCreated = Date.Now
                    obj_MemberActivityTypeRow.DateChanged = Date.Now
                    obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
                    intActivityTypeCounter += 1
                    ' The map key is the prefix followed by the trimmed code, so code A1 is stored
                    ' as JOINA1. This lets a join code and a drop code with the same value stay
                    ' apart.
                    mhst_ActivityTypeID.Add("JOIN" & dr.Item("value").ToString.Trim, obj_MemberActivityTypeRow.ActivityTypeID)
                    mhst_ActivityType.Add("JOIN" & dr.Item("value").ToString.Trim, obj_MemberActivityTypeRow.ActivityType)
                ElseIf dr.Item("field").ToString.ToUpper.Contains("DROP") Then
                    obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
                    obj_MemberActivityTypeRow.ActivityType = "Drop - " & dr.Item("descript").ToString.Trim
                    obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
                    obj_MemberActivityTypeRow.AddCode = False
                    obj_MemberActivityTypeRow.DropCode = True
                    obj_MemberActivityTypeRow.ChangeCode = False
                    obj_MemberActivityTypeRow.DateCreated = Date.Now
                    obj_MemberActivityTypeRow.DateChanged = Date.Now
                    obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
                    intActivityTypeCounter += 1
                    mhst_ActivityTypeID.Add("DROP" & dr.Item("value").ToString.Trim, obj_MemberActivityTypeRow.ActivityTypeID)
                    mhst_ActivityType.Add("DROP" & dr.Item("value").ToString.Trim, obj_MemberActivityTypeRow.ActivityType)
                End If

            End If
        End While
        dr.Close()
        dr.Dispose()

        ' The fixed types below continue the same counter, so their IDs depend on how many
        ' validval codes came before them.
        obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
        obj_MemberActivityTypeRow.ActivityType = "Date Established"
        obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
        obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
        obj_MemberActivityTypeRow.AddCode = False
        obj_MemberActivityTypeRow.DropCode = False
        obj_MemberActivityTypeRow.ChangeCode = False
        obj_MemberActivityTypeRow.DateCreated = Date.Now
        obj_MemberActivityTypeRow.DateChanged = Date.Now
        obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
        intActivityTypeCounter += 1
        mhst_ActivityTypeID.Add("ESTAB", obj_MemberActivityTypeRow.ActivityTypeID)
        mhst_ActivityType.Add("ESTAB", obj_MemberActivityTypeRow.ActivityType)

        'Custom Type for Messy MEMB Join Codes

        obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
        obj_MemberActivityTypeRow.ActivityType = "Join - Miscellaneous"
        obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
        obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
        obj_MemberActivityTypeRow.AddCode = True
        obj_MemberActivityTypeRow.DropCode = False
        obj_MemberActivityTypeRow.ChangeCode = False
        obj_MemberActivityTypeRow.DateCreated = Date.Now
        obj_MemberActivityTypeRow.DateChanged = Date.Now
        obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
        intActivityTypeCounter += 1
        ' The miscellaneous types use their display text as the key, not the prefix-plus-code form
        ' used for validval codes.
        mhst_ActivityTypeID.Add("Join - Miscellaneous", obj_MemberActivityTypeRow.ActivityTypeID)
        mhst_ActivityType.Add("Join - Miscellaneous", obj_MemberActivityTypeRow.ActivityType)


        obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
        obj_MemberActivityTypeRow.ActivityType = "Drop - Miscellaneous"
        obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
        obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
        obj_MemberActivityTypeRow.AddCode = False
        obj_MemberActivityTypeRow.DropCode = True
        obj_MemberActivityTypeRow.ChangeCode = False
        obj_MemberActivityTypeRow.DateCreated = Date.Now
        obj_MemberActivityTypeRow.DateChanged = Date.Now
        obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
        intActivityTypeCounter += 1
        mhst_ActivityTypeID.Add("Drop - Miscellaneous", obj_MemberActivityTypeRow.ActivityTypeID)
        mhst_ActivityType.Add("Drop - Miscellaneous", obj_MemberActivityTypeRow.ActivityType)

        obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
        obj_MemberActivityTypeRow.ActivityType = "Plaque Received"
        obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
        obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
        obj_MemberActivityTypeRow.AddCode = False
        obj_MemberActivityTypeRow.DropCode = False
        obj_MemberActivityTypeRow.ChangeCode = False
        obj_MemberActivityTypeRow.DateCreated = Date.Now
        obj_MemberActivityTypeRow.DateChanged = Date.Now
        obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
        intActivityTypeCounter += 1
        ' Plaque Received, and Reception Attended below, are registered only in the ID map and not
        ' in mhst_ActivityType.
        mhst_ActivityTypeID.Add("PLAQUE", obj_MemberActivityTypeRow.ActivityTypeID)


        obj_MemberActivityTypeRow = obj_DestTable_ActivityType.NewMemberActivityTypeRow
        obj_MemberActivityTypeRow.ActivityType = "Reception Attended"
        obj_MemberActivityTypeRow.ActivityTypeID = intActivityTypeCounter
        obj_MemberActivityTypeRow.Descr = obj_MemberActivityTypeRow.ActivityType
        obj_MemberActivityTypeRow.AddCode = False
        obj_MemberActivityTypeRow.DropCode = False
        obj_MemberActivityTypeRow.ChangeCode = False
        obj_MemberActivityTypeRow.DateCreated = Date.Now
        obj_MemberActivityTypeRow.DateChanged = Date.Now
        obj_DestTable_ActivityType.Rows.Add(obj_MemberActivityTypeRow)
        intActivityTypeCounter += 1
        mhst_ActivityTypeID.Add("RECEPTION", obj_MemberActivityTypeRow.ActivityTypeID)

        If PopulateData Then
            ConversionGateway.PopulateMemberActivityTypeTable(obj_DestTable_ActivityType, True, True, Nothing)
            obj_DestTable_ActivityType.Clear()
            obj_DestTable_ActivityType.Dispose()
        Else
            RaiseEvent TableComplete(obj_DestTable_ActivityType, GetType(dsMemberActivityType.MemberActivityTypeDataTable))

        End If
    End Sub

    ''' <summary>
    ''' Returns the highest id in memb as an Integer, converted by ExecuteScalarToInteger.
    ''' </summary>
    Public Function SetAutoNumber() As Integer
        Dim int_AutoNumber As Integer

        int_AutoNumber = ExecuteScalarToInteger("SELECT MAX(id) AS maxid FROM memb")
        Return int_AutoNumber

    End Function

    ''' <summary>
    ''' Looks for members with a negative id whose name contains Web User. If several match, the
    ''' last row the reader returns wins, since the query has no ORDER BY. If none match, 0 is
    ''' returned.
    ''' </summary>
    Public Function GetWebUsersSourceID() As Integer
        Dim intID As Integer = 0

        Dim dr As OleDbDataReader
        dr = ExecuteDataReader("SELECT id FROM memb WHERE id < 0 AND name LIKE '%Web User%'")
        While dr.Read
            intID = dr.Item("id")
        End While
        dr.Close()
        dr.Dispose()
        Return intID
    End Function

    ''' <summary>
    ''' Adds three custom field definitions with fixed IDs 1, 2 and 3, so the method is meant to run
    ''' once per destination table.
    ''' </summary>
    Public Sub CreateCustomFields()
        Dim obj_CustomFieldRow As DsCustomFields.CustomFieldsRow


        'Sponsor Custom Field
        obj_CustomFieldRow = mobj_DestTable_CustomFields.NewCustomFieldsRow
        obj_CustomFieldRow.CustomFieldID = 1
        obj_CustomFieldRow.Name = "Sponsor"
        obj_CustomFieldRow.Descr = "Sponsor Converted From EVLEVIA"
        obj_CustomFieldRow.DataType = "String"
        obj_CustomFieldRow.DisplayType = "Textbox - Singleline"
        obj_CustomFieldRow.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(obj_CustomFieldRow)
        'FTE Custom Field
        obj_CustomFieldRow = mobj_DestTable_CustomFields.NewCustomFieldsRow
        obj_CustomFieldRow.CustomFieldID = 2
        obj_CustomFieldRow.Name = "FTEs"
        obj_CustomFieldRow.Descr = "FTEs Converted From EVLEVIA"
        obj_CustomFieldRow.DataType = "String"
        obj_CustomFieldRow.DisplayType = "Textbox - Singleline"
        obj_CustomFieldRow.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(obj_CustomFieldRow)

        'Profile History Custom Field
        obj_CustomFieldRow = mobj_DestTable_CustomFields.NewCustomFieldsRow
        obj_CustomFieldRow.CustomFieldID = 3
        obj_CustomFieldRow.Name = "Profile History"
        obj_CustomFieldRow.Descr = "Profile History Converted From EVLEVIA"
        obj_CustomFieldRow.DataType = "String"
        obj_CustomFieldRow.DisplayType = "Textbox - Multiline"
        obj_CustomFieldRow.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(obj_CustomFieldRow)

    End Sub

    ''' <summary>
    ''' Fills the service period of an invoice line from its description. The method finds the first
    ''' start keyword and the first end keyword, skips the spaces after each, and tries to parse the
    ''' next ten characters as a date. Keyword matching is case-sensitive. With more keywords in the
    ''' lists, only the first listed keyword that is present is used.
    ''' </summary>
    Public Overridable Sub UpdateServicePeriods(ByVal obj_DestTable_InvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable)
        Dim lst_StartKeywords As New List(Of String)
        Dim lst_EndKeywords As New List(Of String)

        lst_StartKeywords.Add("covering")
        lst_EndKeywords.Add("through")

        For Each EVLEVIAInvoiceLine As dsInvoiceLineItem.InvoiceLineItemRow In obj_DestTable_InvoiceLineItems.Rows
            ' Any exception on a line is swallowed, so that line keeps its existing period values
            ' and processing moves on to the next line.
            Try
                Dim lst_StartKeywordsInDesc As New List(Of String)
                Dim lst_EndKeywordsInDesc As New List(Of String)

                For Each strKeyword As String In lst_StartKeywords
                    If EVLEVIAInvoiceLine.Descr.Contains(strKeyword) Then
                        lst_StartKeywordsInDesc.Add(strKeyword)
                    End If
                Next

                For Each strKeyword As String In lst_EndKeywords
                    If EVLEVIAInvoiceLine.Descr.Contains(strKeyword) Then
                        lst_EndKeywordsInDesc.Add(strKeyword)
                    End If
                Next

                ' A period is parsed only when both a start and an end keyword appear; a line with
                ' only covering is left unchanged.
                If lst_StartKeywordsInDesc.Count > 0 And lst_EndKeywordsInDesc.Count > 0 Then
                    Dim DateFrom As Date = Nothing
                    Dim DateTo As Date = Nothing

                    Dim iStartKeyword As Integer = 0
                    Dim iEndKeyword As Integer = 0

                    ' IndexOf finds the first occurrence and adding the length moves past the
                    ' keyword. In covering MM/DD/YYYY, the index lands on the space right after
                    ' covering.
                    iStartKeyword = EVLEVIAInvoiceLine.Descr.IndexOf(lst_StartKeywordsInDesc(0)) + lst_StartKeywordsInDesc(0).Length
                    iEndKeyword = EVLEVIAInvoiceLine.Descr.IndexOf(lst_EndKeywordsInDesc(0)) + lst_EndKeywordsInDesc(0).Length

                    Dim bFound As Boolean = False
                    Do While bFound = False
                        ' Advances only over spaces; any other character, including a tab, stops
                        ' the scan and becomes the start of the date text.
                        If EVLEVIAInvoiceLine.Descr.Substring(iStartKeyword, 1) <> " " Then
                            bFound = True
                        Else
                            If iStartKeyword >= EVLEVIAInvoiceLine.Descr.Length Then
                                Exit Do
                            Else
                                iStartKeyword += 1
                            End If
                        End If
                    Loop
                    If bFound Then
                        ' Ten characters must remain so that Substring can take a full MM/DD/YYYY
                        ' date; otherwise the start period is left unset. If TryParse fails, the
                        ' period is also left unset.
                        If iStartKeyword + 10 <= EVLEVIAInvoiceLine.Descr.Length Then
                            If Date.TryParse(EVLEVIAInvoiceLine.Descr.Substring(iStartKeyword, 10), DateFrom) Then
                                EVLEVIAInvoiceLine.ServicePeriod_StartPeriod = DateFrom
                            End If
                        End If
                    End If

                    ' The end keyword is scanned with the same rules as the start keyword, but the
                    ' two are independent, so either period can be set without the other.
                    bFound = False
                    Do While bFound = False
                        If EVLEVIAInvoiceLine.Descr.Substring(iEndKeyword, 1) <> " " Then
                            bFound = True
                        Else
                            If iEndKeyword >= EVLEVIAInvoiceLine.Descr.Length Then
                                Exit Do
                            Else
                                iEndKeyword += 1
                            End If
                        End If
                    Loop
                    If bFound Then
                        If iEndKeyword + 10 <= EVLEVIAInvoiceLine.Descr.Length Then
                            If Date.TryParse(EVLEVIAInvoiceLine.Descr.Substring(iEndKeyword, 10), DateTo) Then
                                EVLEVIAInvoiceLine.ServicePeriod_EndPeriod = DateTo
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

#Region "Accounts"

    ''' <summary>
    ''' Adds each active glma account that is not already known. Each added account number is also
    ''' recorded in marl_Accounts.
    ''' </summary>
    Public Overridable Sub AddAccounts()
        Dim dr As OleDbDataReader
        dr = ExecuteDataReader("SELECT gl_acct, gl_desc FROM glma WHERE inactive = 0")
        While dr.Read
            ' The raw gl_acct value is passed in; AccountExists trims it, so numbers that differ
            ' only in surrounding spaces count as duplicates.
            If AccountExists(dr.Item("gl_acct")) = False Then
                Dim obj_AccountRow As dsAccounts1.AccountsRow
                obj_AccountRow = mobj_DestTable_Accounts.NewAccountsRow()
                obj_AccountRow.AccountNum = dr.Item("gl_acct").ToString.Trim
                obj_AccountRow.Descr = dr.Item("gl_desc").ToString.Trim
                obj_AccountRow.AccountingPackageID = 0
                obj_AccountRow.CheckbookID = 0
                mobj_DestTable_Accounts.AddAccountsRow(obj_AccountRow)
                marl_Accounts.Add(obj_AccountRow.AccountNum)
            End If
        End While
        dr.Close()
        dr.Dispose()
    End Sub

    ''' <summary>
    ''' Reports True when the trimmed number already appears in the destination Accounts table or in
    ''' marl_Accounts. Because of the second check, numbers that were recorded but are no longer in
    ''' the table still count as existing.
    ''' </summary>
    Public Overridable Function AccountExists(ByVal strAccountNum As String) As Boolean
        Dim blnReturn As Boolean = False
        strAccountNum = strAccountNum.Trim

        If (From account As dsAccounts1.AccountsRow In mobj_DestTable_Accounts.Rows Where account.AccountNum = strAccountNum Select account).Count > 0 OrElse marl_Accounts.Contains(strAccountNum) Then blnReturn = True

        Return blnReturn
    End Function

#End Region


End Class
