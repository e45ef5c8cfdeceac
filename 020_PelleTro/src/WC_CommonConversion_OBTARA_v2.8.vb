' Converts committee, committee-membership, revenue-item and profile custom-field data from the
' source database into destination data tables. AddCommittee builds committee and affiliation
' rows, then walks the loaded profiles and their REPR links, calling AddCommitteeMember for each
' link to add membership and AffPro rows. The committee-member source table is a cache that
' AddCommitteeMember fills and AddCommittee clears afterwards. AddRevenueItem merges four source
' tables into revenue items and registers each of their GL accounts once in the shared account
' list.
Option Explicit On
Imports PelleTro.ConversionGateway
Imports Ionic.Zip
Imports System.Data.OleDb

Partial Public Class WC_CommonConversion_OBTARA_v2
  Inherits WC_ConversionBase


  'Committee Members


  Public Overridable Sub AddCommittee()
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'add committees
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    AddMessage("Extracting committees")
    Try
      Dim objDest_Committee As New DsCommittee.CommitteeDataTable

      Dim int_CommitteeNum As Integer = 0

      'Grab all committees
      Dim objReader = ExecuteDataReader("select * from comm order by comm_id")
      While objReader.Read
        ' Rows with a non-positive or null comm_id, or a blank name, are skipped entirely, so they
        ' produce neither a committee nor an affiliation.
        If IFNull(objReader("comm_id"), 0) > 0 AndAlso Not String.IsNullOrWhiteSpace(IFNull(objReader("name"), "")) Then

          Dim objRow As DsCommittee.CommitteeRow = objDest_Committee.NewCommitteeRow
          objRow.CommitteeID = objReader("comm_id")
          objRow.Name = objReader("name").ToString.Trim

          'AffCode is usually shorter than the committee name, but manually shortening it makes it meaningless.
          If objRow.Name.Length > 254 Then
            objRow.AffCode = Left(objRow.Name, 254)
          Else
            objRow.AffCode = objRow.Name
          End If

          objRow.OnGoing = True

          'set to current date in case of invalid data
          If Len(objReader("comm_strt")) = 8 Then
            If IsDate(objReader("comm_strt")) Then
              If objReader("comm_strt") > CDate("01/01/1900") Then
                objRow.StartDate = objReader("comm_strt")
              Else
                objRow.StartDate = Date.Now
              End If
            Else
              objRow.StartDate = Date.Now
            End If
          Else
            objRow.StartDate = Date.Now
          End If

          ' The end date uses the same checks, but falls back to the 1/1/1900 sentinel instead of
          ' today, and that sentinel means no end date.
          If Len(objReader("cominact")) = 8 Then
            If IsDate(objReader("cominact")) Then
              If objReader("cominact") > CDate("01/01/1900") Then
                objRow.EndDate = objReader("cominact")
              Else
                objRow.EndDate = CDate("01/01/1900")
              End If
            Else
              objRow.EndDate = CDate("01/01/1900")
            End If
          Else
            objRow.EndDate = CDate("01/01/1900")
          End If

          ' Active when there is no end date or the end date is in the future, e.g. an end date of
          ' last year gives Active = False.
          If objRow.EndDate = CDate("01/01/1900") Then
            objRow.Active = True
          ElseIf objRow.EndDate > Date.Now Then
            objRow.Active = True
          Else
            objRow.Active = False
          End If

          objRow.AssignedTo = objReader("assignedto").ToString.Trim
          objRow.Notes = objReader("meetpl").ToString.Trim
          objRow.DateCreated = Date.Now
          objRow.DateChanged = Date.Now
          objRow.ChangedBy = "wc conversion"

          Dim objAffRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
          objAffRow.AffCode = objRow.AffCode
          objAffRow.Descr = objReader("name").ToString.Trim
          ' Each committee also becomes an affiliation of type 4; marl_Aff holds trimmed,
          ' upper-cased codes, so two committees whose names differ only in case or padding share
          ' one affiliation row.
          objAffRow.AffCodeTypeID = 4

          If Not marl_Aff.Contains(objAffRow.AffCode.Trim.ToUpper) Then
            mobj_DestTable_Affiliation.Rows.Add(objAffRow)
            marl_Aff.Add(objAffRow.AffCode.Trim.ToUpper)
          End If

          'insert into datatable
          Dim intCommNum As Integer = objReader("comm_id").ToString.Trim
          ' Only the first row for a given comm_id is kept; since the query orders by comm_id,
          ' later duplicates are dropped.
          If (From row As DsCommittee.CommitteeRow In objDest_Committee.Rows Where row.CommitteeID = intCommNum Select row).Count < 1 Then
            objDest_Committee.Rows.Add(objRow)
          End If
        End If
      End While
      objReader.Close()
      objReader.Dispose()

      'Add committee members
      Dim dte_Start As Date = Date.Now

      ' The counter is reused here as a progress count for the status message.
      int_CommitteeNum = 0
      AddMessage("Processing Committee Members")
      For Each row_Profile In mobj_SourceTable_Profile.Rows
        AddMessage("Processing Committee Members", mobj_SourceTable_Profile.Rows.Count, int_CommitteeNum, dte_Start, 30)

        ' Profiles with a blank name are skipped, so their REPR links get no committee
        ' memberships.
        If Not String.IsNullOrWhiteSpace(row_Profile.Item("name")) Then
          Dim intProfileID As Integer = row_Profile.Item("id")
          For Each objREPRRow In (From row As DataRow In mobj_SourceTable_REPR.Rows Where row("profile_id") = intProfileID Select row)

            ' The rep and profile IDs are passed as strings and converted to the Integer
            ' parameters on the call.
            AddCommitteeMember(objREPRRow("rep_id").ToString, row_Profile.Item("id").ToString)
          Next
        End If
        int_CommitteeNum += 1
      Next

      ' Clears the committee-member cache that AddCommitteeMember filled, so a later run reloads
      ' it from the source.
      mobj_SourceTable_CommitteeMembers.Clear()
      mobj_SourceTable_CommitteeMembers.Dispose()

      'Populate the table using the above data.
      If PopulateData Then
        AddMessage("Populating committee members", 100)
        ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True)
        mobj_DestTable_CommitteeMember.Dispose()

        AddMessage("Populating comittees", 100)
        ConversionGateway.PopulateCommitteeTable(objDest_Committee, True, True, )
        objDest_Committee.Clear()
        objDest_Committee.Dispose()

      Else 'Return the DB's to the calling function
        RaiseEvent TableComplete(mobj_DestTable_CommitteeMember, GetType(DsCommitteeMember.CommitteeMemberDataTable))
        RaiseEvent TableComplete(objDest_Committee, GetType(DsCommittee.CommitteeDataTable))
      End If

    Catch ex As Exception
      ' Callers see a plain Exception whose message is the full text of the innermost exception.
      Throw New Exception(ex.GetBaseException.ToString)
    End Try
  End Sub


  ''' <summary>
  ''' Adds committee-member rows for one rep, tagged with the organisation profile that led to it,
  ''' plus AffPro rows for active memberships.
  ''' </summary>
  Public Overridable Sub AddCommitteeMember(intRep_Id As Integer, intOrgProfileId As Integer)
    Try
      Dim int_Rep_Id_Copy As Integer = intRep_Id

      'Read in committe data, if not read in previously.
      If mobj_SourceTable_CommitteeMembers.Rows.Count < 1 Then
        Dim objSourceAdapter As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        ' The join brings in comm_id and the committee name, and the filter keeps only rows whose
        ' committee cominact is earlier than 1/1/1900.
        objSourceAdapter.SelectCommand.CommandText = "select mcom.*, comm.comm_id, comm.name from mcom left outer join comm on mcom.comcode = comm.comcode where comm.cominact < ctod('1/1/1900')"
        objSourceAdapter.Fill(mobj_SourceTable_CommitteeMembers)
        objSourceAdapter.Dispose()
      End If

      'Resolve the profile ID
      Dim int_ProfileID As Integer = GetProfileIDFromRepID(int_Rep_Id_Copy)

      'Get committees for this person
      For Each objRow In (From row As DataRow In mobj_SourceTable_CommitteeMembers.Rows Where row("rep_id") = int_Rep_Id_Copy Select row)

        ' Memberships with no matching committee have a null comm_id and are skipped.
        If Not IsDBNull(objRow("comm_id")) Then
          Dim objCMRow As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
          objCMRow.CommitteeID = objRow("comm_id")
          objCMRow.ProfileID = int_ProfileID
          objCMRow.OrgProfileID = intOrgProfileId
          ' The officer title is cut to the destination column's maximum length.
          objCMRow.Title = Left(objRow("officer").ToString.Trim, mobj_DestTable_CommitteeMember.TitleColumn.MaxLength)

          'set to current date if date is invalid
          If IsValidDate(objRow("date_start")) Then
            If objRow("date_start") > CDate("01/01/1900") Then
              objCMRow.MemberSince = objRow("date_start")
            End If
          Else
            objCMRow.MemberSince = Date.Now
          End If

          If IsValidDate(objRow("date_off")) Then
            objCMRow.TermExpires = objRow("date_off")

            ' 12/30/1899 is the OLE Automation zero date, so an empty stored date counts as still
            ' active, as does a future date_off; a past date_off makes the member inactive from
            ' that date.
            If objRow("date_off") = CDate("12/30/1899") Or objRow("date_off") > Date.Now Then
              objCMRow.Active = True
              objCMRow.DateInactive = CDate("01/01/1900")
            Else
              objCMRow.Active = False
              objCMRow.DateInactive = objRow("date_off")
            End If
          Else
            ' An unreadable date_off makes the membership inactive with the 1/1/1900 sentinel as
            ' its inactive date.
            objCMRow.Active = False
            objCMRow.DateInactive = CDate("1/1/1900")
          End If

          objCMRow.ChangedBy = "wc conversion"

          'Final insertion
          mobj_DestTable_CommitteeMember.Rows.Add(objCMRow)

          'Create affpro row
          If objCMRow.Active Then
            Dim objAffProRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            If Len(objRow("name").ToString) > 254 Then
              objAffProRow.AffCode = Left(objRow("name").ToString.Trim, 254)
            Else
              objAffProRow.AffCode = objRow("name").ToString.Trim
            End If
            objAffProRow.ProfileID = int_ProfileID

            'insert
            mobj_DestTable_AffPro.Rows.Add(objAffProRow)
          End If
        End If
      Next

    Catch ex As Exception
      Throw New Exception(ex.GetBaseException.ToString)
    End Try
  End Sub


  ''' <summary>
  ''' Builds revenue items from the MOAT, MFUN, TRAN_ and ITEM tables and adds every credit and
  ''' debit account they use to the accounts table.
  ''' </summary>
  Public Overridable Sub AddRevenueItem()

    Dim arlAddedItems As New ArrayList
    AddMessage("Extracting Revenue Items")
    ' Every branch of the union returns the same five columns, so one reader loop handles all
    ' sources; TRAN_ has no description or accrual account and returns empty strings for them.
    Dim objReader As OleDb.OleDbDataReader = ExecuteDataReader(
      "select 'MOAT' as source, moat.acctcode as itemname, moat.descript, moat.gl_acct, moat.glaccural " &
      "from moat " &
      "union all select 'MFUN' as source, mfun.function, mfun.descript, mfun.gl_acct, mfun.gl_accural as glaccural " &
      "from mfun " &
      "union all select 'TRAN_' as source, tran_.acctcode as itemname, '' as descript, tran_.gl_acct, '' as glaccural " &
      "from tran_ " &
      "union all select 'ITEM' as source, item.item_no, item.descript, item.gl_acct, item.gl_accrual as glaccural " &
      "from item " &
      "order by 1")

    While objReader.Read

      ' Items with a blank name or the literal placeholder %%%%%% are skipped.
      If Not String.IsNullOrWhiteSpace(objReader("itemname")) AndAlso objReader("itemname").ToString.Trim <> "%%%%%%" Then  'don't add %%%%%% items
        Dim objRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow

        ' Item numbers come from a running counter that only advances when a row is actually
        ' added.
        objRow.ItemNum = mint_RevenueItemNumber
        objRow.ItemName = IFNull(objReader("itemname"), "").ToString.Trim
        objRow.Descr = IFNull(objReader("descript"), "").ToString.Trim
        objRow.CreditAccount = IFNull(objReader("gl_acct"), "").ToString.Trim
        objRow.DebitAccount = IFNull(objReader("glaccural"), "").ToString.Trim

        ' An empty accrual account is replaced by the default debit account when one is
        ' configured, e.g. a TRAN_ row with credit 4000 gets the default as its debit.
        If mstr_DefaultDebitAccount <> String.Empty AndAlso objReader("glaccural") = String.Empty Then
          objRow.DebitAccount = mstr_DefaultDebitAccount
        End If

        ' GLAccountNum records which source table the item came from, e.g. "Source: MFUN".
        objRow.GLAccountNum = "Source: " & objReader("source")
        ' Any description containing DUES, in any case, marks the item as a dues type.
        objRow.DuesType = objReader("descript").ToString.ToUpper.Contains("DUES")
        objRow.DateCreated = Date.Now
        objRow.DateChanged = Date.Now

        Dim str_OriginalItemNum As String = objReader("itemname").ToString.Trim
        Dim str_OriginalCreditAccount As String = objRow.CreditAccount
        Dim str_OriginalDebitAccount As String = objRow.DebitAccount

        'insert if not a dupolicate. If allowed, compare key values. Otherwise, compare just the item name.  Key values will raise an error on the import.
        Dim intCount As Object
        ' When duplicates are allowed, a row counts as a duplicate only if its name, credit and
        ' debit all match; otherwise a matching name alone is enough.
        If mbol_AllowDuplicateRevenueItems Then
          intCount = (From row As DsRevenueItems.RevenueItemsRow In mobj_DestTable_RevenueItem.Rows Where row.ItemName = str_OriginalItemNum.Trim AndAlso row.CreditAccount = str_OriginalCreditAccount AndAlso row.DebitAccount = str_OriginalDebitAccount Select row).Count
        Else
          intCount = (From row As DsRevenueItems.RevenueItemsRow In mobj_DestTable_RevenueItem.Rows Where row.ItemName = str_OriginalItemNum Select row).Count
        End If

        If intCount < 1 Then
          mobj_DestTable_RevenueItem.Rows.Add(objRow)
          arlAddedItems.Add(objReader("itemname").ToString.Trim)
          mint_RevenueItemNumber += 1
        End If

        'add account numbers to account table
        If Not marl_Accounts.Contains(objRow.DebitAccount) Then
          Dim objAcctRow As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
          objAcctRow.AccountNum = objRow.DebitAccount
          objAcctRow.CheckbookID = 0
          mobj_DestTable_Accounts.Rows.Add(objAcctRow)
          marl_Accounts.Add(objRow.DebitAccount)
        End If
        ' Only credit accounts get the item name as their description; an account seen first as a
        ' debit keeps no description.
        If Not marl_Accounts.Contains(objRow.CreditAccount) Then
          Dim objAcctRow As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
          objAcctRow.AccountNum = objRow.CreditAccount
          objAcctRow.Descr = objRow.ItemName
          objAcctRow.CheckbookID = 0
          mobj_DestTable_Accounts.Rows.Add(objAcctRow)
          marl_Accounts.Add(objRow.CreditAccount)
        End If

      End If
    End While
    objReader.Close()
    objReader.Dispose()

  End Sub

  ''' <summary>
  ''' Appends one custom-field value for a profile without checking for an existing row with the
  ''' same field.
  ''' </summary>
  Public Overridable Sub AddProfileCustomFields(intProfileID As Integer, strFieldValue As String, strCustomfieldID As String)
    Try

      Dim objRow As dsProfileCustomFields.ProfileCustomFieldsRow
      objRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
      objRow.CustomFieldID = strCustomfieldID
      objRow.ProfileID = intProfileID
      objRow.FieldValue = strFieldValue
      mobj_DestTable_ProfileCustomFields.Rows.Add(objRow)

    Catch ex As Exception
      Throw New Exception(ex.GetBaseException.ToString)
    End Try
  End Sub
End Class
