' Converts records read through an OleDb source into in-memory destination tables, and removes
' orphaned rows from the SQL Server destination. AddContacts reads one source profile's contacts
' and maps each row. Once the contact table holds more than 1000 rows, it either writes the table
' through ConversionGateway or hands it to TableComplete listeners. GetRevenueItemNum and
' GetUserNum resolve names to numbers against destination tables already in memory, and
' GetRevenueItemNum creates revenue item and account rows on a miss. The Delete…WithoutProfile
' methods delete against the destination database, so they only keep rows once that database's
' profile table is populated.
Imports BraraLin
Imports WelviNo
Imports System.Data.OleDb

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    Public Overridable Sub AddContacts(ByVal intSourceID As Integer, ByVal iCount As Integer, ByVal iTotal As Integer, ByVal dte_ConvStartTime As DateTime)
        Try
            ' Only contacts for the given id with a non-null date after
            ' mdtm_ConvertRecordsStartDate are read; the start date is placed inside braces as the
            ' source query's date literal.
            Dim dr_Source As OleDbDataReader = ExecuteDataReader("SELECT cont.id, cont.datecont, cont.type, cont.notes, cont.username, cont.descript, cont.cont_id AS cont_id, cont.rep_id FROM cont WHERE datecont IS NOT NULL AND cont.id = " & intSourceID & " AND cont.datecont > {" & mdtm_ConvertRecordsStartDate.ToShortDateString & "}")
            Dim row_dest As dsContact.ContactRow
            While dr_Source.Read
                ' Each source row has its own Try, so a row that fails to map is logged and
                ' skipped while the remaining rows are still read.
                Try
                    ' A null rep_id becomes 0, which sends the row down the branch that leaves
                    ' TalkedWith empty.
                    Dim intRepID As Integer = ConversionGateway.IFNull(dr_Source("rep_id"), 0)
                    row_dest = mobj_DestTable_Contacts.NewContactRow
                    ' Source rows belonging to the web-users source profile are moved to its
                    ' destination profile id; every other id is copied unchanged.
                    row_dest.ProfileId = IIf(dr_Source("id") = mint_WebUsersSourceID, mint_WebUsersDestID, dr_Source("id"))
                    ' ContactDate is only set when the source date passes IsValidDate, otherwise
                    ' the column keeps the row's default.
                    If ConversionGateway.IsValidDate(dr_Source("datecont")) Then row_dest.ContactDate = dr_Source("datecont")
                    row_dest.ContactType = ConversionGateway.IFNull(dr_Source("type"), "").ToString.Trim
                    row_dest.Descr = ConversionGateway.IFNull(dr_Source("notes"), "").ToString.Trim
                    row_dest.DateCreated = DateTime.Now
                    row_dest.DateChanged = DateTime.Now
                    row_dest.ReminderDate = "1/1/1900"
                    row_dest.ChangedBy = "wc conversion"
                    If intRepID > 0 Then
                        ' Scans the whole REPR source table for every contact row and takes the
                        ' first rep whose id matches; TalkedWith becomes "fname lname" with each
                        ' part trimmed.
                        Dim drIdentity As DataRow = (From dr As DataRow In mobj_SourceTable_REPR.Rows Where dr.Item("id") = intRepID Select dr).FirstOrDefault
                        If Not drIdentity Is Nothing Then
                            row_dest.TalkedWith = ConversionGateway.IFNull(drIdentity("fname"), "").ToString.Trim & " " & ConversionGateway.IFNull(drIdentity("lname"), "").ToString.Trim
                        Else
                            row_dest.TalkedWith = String.Empty
                        End If
                    Else
                        row_dest.TalkedWith = String.Empty
                    End If
                    row_dest.Contactee = ConversionGateway.IFNull(dr_Source("username"), "").ToString.Trim
                    row_dest.Subject = ConversionGateway.IFNull(dr_Source("descript"), "").ToString.Trim
                    mobj_DestTable_Contacts.Rows.Add(row_dest)
                Catch ex As Exception
                    AddErrorMessage("Error captured: " & ex.GetBaseException.ToString)
                End Try
            End While
            dr_Source.Close()
            dr_Source.Dispose()
            ' Flushing happens only after this profile's rows are added, so a batch can exceed
            ' 1000 rows by however many one profile contributed.
            If mobj_DestTable_Contacts.Rows.Count > 1000 Then
                AddMessage("Memory table batch limit reached. Populating contacts table", iTotal, iCount, dte_ConvStartTime, 15)
                If PopulateData Then
                    ' mbol_FirstContactInsert is true only for the first flushed batch, because it
                    ' is set False straight after the write.
                    Call ConversionGateway.PopulateContactTable(mobj_DestTable_Contacts, mbol_FirstContactInsert, False, Nothing)
                    mobj_DestTable_Contacts.Clear()
                    mobj_DestTable_Contacts.Dispose()
                    GC.Collect()
                    ' A new table replaces the disposed one so later calls keep appending to an
                    ' empty table.
                    mobj_DestTable_Contacts = New dsContact.ContactDataTable
                    mbol_FirstContactInsert = False
                Else
                    ' When PopulateData is off, the accumulated table is handed to listeners and
                    ' is not cleared or replaced here.
                    RaiseEvent TableComplete(mobj_DestTable_Contacts, GetType(dsContact.ContactDataTable))
                End If
            End If
        Catch ex As Exception
            AddErrorMessage("Error captured: " & ex.GetBaseException.ToString)
        Finally
            ' Runs after every call, whether or not a batch was flushed, forcing a full
            ' collection.
            GC.Collect()
            GC.WaitForFullGCComplete()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one member activity row from a one-letter type code and appends it to the in-memory
    ''' activity table without saving it.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strType As String, ByVal strCode As String, ByVal dteActivityDate As DateTime, ByVal strDescr As String)
        Dim row_dest As dsMemberActivity.MemberActivityRow
        row_dest = mobj_DestTable_MemberActivity.NewMemberActivityRow
        row_dest.ProfileID = intProfileID
        ' For a type other than J, D, E, P or R, no activity type is set, but the row is still
        ' added.
        Select Case strType
            Case "J"
                ' The lookup key is the prefix plus the code, e.g. type "J" with code "05" looks
                ' up "JOIN05". And evaluates both sides, so the lookup also runs when the code is
                ' empty. A lookup that is not greater than 0 falls back to the miscellaneous type.
                If strCode <> "" And mhst_ActivityTypeID("JOIN" & strCode) > 0 Then
                    row_dest.ActivityTypeID = mhst_ActivityTypeID("JOIN" & strCode)
                    row_dest.ActivityType = mhst_ActivityType("JOIN" & strCode)
                Else
                    row_dest.ActivityTypeID = mhst_ActivityTypeID("Join - Miscellaneous")
                    row_dest.ActivityType = "Join - Miscellaneous"
                End If
            Case "D"
                If strCode <> "" And mhst_ActivityTypeID("DROP" & strCode) > 0 Then
                    row_dest.ActivityTypeID = mhst_ActivityTypeID("DROP" & strCode)
                    row_dest.ActivityType = mhst_ActivityType("DROP" & strCode)
                Else
                    row_dest.ActivityTypeID = mhst_ActivityTypeID("Drop - Miscellaneous")
                    row_dest.ActivityType = "Drop - Miscellaneous"
                End If
            Case "E"
                row_dest.ActivityTypeID = mhst_ActivityTypeID("ESTAB")
                row_dest.ActivityType = "Date Established"
            Case "P"
                row_dest.ActivityTypeID = mhst_ActivityTypeID("PLAQUE")
                row_dest.ActivityType = "Plaque Received"
            Case "R"
                row_dest.ActivityTypeID = mhst_ActivityTypeID("RECEPTION")
                row_dest.ActivityType = "Reception Attended"
        End Select
        row_dest.Descr = strDescr
        row_dest.ActivityDate = dteActivityDate
        row_dest.DateChanged = DateTime.Now
        row_dest.DateCreated = Date.Now
        row_dest.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(row_dest)
    End Sub
    Public Overridable Function FormatPhone(ByVal strPhone) As String
        ' this function will take a phone number and reformat it to
        ' 3 3-4 formatting
        ' assume there is no more than 10 digits - any digits longer than
        ' 10 will be treated as an extension
        ' assume the area code is the first 3 digits
        Dim strPhone_Temp As String = ""
        ' Keeps the untouched input so lengths under 10 digits can return it unchanged.
        strPhone_Temp = strPhone
        ' Dashes, dots, parentheses and spaces are removed in turn, e.g. "555.123.4567" becomes
        ' "5551234567".
        If strPhone.ToString.Trim.IndexOf("-") >= 0 Then strPhone = strPhone.ToString.Trim.Replace("-", "")
        If strPhone.ToString.Trim.IndexOf(".") >= 0 Then strPhone = strPhone.ToString.Trim.Replace(".", "")
        If strPhone.ToString.Trim.IndexOf("(") >= 0 Then strPhone = strPhone.ToString.Trim.Replace("(", "")
        If strPhone.ToString.Trim.IndexOf(")") >= 0 Then strPhone = strPhone.ToString.Trim.Replace(")", "")
        If strPhone.ToString.Trim.IndexOf(" ") >= 0 Then strPhone = strPhone.ToString.Trim.Replace(" ", "")
        ' Ten digits become "(555) 123-4567"; longer input has the digits after the tenth appended
        ' after a space.
        Select Case strPhone.ToString.Trim.Length
            Case Is > 10
                strPhone = "(" & Microsoft.VisualBasic.Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
            Case Is = 10
                strPhone = "(" & Microsoft.VisualBasic.Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
            Case Else
                strPhone = strPhone_Temp
        End Select
        ' Only a result exactly 14 characters long is returned; anything else becomes an empty
        ' string, e.g. "(555) 123-4567 22" is 17 characters and is cleared.
        If strPhone.ToString.Length <> 14 Then strPhone = ""
        Return strPhone
    End Function
    Public Overridable Sub DeleteContactWithoutProfile()
        Try
            Dim Cn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)
            Dim Cmd As New System.Data.SqlClient.SqlCommand
            Cn.Open()
            Cmd.Connection = Cn
            ' Deletes every contact whose profile id has no matching profile row; if the profile
            ' table is empty, every contact is removed.
            Cmd.CommandText = "delete from contact where profileid not in (select profileid from profile)"
            Cmd.CommandTimeout = 360
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Rethrows a plain Exception carrying the base exception's text, so callers see
            ' neither the original exception type nor its stack as an inner exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    Public Overridable Sub DeleteListingWithoutProfile()
        Try
            Dim Cn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)
            Dim Cmd As New System.Data.SqlClient.SqlCommand
            Cn.Open()
            Cmd.Connection = Cn
            Cmd.CommandText = "delete from Listing where profileid not in (select profileid from profile)"
            Cmd.CommandTimeout = 360
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    Public Overridable Sub DeleteAffProWithoutProfile()
        Try
            Dim Cn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)
            Dim Cmd As New System.Data.SqlClient.SqlCommand
            Cn.Open()
            Cmd.Connection = Cn
            Cmd.CommandText = "delete from affpro where profileid not in (select profileid from profile)"
            Cmd.CommandTimeout = 360
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    Public Overridable Function GetRevenueItemNum(ByVal strItemName As String, ByVal strCreditAccount As String, ByVal strDebitAccount As String) As Integer
        Dim iRevenueNum As Integer = 0
        strItemName = strItemName.Trim
        strCreditAccount = strCreditAccount.Trim
        strDebitAccount = strDebitAccount.Trim
        ' An empty debit account is replaced by the default, but only when a default has been
        ' configured.
        If mstr_DefaultDebitAccount.Length > 0 Then
            If strDebitAccount = String.Empty Then strDebitAccount = mstr_DefaultDebitAccount
        End If
        ' With duplicates allowed, an item must match on name, credit account and debit account.
        ' Otherwise the first row with the same name is reused whatever its accounts.
        If mbol_AllowDuplicateRevenueItems Then
            Dim iLoop As Integer
            For iLoop = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
                If mobj_DestTable_RevenueItem.Rows(iLoop).Item("ItemName").ToString.Trim = strItemName.Trim And _
                mobj_DestTable_RevenueItem.Rows(iLoop).Item("CreditAccount").ToString.Trim = strCreditAccount And _
                mobj_DestTable_RevenueItem.Rows(iLoop).Item("DebitAccount").ToString.Trim = strDebitAccount Then
                    iRevenueNum = mobj_DestTable_RevenueItem.Rows(iLoop).Item("ItemNum")
                    Exit For
                End If
            Next
        Else
            Dim iLoop As Integer
            For iLoop = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
                If mobj_DestTable_RevenueItem.Rows(iLoop).Item("ItemName").ToString.Trim = strItemName.Trim Then
                    iRevenueNum = mobj_DestTable_RevenueItem.Rows(iLoop).Item("ItemNum")
                    Exit For
                End If
            Next
        End If
        ' An empty item name that finds no match returns 0 and creates nothing.
        If iRevenueNum = 0 And strItemName.Length > 0 Then
            Dim row_dest As DsRevenueItems.RevenueItemsRow 'destination row
            row_dest = mobj_DestTable_RevenueItem.NewRevenueItemsRow
            ' New numbers come from a running counter, e.g. a counter at 100 gives "Dues" item 100
            ' and leaves the counter at 101.
            row_dest.ItemNum = mint_RevenueItemNumber
            iRevenueNum = row_dest.ItemNum
            mint_RevenueItemNumber += 1
            row_dest.ItemName = strItemName
            row_dest.CreditAccount = strCreditAccount
            row_dest.DebitAccount = strDebitAccount
            mobj_DestTable_RevenueItem.Rows.Add(row_dest)

            ' marl_Accounts records account numbers already added, so each account number gets one
            ' Accounts row per run; the debit account row has no description.
            If Not marl_Accounts.Contains(row_dest.DebitAccount) Then
                Dim rowa_dest As dsAccounts1.AccountsRow
                rowa_dest = mobj_DestTable_Accounts.NewAccountsRow
                rowa_dest.AccountNum = row_dest.DebitAccount
                rowa_dest.CheckbookID = 0
                mobj_DestTable_Accounts.Rows.Add(rowa_dest)
                marl_Accounts.Add(row_dest.DebitAccount)
            End If

            ' The credit account row takes the item name as its description; if it equals the
            ' debit account, the check above already added it and this is skipped.
            If Not marl_Accounts.Contains(row_dest.CreditAccount) Then
                Dim rowa_dest As dsAccounts1.AccountsRow
                rowa_dest = mobj_DestTable_Accounts.NewAccountsRow
                rowa_dest.AccountNum = row_dest.CreditAccount
                rowa_dest.Descr = row_dest.ItemName
                rowa_dest.CheckbookID = 0
                mobj_DestTable_Accounts.Rows.Add(rowa_dest)
                marl_Accounts.Add(row_dest.CreditAccount)
            End If
        End If
        Return iRevenueNum
    End Function
    ''' <summary>
    ''' Returns the UserNum of the first in-memory user whose trimmed name equals the trimmed input,
    ''' or 0 when none matches.
    ''' </summary>
    Public Overridable Function GetUserNum(ByVal strUserName As String) As Integer
        Dim iUserNum As Integer = 0
        Dim iloop As Integer
        For iloop = 0 To mobj_DestTable_Users.Rows.Count - 1
            If mobj_DestTable_Users.Rows(iloop).Item("UserName").ToString.Trim = strUserName.Trim Then
                iUserNum = mobj_DestTable_Users.Rows(iloop).Item("UserNum")
                Exit For
            End If
        Next
        Return iUserNum
    End Function


End Class
