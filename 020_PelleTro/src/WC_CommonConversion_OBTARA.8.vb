' Converts committees, committee members, revenue items and profile custom fields from the source
' database into the destination typed tables. AddCommittee builds committee and affiliation rows,
' then walks the source profiles and calls AddCommitteeMember for each matching representative
' row. AddCommitteeMember loads the shared member source table on its first call and reuses it
' afterwards. When members are done, AddCommittee either writes both tables through
' ConversionGateway or hands them out via TableComplete, depending on PopulateData. AddRevenueItem
' unions four source item tables, drops duplicates and registers each debit and credit account
' once through marl_Accounts, while marl_Aff does the same for affiliation codes.
Imports Belbenix_ExcelClass
Imports Microsoft.Office.Interop
Imports Ionic.Zip
Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "common logic"

    ''' <summary>
    ''' Reads mobj_SourceTable_Profile and mobj_SourceTable_REPR as well as the source database, so
    ''' those two tables must already be filled when this runs; committees are built first, then
    ''' members, then both are written or raised.
    ''' </summary>
    Public Overridable Sub AddCommittee()
        Dim CommitteeTable As DataTable
        Dim lds_Committee As DsCommittee.CommitteeDataTable
        Dim lobj_Row As DataRow
        Dim CommitteeRow As DsCommittee.CommitteeRow
        Dim ldte_Start As Date
        Dim intProcessedCount As Integer

        AddMessage("Extracting committees")
        Try

            CommitteeTable = New DataTable
            lds_Committee = New DsCommittee.CommitteeDataTable


            With GetSourceDataAdapter()
                ' Ordering by comm_id means that when two source rows share an id, the duplicate
                ' check further down keeps the first one.
                .SelectCommand.CommandText = "select * from comm order by comm_id"

                .Fill(CommitteeTable)
                .Dispose()
            End With

            ldte_Start = DateTime.Now
            intProcessedCount = 0
            For Each lobj_Row In CommitteeTable.Rows
                AddMessage("Extracting committees", CommitteeTable.Rows.Count, intProcessedCount, ldte_Start, 7)

                ' A row is skipped when comm_id is null or not positive, or when the trimmed name
                ' is blank; a null name becomes an empty string through ToString, so it is skipped
                ' too.
                If ConversionGateway.IFNull(lobj_Row("comm_id"), 0) > 0 And (ConversionGateway.IFNull(lobj_Row("name").ToString.Trim, "") <> "") Then
                    CommitteeRow = lds_Committee.NewCommitteeRow()

                    CommitteeRow.CommitteeID = lobj_Row("comm_id")
                    CommitteeRow.Name = lobj_Row("name").ToString.Trim()

                    ' AffCode is capped at 254 characters, so a 300-character name keeps only its
                    ' first 254, while shorter names are copied whole.
                    If Len(CommitteeRow.Name) > 254 Then
                        CommitteeRow.AffCode = Left(CommitteeRow.Name, 254)
                    Else
                        CommitteeRow.AffCode = CommitteeRow.Name
                    End If

                    CommitteeRow.OnGoing = True

                    'set start and end date to a variable if they are valid date values
                    If Len(lobj_Row("comm_strt")) = 8 Then
                        If IsDate(lobj_Row("comm_strt")) Then
                            If CType(lobj_Row("comm_strt"), Date) > CType("01/01/1900", Date) Then
                                CommitteeRow.StartDate = CType(lobj_Row("comm_strt"), Date)
                            Else
                                CommitteeRow.StartDate = Now
                            End If
                        Else
                            CommitteeRow.StartDate = Now
                        End If
                    Else
                        CommitteeRow.StartDate = Now
                    End If

                    ' The end date goes through the same checks, but its fallback is 1/1/1900,
                    ' which the code below treats as no end date at all.
                    If Len(lobj_Row("cominact")) = 8 Then
                        If IsDate(lobj_Row("cominact")) Then
                            If CType(lobj_Row("cominact"), Date) > CType("01/01/1900", Date) Then
                                CommitteeRow.EndDate = CType(lobj_Row("cominact"), Date)
                            Else
                                CommitteeRow.EndDate = CType("01/01/1900", Date)
                            End If
                        Else
                            CommitteeRow.EndDate = CType("01/01/1900", Date)
                        End If
                    Else
                        CommitteeRow.EndDate = CType("01/01/1900", Date)
                    End If

                    ' Active when the end date is the 1/1/1900 marker or still in the future; for
                    ' example, an end date last year gives an inactive committee.
                    If CommitteeRow.EndDate = CType("01/01/1900", Date) Then
                        CommitteeRow.Active = True
                    Else
                        If CommitteeRow.EndDate > Now Then
                            CommitteeRow.Active = True
                        Else
                            CommitteeRow.Active = False
                        End If
                    End If

                    CommitteeRow.AssignedTo = lobj_Row("assignedto").ToString.Trim()
                    CommitteeRow.Notes = lobj_Row("meetpl").ToString.Trim()
                    CommitteeRow.DateChanged = Now
                    CommitteeRow.DateCreated = Now
                    CommitteeRow.ChangedBy = "wc conversion"

                    ' Each committee also becomes a Committee-type affiliation; marl_Aff stores
                    ' trimmed upper-case codes, so "Board " and "board" produce only one
                    ' affiliation row.
                    Dim ldr_Aff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                    ldr_Aff.AffCode = CommitteeRow.AffCode
                    ldr_Aff.Descr = lobj_Row("name").ToString.Trim
                    ldr_Aff.AffCodeTypeID = dsAffiliation1.AffCodeType.Committee
                    If marl_Aff.Contains(ldr_Aff.AffCode.Trim.ToUpper) = False Then
                        mobj_DestTable_Affiliation.Rows.Add(ldr_Aff)
                        marl_Aff.Add(ldr_Aff.AffCode.Trim.ToUpper)
                    End If

                    Dim intCommitteeId As Integer = lobj_Row("comm_id").ToString.Trim

                    ' Scans the rows already added, so a second source row with the same comm_id
                    ' is dropped; the cost grows with the number of committees.
                    If (From row In lds_Committee.Rows
                        Where row.CommitteeID = intCommitteeId
                        Select CType(row, DsCommittee.CommitteeRow)).Count < 1 Then
                        lds_Committee.Rows.Add(CommitteeRow)
                    End If
                End If

                intProcessedCount += 1
            Next

            ' The committee source rows are no longer needed once the committee rows are built.
            CommitteeTable.Clear()
            CommitteeTable.Dispose()


            Dim prfile As DataRow
            Dim ldte_strt As Date = Date.Now
            intProcessedCount = 0
            AddMessage("Processing Committee Members")
            ' For each profile with a non-blank name, every REPR row whose rep_id matches the
            ' profile's id is passed on with that id as the organization profile.
            For Each prfile In mobj_SourceTable_Profile.Rows
                AddMessage("Processing Committee Members", mobj_SourceTable_Profile.Rows.Count, intProcessedCount, ldte_strt, 30)
                If prfile("name").ToString.Trim <> "" Then
                    Dim lint_profileId As Integer = prfile("id")
                    For Each lrw_repr In (From row In mobj_SourceTable_REPR.Rows
                                          Where row("rep_id").ToString() = lint_profileId
                                          Select CType(row, DataRow))
                        AddCommitteeMember(lrw_repr("rep_id").ToString(), prfile("id").ToString())
                    Next
                End If

                intProcessedCount += 1
            Next


            ' Clears the member rows that AddCommitteeMember loaded on demand, now that all
            ' profiles have been processed.
            mobj_SourceTable_CommitteeMembers.Clear()
            mobj_SourceTable_CommitteeMembers.Dispose()

            ' When PopulateData is set, members are written before committees; otherwise both
            ' tables are raised through TableComplete in the same order for the caller to handle.
            If PopulateData = True Then

                AddMessage("Populating committee members", 100)
                ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, False, Nothing)
                mobj_DestTable_CommitteeMember.Dispose()

                AddMessage("Populating comittees", 100)
                ConversionGateway.PopulateCommitteeTable(lds_Committee, True, True, Nothing)
                lds_Committee.Clear()
                lds_Committee.Dispose()

            Else


                RaiseEvent TableComplete(mobj_DestTable_CommitteeMember)
                RaiseEvent TableComplete(lds_Committee)

            End If

        Catch ex As Exception
            ' Any failure is thrown again as a plain Exception carrying the base exception's full
            ' text, so callers no longer see the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds destination member rows for one representative, links them to intOrgProfileId, and adds
    ''' affiliation-profile rows for the active ones.
    ''' </summary>
    Public Overridable Sub AddCommitteeMember(ByVal intRep_Id As Integer, ByVal intOrgProfileId As Integer)

        Try
            ' Lazy load: the first call fills the shared table and later calls reuse it; if the
            ' query returns no rows, it runs again on every call.
            If mobj_SourceTable_CommitteeMembers.Rows.Count < 1 Then
                With GetSourceDataAdapter()
                    ' The filter on comm.cominact keeps only members whose committee's inactive
                    ' date is before 1/1/1900, in the source database's date syntax.
                    .SelectCommand.CommandText = "select mcom.*, comm.comm_id, comm.name from mcom" &
                                                " left outer join comm on mcom.comcode = comm.comcode" &
                                                " where comm.cominact < ctod('1/1/1900')"
                    .Fill(mobj_SourceTable_CommitteeMembers)
                    .Dispose()
                End With
            End If
            Dim row_Committee As DataRow

            ' The destination profile id is looked up once per call and shared by every member row
            ' built below.
            Dim lint_NewprofileId As Integer = GetProfileIDFromRepID(intRep_Id)
            Dim qry_committeerow = From row In mobj_SourceTable_CommitteeMembers.Rows
                                   Where row("rep_id") = intRep_Id
                                   Select CType(row, DataRow)
            For Each row_Committee In qry_committeerow
                ' Member rows with no committee id are skipped and produce no destination row.
                If IsDBNull(row_Committee("comm_id")) = False Then
                    Dim CommitteeMemberRow As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                    CommitteeMemberRow.CommitteeID = row_Committee("comm_id")

                    CommitteeMemberRow.ProfileID = lint_NewprofileId
                    CommitteeMemberRow.OrgProfileID = intOrgProfileId
                    ' Title is cut to the destination column's MaxLength so the row fits the typed
                    ' table.
                    CommitteeMemberRow.Title = Left(row_Committee("officer").ToString.Trim, mobj_DestTable_CommitteeMember.TitleColumn.MaxLength)

                    ' A valid date after 1/1/1900 becomes MemberSince; a valid date on or before
                    ' it leaves MemberSince unset; an invalid date gives the current time.
                    If ConversionGateway.IsValidDate(row_Committee("date_start")) Then
                        If CType(row_Committee("date_start"), Date) > CType("01/01/1900", Date) Then
                            CommitteeMemberRow.MemberSince = row_Committee("date_start")
                        End If
                    Else
                        CommitteeMemberRow.MemberSince = Now
                    End If

                    If ConversionGateway.IsValidDate(row_Committee("date_off")) Then
                        CommitteeMemberRow.TermExpires = row_Committee("date_off")

                        ' 12/30/1899 is treated as an empty date, so that value or a future date
                        ' means active with DateInactive 1/1/1900; for example, a past date_off
                        ' makes the member inactive as of that date.
                        If CType(row_Committee("date_off"), Date) = CType("12/30/1899", Date) Or
                                CType(row_Committee("date_off"), Date) > Now Then
                            CommitteeMemberRow.Active = True
                            CommitteeMemberRow.DateInactive = CType("01/01/1900", Date)
                        Else
                            CommitteeMemberRow.Active = False
                            CommitteeMemberRow.DateInactive = CType(row_Committee("date_off"), Date)
                        End If
                    Else
                        ' When date_off is not a valid date, the membership is imported as
                        ' inactive with the 1/1/1900 marker.
                        CommitteeMemberRow.Active = False
                        CommitteeMemberRow.DateInactive = CType("1/1/1900", Date)
                    End If

                    CommitteeMemberRow.ChangedBy = "wc conversion"
                    mobj_DestTable_CommitteeMember.Rows.Add(CommitteeMemberRow)

                    ' Only active memberships get an affiliation-profile row, whose code is the
                    ' committee name capped at 254 characters, matching the AffCode rule in
                    ' AddCommittee.
                    If CommitteeMemberRow.Active = True Then
                        Dim ldr_AffPro As dsAffPro.AffProRow
                        ldr_AffPro = mobj_DestTable_AffPro.NewAffProRow

                        If Len(row_Committee("name").ToString) > 254 Then
                            ldr_AffPro.AffCode = Left(row_Committee("name").ToString.Trim, 254)
                        Else
                            ldr_AffPro.AffCode = row_Committee("name").ToString.Trim
                        End If

                        ldr_AffPro.ProfileID = lint_NewprofileId

                        mobj_DestTable_AffPro.Rows.Add(ldr_AffPro)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds destination revenue items from four source tables and registers their GL accounts in
    ''' mobj_DestTable_Accounts.
    ''' </summary>
    Public Overridable Sub AddRevenueItem()
        Dim arl_itemname As ArrayList
        Dim dt_itemfromTable As DataTable
        Dim allItemRow As DataRow
        Dim intProcessCount As Integer = 0

        AddMessage("Extracting Revenue Items")

        arl_itemname = New ArrayList

        dt_itemfromTable = New DataTable

        With GetSourceDataAdapter()
            ' All four branches line up as source tag, item name, description, credit account and
            ' accrual account; TRAN_ rows get an empty description and accrual, and the results
            ' are ordered by source tag.
            .SelectCommand.CommandText = "select 'MOAT' as source, moat.acctcode as itemname, moat.descript, moat.gl_acct, moat.glaccural " &
                                        "from moat " &
                                        "union all " &
                                        "select 'MFUN' as source, mfun.function, mfun.descript, mfun.gl_acct, mfun.gl_accural as glaccural " &
                                        "from mfun " &
                                        "union all " &
                                        "select 'TRAN_' as source, tran_.acctcode as itemname, '' as descript, tran_.gl_acct, '' as glaccural " &
                                        "from tran_ " &
                                        "union all " &
                                        "select 'ITEM' as source, item.item_no, item.descript, item.gl_acct, item.gl_accrual as glaccural " &
                                        "from item " &
                                        "order by 1 "

            .Fill(dt_itemfromTable)
            .Dispose()
        End With

        Dim ldte_strt As Date = Date.Now
        For Each allItemRow In dt_itemfromTable.Rows
            AddMessage("Processing revenue items", dt_itemfromTable.Rows.Count, intProcessCount, ldte_strt, 0)
            ' Blank item names and the "%%%%%%" name are skipped, though the progress counter
            ' still advances.
            If allItemRow("itemname").ToString.Trim <> "" And allItemRow("itemname").ToString.Trim <> "%%%%%%" Then
                Dim revenueItemRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                ' mint_RevenueItemNumber advances only when the row is actually added, so the item
                ' numbers of added rows stay consecutive.
                revenueItemRow.ItemNum = mint_RevenueItemNumber
                revenueItemRow.ItemName = ConversionGateway.IFNull(allItemRow("itemname"), "").ToString.Trim
                revenueItemRow.Descr = ConversionGateway.IFNull(allItemRow("descript"), "").ToString.Trim
                revenueItemRow.CreditAccount = ConversionGateway.IFNull(allItemRow("gl_acct"), "").ToString.Trim
                revenueItemRow.DebitAccount = ConversionGateway.IFNull(allItemRow("glaccural"), "").ToString.Trim
                ' The default debit account replaces a blank or null accrual account, but only
                ' when a default has been configured.
                If mstr_DefaultDebitAccount <> String.Empty AndAlso allItemRow("glaccural").ToString.Trim = String.Empty Then
                    revenueItemRow.DebitAccount = mstr_DefaultDebitAccount
                End If


                ' GLAccountNum records the item's origin, for example "Source: MFUN".
                revenueItemRow.GLAccountNum = "Source: " & allItemRow("source")

                ' Dues items are found by a case-insensitive match on the description, so "Annual
                ' dues" is flagged.
                If allItemRow("descript").ToString.Trim.ToUpper.Contains("DUES") Then
                    revenueItemRow.DuesType = True
                Else
                    revenueItemRow.DuesType = False
                End If

                revenueItemRow.DateCreated = Now
                revenueItemRow.DateChanged = Now


                Dim lstr_itemname As String = allItemRow("itemname").ToString.Trim
                Dim lstr_creditaccount As String = revenueItemRow.CreditAccount
                Dim lstr_debitacct As String = revenueItemRow.DebitAccount

                ' With mbol_AllowDuplicateRevenueItems set, a row counts as a duplicate only if
                ' name, credit and debit all match; otherwise a matching name and credit is
                ' enough. So the same name and credit with a different debit is added only when
                ' the flag is set.
                If (From row In mobj_DestTable_RevenueItem.Rows
                    Where If(mbol_AllowDuplicateRevenueItems,
                        row.ItemName = lstr_itemname And row.CreditAccount = lstr_creditaccount _
                            And row.DebitAccount = lstr_debitacct,
                        row.ItemName = lstr_itemname And row.CreditAccount = lstr_creditaccount)
                    Select CType(row, DsRevenueItems.RevenueItemsRow)).Count < 1 Then
                    mobj_DestTable_RevenueItem.Rows.Add(revenueItemRow)
                    arl_itemname.Add(allItemRow("itemname").ToString.Trim)

                    mint_RevenueItemNumber += 1
                End If

                ' Accounts are registered even when the item itself was a duplicate, and
                ' marl_Accounts keeps each account number to one row across calls.
                If marl_Accounts.Contains(revenueItemRow.DebitAccount) = False Then
                    Dim lobj_Row As dsAccounts1.AccountsRow
                    lobj_Row = mobj_DestTable_Accounts.NewAccountsRow

                    lobj_Row.AccountNum = revenueItemRow.DebitAccount
                    lobj_Row.CheckbookID = 0
                    mobj_DestTable_Accounts.Rows.Add(lobj_Row)
                    marl_Accounts.Add(revenueItemRow.DebitAccount)
                End If

                If marl_Accounts.Contains(revenueItemRow.CreditAccount) = False Then
                    Dim lobj_rowAccounts As dsAccounts1.AccountsRow
                    lobj_rowAccounts = mobj_DestTable_Accounts.NewAccountsRow

                    ' Credit accounts take the item name as their description; debit accounts
                    ' above are added without one.
                    lobj_rowAccounts.AccountNum = revenueItemRow.CreditAccount
                    lobj_rowAccounts.Descr = revenueItemRow.ItemName
                    lobj_rowAccounts.CheckbookID = 0
                    mobj_DestTable_Accounts.Rows.Add(lobj_rowAccounts)
                    marl_Accounts.Add(revenueItemRow.CreditAccount)
                End If
            End If

            intProcessCount += 1
        Next

        dt_itemfromTable.Clear()
        dt_itemfromTable.Dispose()
    End Sub
    ''' <summary>
    ''' Adds one custom field value for a profile; strCustomfieldID must convert to an integer,
    ''' otherwise CInt fails and the error is thrown again as a plain Exception.
    ''' </summary>
    Public Overridable Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal strCustomfieldID As String)
        Try
            Dim lobj_Row As dsProfileCustomFields.ProfileCustomFieldsRow
            lobj_Row = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            lobj_Row.CustomFieldID = CInt(strCustomfieldID)
            lobj_Row.ProfileID = CInt(intProfileID)
            lobj_Row.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(lobj_Row)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub

#End Region

#Region " Table Declarations "

#End Region

End Class
