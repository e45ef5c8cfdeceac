' Part of a conversion class that fills in-memory destination tables from source data and pushes
' them to the destination database. Contacts are read from the source database one profile id at a
' time and added to a shared contact table, which is flushed in batches once it holds more than
' 50,000 rows. Member activities get their type from hashtable lookups keyed by a type letter and
' code. Revenue items and accounts are looked up in memory and created when missing, using a
' running item counter. Phone numbers are reformatted, user numbers are looked up by name, and
' three cleanup routines delete contact, Listing and affpro rows whose profileid has no matching
' row in profile.
Imports WelviNo.DataStructure

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' add_conts
    ''' </summary>
    Public Overridable Sub AddContacts(ByVal intSourceID As Integer, ByVal iCount As Integer, iTotal As Integer, ByVal dte_ConvStartTime As Date)
        ' Holds only this profile's source contacts and is cleared and disposed in the Finally
        ' block, whatever the outcome. The shared destination table is what carries rows across
        ' calls.
        Dim objSourceTbl As DataTable
        objSourceTbl = New DataTable
        Try
            Dim conn As New System.Data.OleDb.OleDbConnection(SourceConnectionString)
            Dim da As New System.Data.OleDb.OleDbDataAdapter
            da.SelectCommand = New System.Data.OleDb.OleDbCommand
            da.SelectCommand.Connection = conn
            da.SelectCommand.CommandTimeout = 360
            ' Only contacts with a non-null datecont for this one source id are read. iCount,
            ' iTotal and dte_ConvStartTime are used only in the progress message when a batch is
            ' flushed.
            da.SelectCommand.CommandText = "select cont.id, cont.datecont, cont.type, cont.notes, cont.username, cont.descript, cont.cont_id as cont_id, cont.rep_id " _
                & "from cont " _
                & "WHERE datecont is not null and cont.id = " & intSourceID
            da.SelectCommand.Connection.Open()
            da.Fill(objSourceTbl)
            da.SelectCommand.Connection.Close()
            da.Dispose()

            Dim iTransCount As Integer = objSourceTbl.Rows.Count

            For Each row In objSourceTbl.Rows
                ' Each row has its own Try, so a row that fails to map is logged and skipped while
                ' the other rows are still added.
                Try
                    ' copy data to dest table.
                    Dim intRecruiterID As Integer
                    AddMessage("cont_id " & row.item("cont_id").ToString & " rep_id " & row.item("rep_id").ToString)
                    intRecruiterID = ConversionGateway.IFNull(row.Item("rep_id"), 0)
                    Dim objRow_Contacts As dsContact.ContactRow

                    objRow_Contacts = mobj_DestTable_Contacts.NewContactRow
                    ' The source id that mint_WebUsersSourceID holds is remapped to
                    ' mint_WebUsersDestID. Every other id is used as the profile id unchanged.
                    objRow_Contacts.ProfileId = IIf(row.Item("id") = mint_WebUsersSourceID, mint_WebUsersDestID, row.Item("id"))
                    If ConversionGateway.IsValidDate(row.Item("datecont")) Then
                        objRow_Contacts.ContactDate = row.Item("datecont")
                    End If
                    objRow_Contacts.ContactType = ConversionGateway.IFNull(row.Item("type"), "").ToString.Trim
                    objRow_Contacts.Descr = ConversionGateway.IFNull(row.Item("notes"), "").ToString.Trim
                    objRow_Contacts.DateCreated = DateTime.Now
                    objRow_Contacts.DateChanged = DateTime.Now
                    objRow_Contacts.ReminderDate = "1/1/1900"
                    objRow_Contacts.ChangedBy = "wc conversion"
                    ' A rep_id of zero or null, which IFNull turns into 0, leaves TalkedWith
                    ' empty. A positive id takes the first and last name from the first matching
                    ' row in mobj_SourceTable_REPR.
                    If intRecruiterID > 0 Then

                        Dim drw_Result As DataRow
                        drw_Result = (From myrow In mobj_SourceTable_REPR.Rows Where myrow("rep_id") = intRecruiterID Select CType(myrow, DataRow)).FirstOrDefault

                        objRow_Contacts.TalkedWith = ConversionGateway.IFNull(drw_Result.Item("fname"), "").ToString.Trim & " " & ConversionGateway.IFNull(drw_Result.Item("lname"), "").ToString.Trim
                    Else
                        objRow_Contacts.TalkedWith = ""
                    End If
                    objRow_Contacts.Contactee = ConversionGateway.IFNull(row.Item("username"), "").ToString.Trim
                    objRow_Contacts.Subject = ConversionGateway.IFNull(row.Item("descript"), "").ToString.Trim
                    mobj_DestTable_Contacts.Rows.Add(objRow_Contacts)
                Catch ex As Exception
                    AddErrorMessage("Error captured: " & ex.GetBaseException.ToString)
                End Try
            Next row


            ' The check runs after this call's rows are added, so a batch can go over 50,000 by up
            ' to one profile's worth of contacts.
            If mobj_DestTable_Contacts.Rows.Count > 50000 Then

                ' Copies mbol_FirstContactInsert so that only the first flush passes True to
                ' PopulateContactTable. The flag is cleared after a successful flush.
                Dim braitesFirstTime As Boolean = False
                If mbol_FirstContactInsert = True Then
                    braitesFirstTime = True
                Else
                    braitesFirstTime = False
                End If

                AddMessage("Memory table batch limit reached. Populating contacts table", iTotal, iCount, dte_ConvStartTime, 15)
                If PopulateData = True Then


                    ' After the batch is written, the table is cleared and replaced with a new,
                    ' empty ContactDataTable. The next calls then start a new batch in the same
                    ' field.
                    ConversionGateway.PopulateContactTable(mobj_DestTable_Contacts, braitesFirstTime, False, Nothing)

                    mobj_DestTable_Contacts.Clear()
                    mobj_DestTable_Contacts.Dispose()
                    GC.Collect()
                    mobj_DestTable_Contacts = New dsContact.ContactDataTable
                    mbol_FirstContactInsert = False
                Else
                    ' When PopulateData is False, the full table is handed to TableComplete
                    ' listeners instead, and nothing is cleared here.
                    RaiseEvent TableComplete(mobj_DestTable_Contacts, GetType(dsContact.ContactDataTable))
                End If
            End If

        Catch ex As Exception
            AddErrorMessage("Error captured: " & ex.GetBaseException.ToString)
        Finally
            objSourceTbl.Clear()
            objSourceTbl.Dispose()
            objSourceTbl.Dispose()
            GC.Collect()
            GC.WaitForFullGCComplete()
        End Try
    End Sub
    ''' <summary>
    ''' add_pq
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strType As String, ByVal strCode As String, ByVal dteActivityDate As Date, ByVal strDescr As String)
        Dim row_MemberActivity As dsMemberActivity.MemberActivityRow

        row_MemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow
        row_MemberActivity.ProfileID = intProfileID

        ' A type letter outside J, D, E, P and R leaves ActivityTypeID and ActivityType unset, but
        ' the row is still added.
        Select Case strType
            Case "J"
                ' VB's And evaluates both sides, so the hashtable is read even when strCode is
                ' empty. A known code takes both the id and the name from the lookup tables.
                ' Otherwise the row falls back to the miscellaneous entry. Example: strType "J"
                ' with code "A" reads key "JOINA".
                If strCode <> "" And mhst_ActivityTypeID("JOIN" & strCode) > 0 Then
                    row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("JOIN" & strCode))
                    row_MemberActivity.ActivityType = CStr(mhst_ActivityType("JOIN" & strCode))
                Else
                    row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("Join - Miscellaneous"))
                    row_MemberActivity.ActivityType = "Join - Miscellaneous"
                End If
            Case "D"
                If strCode <> "" And mhst_ActivityTypeID("DROP" & strCode) > 0 Then
                    row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("DROP" & strCode))
                    row_MemberActivity.ActivityType = CStr(mhst_ActivityType("DROP" & strCode))
                Else
                    row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("Drop - Miscellaneous"))
                    row_MemberActivity.ActivityType = "Drop - Miscellaneous"
                End If
            Case "E"
                'pq.joinyear
                row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("ESTAB"))
                row_MemberActivity.ActivityType = "Date Established"
            Case "P"
                'pq.paship
                row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("PLAQUE"))
                row_MemberActivity.ActivityType = "Plaque Received"
            Case "R"
                'pq.recep
                row_MemberActivity.ActivityTypeID = CInt(mhst_ActivityTypeID("RECEPTION"))
                row_MemberActivity.ActivityType = "Reception Attended"
        End Select

        row_MemberActivity.Descr = strDescr
        row_MemberActivity.ActivityDate = dteActivityDate
        row_MemberActivity.DateChanged = DateTime.Now
        row_MemberActivity.DateCreated = DateTime.Now
        row_MemberActivity.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.Rows.Add(row_MemberActivity)

    End Sub


    ''' <summary>
    ''' Takes an Object so raw field values can be passed in. It strips dashes, dots, parentheses
    ''' and spaces, then lays out the digits that remain.
    ''' </summary>
    Public Overridable Function FormatPhone(ByVal strPhone As Object) As String
        Dim strPhoneOriginal As String = ""
        ' Keeps the untouched value so inputs with fewer than 10 characters after stripping go
        ' through the final length check as they came in.
        strPhoneOriginal = strPhone
        If strPhone.ToString.Trim.IndexOf("-") >= 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If

        If strPhone.ToString.Trim.IndexOf(".") >= 0 Then
            strPhone = strPhone.ToString.Trim.Replace(".", "")
        End If
        If strPhone.ToString.Trim.IndexOf("(") >= 0 Then
            strPhone = strPhone.ToString.Trim.Replace("(", "")
        End If
        If strPhone.ToString.Trim.IndexOf(")") >= 0 Then
            strPhone = strPhone.ToString.Trim.Replace(")", "")
        End If
        If strPhone.ToString.Trim.IndexOf(" ") >= 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If
        Dim iLen As Integer
        iLen = strPhone.ToString.Trim.Length
        If iLen > 10 Then
            ' Example: "55512345678" becomes "(555) 123-4567 8", which is 16 characters long, so
            ' the check below blanks it.
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
        ElseIf iLen = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        Else
            strPhone = strPhoneOriginal
        End If
        ' Only results of exactly 14 characters are returned. Example: "555.123.4567" becomes
        ' "(555) 123-4567" and is kept, while "123-4567" has 7 digits, stays at its original 8
        ' characters and comes back as "".
        If strPhone.ToString.Length <> 14 Then
            strPhone = ""
        End If
        Return strPhone
    End Function
    Public Overridable Sub DeleteContactWithoutProfile()
        ' Business Rule - All Contact Rows must exist in the profile table. If Contact exists that does not have a corresponding profile row, then need to delete it.
        Try
            Dim sqlConn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)

            sqlConn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand
            cmd.Connection = sqlConn
            ' Which rows go depends on what profile holds when this runs. Contacts whose profiles
            ' are loaded later are deleted as well.
            cmd.CommandText = "delete from contact where profileid not in (select profileid from profile)"
            cmd.CommandTimeout = 360
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The original exception is wrapped as a plain Exception carrying the base exception's
            ' text, so callers cannot catch it by its specific type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Public Overridable Sub DeleteListingWithoutProfile()
        ' Business Rule - All Listing Rows must exist in the profile table. If Listing exists that does not have a corresponding profile row, then need to delete it.
        Try
            Dim sqlConn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)

            sqlConn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand
            cmd.Connection = sqlConn
            ' Same pattern as the contact cleanup: one statement on its own connection with a
            ' 360-second timeout.
            cmd.CommandText = "delete from Listing where profileid not in (select profileid from profile)"
            cmd.CommandTimeout = 360
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    Public Overridable Sub DeleteAffProWithoutProfile()
        ' Business Rule - All AffPro Rows must exist in the profile table. If AffPro exists that does not have a corresponding profile row, then need to delete it.
        Try
            Dim sqlConn As New System.Data.SqlClient.SqlConnection(DestinationConnectionString)

            sqlConn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand
            cmd.Connection = sqlConn
            ' affpro rows are removed when their profileid is missing from profile, in the same
            ' way as contact and Listing.
            cmd.CommandText = "delete from affpro where profileid not in (select profileid from profile)"
            cmd.CommandTimeout = 360
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    Public Overridable Function GetRevenueItemNum(ByVal strItemName As String, ByVal strCreditAccount As String, ByVal strDebitAccount As String) As Integer
        Dim i As Integer
        Dim intRevenueItemNum As Integer = 0

        strItemName = strItemName.Trim
        strCreditAccount = strCreditAccount.Trim
        strDebitAccount = strDebitAccount.Trim
        ' A blank debit account takes mstr_DefaultDebitAccount, when one is set, before matching.
        ' So a blank debit account and the default debit account match the same item.
        If (mstr_DefaultDebitAccount.Length > 0) AndAlso (strDebitAccount = String.Empty) Then
            strDebitAccount = mstr_DefaultDebitAccount
        End If
        ' With duplicates allowed, an item matches only on name, credit account and debit account
        ' together. The same name with other accounts therefore gets its own item number.
        ' Otherwise the name alone decides, and the first row found wins.
        If mbol_AllowDuplicateRevenueItems = True Then
            For i = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
                If mobj_DestTable_RevenueItem.Rows(i).Item("ItemName").ToString.Trim = strItemName.Trim And mobj_DestTable_RevenueItem.Rows(i).Item("CreditAccount").ToString.Trim = strCreditAccount And mobj_DestTable_RevenueItem.Rows(i).Item("DebitAccount").ToString.Trim = strDebitAccount Then
                    intRevenueItemNum = mobj_DestTable_RevenueItem.Rows(i).Item("ItemNum")
                    Exit For
                End If
            Next i
        Else
            For i = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
                If mobj_DestTable_RevenueItem.Rows(i).Item("ItemName").ToString.Trim = strItemName.Trim Then
                    intRevenueItemNum = mobj_DestTable_RevenueItem.Rows(i).Item("ItemNum")
                    Exit For
                End If
            Next i
        End If

        ' An empty item name never creates a row and returns 0. Example: with
        ' mint_RevenueItemNumber at 7, a new "Dues" item gets ItemNum 7, the function returns 7,
        ' and the counter moves to 8.
        If intRevenueItemNum = 0 And strItemName.Length > 0 Then
            Dim row_RevenueItems As DsRevenueItems.RevenueItemsRow
            row_RevenueItems = mobj_DestTable_RevenueItem.NewRevenueItemsRow

            row_RevenueItems.ItemNum = mint_RevenueItemNumber
            intRevenueItemNum = row_RevenueItems.ItemNum
            mint_RevenueItemNumber += 1
            row_RevenueItems.ItemName = strItemName
            row_RevenueItems.CreditAccount = strCreditAccount
            row_RevenueItems.DebitAccount = strDebitAccount
            mobj_DestTable_RevenueItem.Rows.Add(row_RevenueItems)


            ' marl_Accounts records account numbers already added, so each account is added to
            ' mobj_DestTable_Accounts once. A debit account gets no Descr. A new credit account
            ' takes the item name as its Descr.
            If marl_Accounts.Contains(row_RevenueItems.DebitAccount) = False Then
                Dim row_Accounts As dsAccounts1.AccountsRow
                row_Accounts = mobj_DestTable_Accounts.NewAccountsRow

                row_Accounts.AccountNum = row_RevenueItems.DebitAccount
                row_Accounts.CheckbookID = 0
                mobj_DestTable_Accounts.Rows.Add(row_Accounts)
                marl_Accounts.Add(row_RevenueItems.DebitAccount)
            End If

            If marl_Accounts.Contains(row_RevenueItems.CreditAccount) = False Then
                Dim row_Accounts As dsAccounts1.AccountsRow
                row_Accounts = mobj_DestTable_Accounts.NewAccountsRow

                row_Accounts.AccountNum = row_RevenueItems.CreditAccount
                row_Accounts.Descr = row_RevenueItems.ItemName
                row_Accounts.CheckbookID = 0
                mobj_DestTable_Accounts.Rows.Add(row_Accounts)
                marl_Accounts.Add(row_RevenueItems.CreditAccount)
            End If
        End If
        Return intRevenueItemNum
    End Function
    Public Overridable Function GetUserNum(ByVal strUserName As String) As Integer
        Dim i As Integer
        Dim intUserNum As Integer = 0
        ' Linear search on trimmed UserName that returns the first match's UserNum, or 0 when no
        ' user matches.
        For i = 0 To mobj_DestTable_Users.Rows.Count - 1
            If mobj_DestTable_Users.Rows(i).Item("UserName").ToString.Trim = strUserName.Trim Then
                intUserNum = mobj_DestTable_Users.Rows(i).Item("UserNum")
                Exit For
            End If

        Next i

        Return intUserNum

    End Function
End Class
