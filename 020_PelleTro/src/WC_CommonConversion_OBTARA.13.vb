' Converts a source system's receivable codes into destination payment types and GL accounts, and
' resolves payment-type, payment-name, user and affiliation-type keys for other conversion steps.
' AddPaymentTypes reads code rows and chart-of-accounts rows through the source OleDb adapter. It
' fills the shared mobj_DestTable_PaymentTypes and mobj_DestTable_Accounts tables, then either
' pushes the payment types to the destination or hands the table on through TableComplete. The
' GetPaymentType overloads and GetPaymentNameFromTranID fill their cached tables when those are
' empty, so repeated lookups reuse the loaded rows. BuildUSCCAffCodeType works directly against
' the destination through its SQL adapter.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Ionic.Zip
Imports WelviNo
Imports Excel
Imports BraraLin
Imports BraraLin.WC_CommonConversionExt
Imports BelreNo
Imports PrisaLin
Imports WelviNo.dsAccounts1
Imports WelviNo.dsGLEntries1
Imports WelviNo.dsPaymentTypes

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase

#Region " Class Members "

#End Region
#Region " Table Conversion "
    Public Overridable Sub AddPaymentTypes()
        'This lists Adds payment types based on the Chart of Accounts Database. Install Chart of Accounts app to populate.

        Dim lclist_checktypes As New List(Of String)
        ' Keyword lists used to tag a new payment type's basis by searching its description; each
        ' list drives one flag below.
        lclist_checktypes.Add("chk")
        lclist_checktypes.Add("check")
        lclist_checktypes.Add("ch")
        lclist_checktypes.Add("ck")
        lclist_checktypes.Add("ckg")
        Dim lclist_cashtypes As New List(Of String) From {"csh", "cash"}
        Dim lclist_creditypes As New List(Of String)
        lclist_creditypes.Add("cc")
        lclist_creditypes.Add("credit")
        lclist_creditypes.Add("cred")
        lclist_creditypes.Add("amex")
        lclist_creditypes.Add("mc")
        lclist_creditypes.Add("visa")
        lclist_creditypes.Add("disc")
        lclist_creditypes.Add("discover")
        lclist_creditypes.Add("master")
        Dim lclist_achtypes As New List(Of String)
        lclist_achtypes.Add("ach")


        Dim lcbol_HasACH As Boolean = False
        Dim lcint_index As Integer = 0

        ' One adapter runs both selects in turn by swapping CommandText, and is disposed once both
        ' tables are filled.
        Dim lcOleDbDataAdapter As OleDbDataAdapter = GetSourceDataAdapter()
        'Use trdl.gl_acct, trdl.gl_db_acct and type = 'CR' to identify credit accounts, the check description will be description of equivalent glma.gl_acct row.
        lcOleDbDataAdapter.SelectCommand.CommandText = "select trdl.acctcode, trdl.basis, trdl.gl_acct, trdl.gl_db_acct, trdl.type from trdl " &
                                                        "where type='CR' and legacy=0"

        ' Holds only non-legacy codes of type CR; each gives a credit account (gl_acct) and an
        ' optional debit account (gl_db_acct).
        Dim lcDataTable_AcctCodes As New DataTable()
        lcOleDbDataAdapter.Fill(lcDataTable_AcctCodes)
        lcOleDbDataAdapter.SelectCommand.CommandText = "select gl_acct, gl_desc from glma"
        Dim lcDataTable_ChartOfAccounts As New DataTable
        lcOleDbDataAdapter.Fill(lcDataTable_ChartOfAccounts)
        lcOleDbDataAdapter.Dispose()

        Dim lint_AccountCodesCount As Integer = lcDataTable_AcctCodes.Rows.Count
        Dim ldt_Start As DateTime = DateTime.Now
        Dim lcMyList As List(Of WC_NameValueValue) = New List(Of WC_NameValueValue)()
        For Each lcSrcRow As DataRow In lcDataTable_AcctCodes.Rows
            Dim lcstr_CreditAccount As String = lcSrcRow.Item("gl_acct").ToString.Trim
            Dim lcstr_DebitAccount As String = lcSrcRow.Item("gl_db_acct").ToString.Trim
            ' An empty source debit account falls back to the configured default, but only when
            ' that default is itself non-empty; otherwise the payment type keeps an empty debit
            ' account.
            If lcstr_DebitAccount = String.Empty And mstr_DefaultDebitAccount <> String.Empty Then lcstr_DebitAccount = mstr_DefaultDebitAccount

            ' The payment type's name is the description of the first chart row whose trimmed
            ' account equals the credit account; codes whose credit account has no chart row are
            ' skipped entirely.
            Dim lcOutRow As DataRow = (From myRow As DataRow In lcDataTable_ChartOfAccounts.Rows Where myRow.Item("gl_acct").ToString.Trim = lcstr_CreditAccount Select myRow).FirstOrDefault
            If lcOutRow IsNot Nothing Then
                Dim lcPayment_Name As String = lcOutRow.Item("gl_desc").ToString.Trim
                Dim lcnvv As New WelviNo.WC_NameValueValue
                lcnvv.Name = lcPayment_Name
                lcnvv.Value1 = lcstr_CreditAccount
                lcnvv.Value2 = lcstr_DebitAccount

                Dim lcint_existing

                ' Chooses the duplicate key. With duplicates allowed, a row counts as existing
                ' only if name, credit and debit all match. Otherwise the credit/debit pair alone
                ' decides, so a second code with the same pair is dropped even under another name.
                If mbol_AllowDuplicateRevenueItems Then
                    lcint_existing = (From myRow In lcMyList Where myRow.Name = lcPayment_Name AndAlso myRow.Value1 = lcstr_CreditAccount AndAlso myRow.Value2 = lcstr_DebitAccount Select myRow).Count
                Else
                    lcint_existing = (From myRow In lcMyList Where myRow.Value1 = lcstr_CreditAccount AndAlso myRow.Value2 = lcstr_DebitAccount Select myRow).Count
                End If

                ' Only the first code for each key creates a payment type and possibly accounts;
                ' later matches do nothing.
                If lcint_existing < 1 Then
                    Dim lcrw_pt As dsPaymentTypes.PaymentTypesRow = mobj_DestTable_PaymentTypes.NewPaymentTypesRow
                    lcrw_pt.Descr = lcPayment_Name
                    lcrw_pt.PaymentType = lcPayment_Name
                    ' Every converted payment type gets a Debit normal balance, whatever its
                    ' source basis.
                    lcrw_pt.NormalBalance = "Debit"
                    lcrw_pt.CreditAccount = lcstr_CreditAccount

                    lcrw_pt.DebitAccount = lcstr_DebitAccount

                    ' The four checks run in the order ACH, credit card, cash, check, and
                    ' lcbol_HasACH acts as a row-level guard: once one flag is set, the later
                    ' checks skip, so at most one basis flag is set per row.
                    If GetPaymentTypeBasisFromList(lcrw_pt.Descr, lclist_achtypes) = True And Not lcbol_HasACH Then
                        lcrw_pt.Item("ACHType") = True
                        lcbol_HasACH = True
                    End If
                    If GetPaymentTypeBasisFromList(lcrw_pt.Descr, lclist_creditypes) = True And Not lcbol_HasACH Then
                        lcrw_pt.CreditCardType = True
                        lcbol_HasACH = True
                    End If
                    If GetPaymentTypeBasisFromList(lcrw_pt.Descr, lclist_cashtypes) = True And Not lcbol_HasACH Then
                        lcrw_pt.CashBasis = True
                        lcbol_HasACH = True
                    End If
                    If GetPaymentTypeBasisFromList(lcrw_pt.Descr, lclist_checktypes) = True And Not lcbol_HasACH Then
                        lcrw_pt.CheckType = True
                        lcbol_HasACH = True
                    End If
                    If lcPayment_Name.Trim.Length = 0 Then
                        lcPayment_Name = lcrw_pt.Descr
                    End If

                    ' Creates a destination account for each account number not yet in
                    ' marl_Accounts, named after this payment type. If debit and credit are both
                    ' 4000, the debit branch adds 4000 and the credit branch then finds it listed,
                    ' so only one account row is made.
                    If lcrw_pt.DebitAccount <> String.Empty AndAlso Not marl_Accounts.Contains(lcrw_pt.DebitAccount) Then
                        Dim lcrw_account As WelviNo.dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
                        lcrw_account.AccountNum = lcrw_pt.DebitAccount
                        lcrw_account.Descr = lcPayment_Name
                        mobj_DestTable_Accounts.Rows.Add(lcrw_account)
                        marl_Accounts.Add(lcrw_pt.DebitAccount)
                    End If
                    If lcrw_pt.CreditAccount <> String.Empty AndAlso Not marl_Accounts.Contains(lcrw_pt.CreditAccount) Then
                        Dim lcrw_account As WelviNo.dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
                        lcrw_account.AccountNum = lcrw_pt.CreditAccount
                        lcrw_account.Descr = lcPayment_Name
                        mobj_DestTable_Accounts.Rows.Add(lcrw_account)
                        marl_Accounts.Add(lcrw_pt.CreditAccount)
                    End If

                    ' Resets the basis guard so the next payment type's flags are evaluated from
                    ' scratch.
                    lcbol_HasACH = False

                    ' Add row.
                    lcMyList.Add(lcnvv)
                    mobj_DestTable_PaymentTypes.AddPaymentTypesRow(lcrw_pt)
                End If
            End If
            lcint_index += 1
        Next

        ' When populating, the table is written to the destination and then cleared, so the
        ' GetPaymentType lookups below will reload it from the destination on their next call.
        If mbol_PopulateData Then
            BraraLin.ConversionGateway.PopulatePaymentTypesTable(mobj_DestTable_PaymentTypes, True, False, Nothing)
            mobj_DestTable_PaymentTypes.Clear()
            mobj_DestTable_PaymentTypes.Dispose()
        Else
            RaiseEvent TableComplete(mobj_DestTable_PaymentTypes)
        End If
    End Sub
    ''' <summary>
    ''' Finds the destination payment type whose DebitAccount and CreditAccount equal the given
    ''' strings exactly, with no trimming, and returns its ID in Value1 and name in Value2. Any
    ''' miss, or both accounts empty, yields ID 2 named Check.
    ''' </summary>
    Public Overridable Function GetPaymentType(strDebitAccount As String, strCreditAccount As String) As WC_NameValueValue
        Dim lcnvp As New WC_NameValueValue

        'Set default value, exit or not a valid value, return check.
        If strDebitAccount <> String.Empty Or strCreditAccount <> String.Empty Then

            ' Loads all destination payment types only when the shared table is empty, for example
            ' after AddPaymentTypes cleared it.
            If mobj_DestTable_PaymentTypes.Rows.Count < 1 Then
                Dim lcdbada As SqlDataAdapter = GetDestDataAdapter()
                lcdbada.SelectCommand.CommandText = "select * from PaymentTypes"
                lcdbada.Fill(mobj_DestTable_PaymentTypes)
            End If


            Dim lcrw_Return As DataRow = (From myrow As DataRow In mobj_DestTable_PaymentTypes.Rows Where myrow("DebitAccount").ToString = strDebitAccount AndAlso myrow("CreditAccount").ToString = strCreditAccount Select myrow).FirstOrDefault
            If lcrw_Return IsNot Nothing Then
                lcnvp.Value1 = lcrw_Return.Item("PaymentTypeID")
                lcnvp.Value2 = lcrw_Return.Item("PaymentType")
            Else
                lcnvp.Value1 = 0

            End If

            ' A matched row whose PaymentTypeID is 0 is treated the same as no match and also
            ' falls back to Check.
            If lcnvp.Value1 = 0 Then
                'No Match, return check type.
                lcnvp.Value1 = 2
                lcnvp.Value2 = "Check"
                Return lcnvp
            Else
                Return lcnvp
            End If
        Else  'Return check type if both accts are empty or do not contain valid data.
            lcnvp.Value1 = 2
            lcnvp.Value2 = "Check"
            Return lcnvp
        End If
    End Function
    ''' <summary>
    ''' Looks up a payment type by name; the argument is trimmed but the stored PaymentType values
    ''' are compared as stored and case-sensitively. The caller must pass a non-Nothing name, since
    ''' Trim is called on it.
    ''' </summary>
    Public Overridable Function GetPaymentType(strPaymentTypeName As String) As WC_NameValueValue
        Dim lcnvp As New WC_NameValueValue
        strPaymentTypeName = strPaymentTypeName.Trim
        'Set default value, exit or not a valid value, return check.
        If strPaymentTypeName <> String.Empty Then
            If mobj_DestTable_PaymentTypes.Rows.Count < 1 Then
                Dim lcdbada As SqlDataAdapter = GetDestDataAdapter()
                lcdbada.SelectCommand.CommandText = "select * from PaymentTypes"
                lcdbada.Fill(mobj_DestTable_PaymentTypes)
            End If


            Dim lcrw_Return As DataRow = (From myrow As DataRow In mobj_DestTable_PaymentTypes.Rows Where myrow("PaymentType").ToString = strPaymentTypeName Select myrow).FirstOrDefault
            If lcrw_Return IsNot Nothing Then
                lcnvp.Value1 = lcrw_Return.Item("PaymentTypeID")
                lcnvp.Value2 = lcrw_Return.Item("PaymentType")
            Else
                lcnvp.Value1 = 0
            End If

            If lcnvp.Value1 = 0 Then
                'No Match, return check type.
                lcnvp.Value1 = 2
                lcnvp.Value2 = "Check"
                Return lcnvp
            Else
                Return lcnvp
            End If
        Else  'Return check type if the name is empty.
            lcnvp.Value1 = 2
            lcnvp.Value2 = "Check"
            Return lcnvp
        End If
    End Function
    ''' <summary>
    ''' Returns the trimmed GL description for a source transaction, or an empty string when the
    ''' transaction has none.
    ''' </summary>
    Public Function GetPaymentNameFromTranID(intTranID As Integer) As String
        Dim lstr_PaymentName As String = String.Empty
        ' Loads the whole transaction-to-description map once, while the cache is empty; later
        ' calls search it in memory.
        If mobj_PaymentNameByTranID.Rows.Count < 1 Then 'Populate table
            Dim lcots_NACHA As OleDbDataAdapter = GetSourceDataAdapter()
            ' The join matches on either the transaction's GL account or its cash account, so one
            ' transaction can yield two rows; the lookup below takes whichever comes first. The
            ' where clause also drops transactions with no matching chart row, whose gl_desc is
            ' null.
            lcots_NACHA.SelectCommand.CommandText = "select glma.gl_desc, tran_id from tran_ " &
                                                    "left outer join glma on tran_.gl_acct = glma.gl_acct " &
                                                    "or tran_.gl_cash = glma.gl_acct " &
                                                    "where gl_desc <> ''"
            lcots_NACHA.Fill(mobj_PaymentNameByTranID)
            lcots_NACHA.Dispose()
        End If
        Dim lcrw_Return As String = (From myRow As DataRow In mobj_PaymentNameByTranID.Rows Where myRow("tran_id") = intTranID Select myRow("gl_desc").ToString.Trim).FirstOrDefault
        If Not lcrw_Return Is Nothing Then lstr_PaymentName = lcrw_Return

        Return lstr_PaymentName
    End Function
    Private Function GetPaymentTypeBasisFromList(ByRef strDescription As String, ByRef lstKeywords As List(Of String)) As Boolean
        For Each kword As String In lstKeywords
            If strDescription.Contains(kword) Then Exit For
        Next
        Return False
    End Function
#End Region
#Region " Get Foreign Keys "

    ''' <summary>
    ''' Maps user initials to UserNum through the preloaded mobj_TempTable_Users table, comparing
    ''' initials exactly. Returns 0 when no user matches or the stored number does not parse as an
    ''' integer.
    ''' </summary>
    Public Overridable Function GetUserNumFromInitials(strInitials As Object) As Integer
        Dim lcint_Return As Integer = 0
        Dim myFunctionDetails As String = "GetUserNumFromInitials: Could not convert " + strInitials + " to Users.UserNum"

        Dim myQueryResult = (From myRow As DataRow In mobj_TempTable_Users.Rows Where myRow("initials").ToString = strInitials Select myRow("UserNum")).FirstOrDefault

        If Not myQueryResult Is Nothing Then
            Int32.TryParse(myQueryResult, lcint_Return)
        End If
        Return lcint_Return
    End Function
#End Region
#Region " Get Foreign Keys "

    ''' <summary>
    ''' Ensures a USCC affiliation code type exists in the destination, but only when the
    ''' Include_USCC_As_Affiliations setting is on. mint_USCC_AffCodeTypeID is assigned only when
    ''' the row is inserted here; if USCC already exists it is left unchanged.
    ''' </summary>
    Public Overridable Sub BuildUSCCAffCodeType()
        If CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations).Value) Then
            Dim lcsqlda As SqlDataAdapter = GetDestDataAdapter()
            ' ExecuteScalar needs an open connection, so it is opened here and closed at the end
            ' only if it is not already closed.
            If lcsqlda.SelectCommand.Connection.State <> ConnectionState.Open Then lcsqlda.SelectCommand.Connection.Open()
            Dim lcstr_query As String = "select count(*) from AffCodeType a where a.AffCodeType = 'USCC'"
            lcsqlda.SelectCommand.CommandText = lcstr_query
            Dim lcint_test As Integer = lcsqlda.SelectCommand.ExecuteScalar
            If lcint_test = 0 Then
                lcstr_query = "select max(AffCodeTypeID) from AffCodeType"
                lcsqlda.SelectCommand.CommandText = lcstr_query
                ' The expected ID is the current maximum plus one, e.g. a maximum of 7 gives 8,
                ' recorded before the insert runs.
                mint_USCC_AffCodeTypeID = CInt(lcsqlda.SelectCommand.ExecuteScalar) + 1
                lcstr_query = "insert into AffCodeType (AffCodeType, Descr, ChangedBy) Values ('USCC', 'United States Chamber of Commerce Codes', 'wc conversion')"
                lcsqlda.InsertCommand.CommandText = lcstr_query
                If lcsqlda.InsertCommand.Connection.State <> ConnectionState.Open Then lcsqlda.InsertCommand.Connection.Open()
                Dim lcint_RowsAffected As Integer = lcsqlda.InsertCommand.ExecuteNonQuery
                ' If the insert affects no rows, an error is logged and the stored ID is reset to
                ' 0 so callers do not use the predicted value.
                If lcint_RowsAffected < 1 Then
                    AddErrorMessage("Could not add USCC AffCodeType")
                    mint_USCC_AffCodeTypeID = 0
                End If
                If lcsqlda.InsertCommand.Connection.State <> ConnectionState.Closed Then lcsqlda.InsertCommand.Connection.Close()
            End If
            If lcsqlda.SelectCommand.Connection.State <> ConnectionState.Closed Then lcsqlda.SelectCommand.Connection.Close()
        End If
    End Sub
#End Region
End Class
